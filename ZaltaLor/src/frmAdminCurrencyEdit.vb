Imports Infragistics.Win

Public Class frmAdminCurrencyEdit
    ''' <summary>
    ''' Passed unchanged to LoadCurrencyForEdit and CurrencyListRefresh so the list is reloaded with
    ''' the same criteria.
    ''' </summary>
    Public strCurrencyEditFilter As String
    ''' <summary>
    ''' The caller's list view; navigation changes its selection directly, so the caller's list
    ''' follows the record shown here.
    ''' </summary>
    Public objCurrencyListView As System.Windows.Forms.ListView

    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim intI As Integer

        Try
            ' With no selection, the position is found by matching item Text to the ID in Me.Tag;
            ' if nothing matches, nothing is selected and SelectedItems(0) below throws
            ' ArgumentOutOfRangeException, which is caught and ignored.
            If objCurrencyListView.SelectedItems.Count = 0 Then
                For intI = 0 To objCurrencyListView.Items.Count - 1
                    If objCurrencyListView.Items(intI).Text = Me.Tag Then
                        ' On the last item this index is past the end and throws
                        ' ArgumentOutOfRangeException, so the form stays on the current record.
                        objCurrencyListView.Items(intI + 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intI = 0 To objCurrencyListView.Items.Count - 1
                    If objCurrencyListView.Items(intI).Selected = True Then
                        ' Select the next item before deselecting this one, so an out-of-range index
                        ' keeps the selection and SelectedItems(0) below is the newly chosen item.
                        objCurrencyListView.Items(intI + 1).Selected = True
                        objCurrencyListView.Items(intI).Selected = False
                        Exit For
                    End If
                Next
            End If

            LoadCurrencyForEdit(objCurrencyListView.SelectedItems(0).Text, objCurrencyListView, strCurrencyEditFilter)
        Catch ex As ArgumentOutOfRangeException
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DorvoTor Error")
        End Try
    End Sub

    Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrev.Click
        Dim intI As Integer

        Try
            If objCurrencyListView.SelectedItems.Count = 0 Then
                For intI = 0 To objCurrencyListView.Items.Count - 1
                    If objCurrencyListView.Items(intI).Text = Me.Tag Then
                        ' At the first item intI - 1 is -1, which throws
                        ' ArgumentOutOfRangeException; the catch below ignores it and the current
                        ' record stays loaded.
                        objCurrencyListView.Items(intI - 1).Selected = True
                        Exit For
                    End If
                Next
            Else
                For intI = 0 To objCurrencyListView.Items.Count - 1
                    If objCurrencyListView.Items(intI).Selected = True Then
                        ' If intI - 1 is out of range this throws before the current item is
                        ' deselected, so the selection is left as it was.
                        objCurrencyListView.Items(intI - 1).Selected = True
                        objCurrencyListView.Items(intI).Selected = False
                        Exit For
                    End If
                Next
            End If

            LoadCurrencyForEdit(objCurrencyListView.SelectedItems(0).Text, objCurrencyListView, strCurrencyEditFilter)
        Catch ex As ArgumentOutOfRangeException
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DorvoTor Error")
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intI As Integer
        Dim intItemID As Integer
        Dim strMessage As String

        strMessage = ""

        ' Only an empty name or a single space is rejected; a name of two or more spaces passes.
        If txtName.Text = "" Or txtName.Text = " " Then
            strMessage = "Currency Name" & vbNewLine
        End If

        ' String comparison that is true for any non-empty message, meaning a required field was
        ' missing.
        If strMessage > "" Then
            strMessage = "The following fields are required: " & vbNewLine & vbNewLine & strMessage
            MsgBox(strMessage, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Required Fields")
            Exit Sub
        End If

        ' The active checkbox is sent to AdminCustom as 1 or 0.
        If chkActive.Checked Then
            intI = 1
        Else
            intI = 0
        End If

        ' A Tag of 0 or Nothing marks a new record; after a successful add the returned ID is
        ' stored in Tag, so a second click updates that record instead of adding again.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            intItemID = frmMain.AdminCustom.AddCurrency(txtName.Text, intI)

            ' An ID of 0 from AddCurrency means the add failed; Tag is then left unchanged.
            If intItemID = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DorvoTor Error")
            Else
                Me.Tag = intItemID
            End If
        Else
            intItemID = frmMain.AdminCustom.UpdateCurrency(Me.Tag, txtName.Text, intI)

            If intItemID = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "DorvoTor Error")
            End If
        End If

        ' Runs whether or not the add or update succeeded.
        CurrencyListRefresh(objCurrencyListView, strCurrencyEditFilter)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmAdminCurrencyEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the form and its fill panel to the Office 2007 selected-tab colour from
        ' Infragistics.
        Me.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAdminCurrencyEdit_Fill_Panel.BackColor = Office2007ColorTable.Colors.TabSelectedGradientDark
    End Sub
End Class
