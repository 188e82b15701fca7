''' <summary>
''' Adds or edits a knowledgebase article. Tag is the article id, 0 for a new one; the list it was
''' opened from is refreshed after a save.
''' </summary>
Public Class frmKnowledgebaseEdit
    ''' <summary>
    ''' The list this form refreshes after a successful save, set by the caller. When it is left
    ''' Nothing the save still works and only the refresh is skipped. The filter and group-by below
    ''' are handed to that refresh so the list keeps the caller's view.
    ''' </summary>
    Public objKBListView As ListView
    Public strKBEditFilter As String
    Public strKBEditGroupBy As String

    Private Sub frmKnowledgebaseEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ' The product combo is filled on load because the save reads its SelectedValue and the
        ' required-field check reads its Text.
        ListProductsCombo(cboProducts)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim intResult As Integer
        Dim strErrStatus As String = ""

        ' The list joins the product, so an article needs one.
        If cboProducts.Text = "" Or cboProducts.Text = " " Then strErrStatus = "Product; "
        If txtKBTitle.Text = "" Or txtKBTitle.Text = " " Then strErrStatus &= "Title; "
        ' Any missing field leaves this string non-empty. With only the title blank the label
        ' reads "Required Fields: Title; " and nothing is saved.
        If strErrStatus > "" Then
            lblStatus.Text = "Required Fields: " & strErrStatus
            Exit Sub
        End If

        ' A Tag of 0 or Nothing means a new article. Otherwise Tag is the id of the article being
        ' edited.
        If Me.Tag = 0 Or Me.Tag Is Nothing Then
            Dim strDupData As String = frmMain.Knowledgebase.CheckKBDuplicateData(txtKBNumber.Text, txtKBTitle.Text, txtURL.Text)
            If strDupData > "" Then
                If MsgBox("Duplicate values have been found in the following field(s): " & vbCrLf & vbCrLf & strDupData & vbCrLf & vbCrLf & "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Duplicate Values") = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If
            intResult = frmMain.Knowledgebase.AddKB(txtKBNumber.Text, cboProducts.SelectedValue, txtKBTitle.Text, txtArticle.RichText, txtURL.Text, frmMain.intCurrentUserID, 0, 0)
            ' Zero from AddKB or UpdateKB means the server did not save. The form then stays open
            ' with its text intact so the user can try again.
            If intResult = 0 Then
                MsgBox("Item creation error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
            Me.Tag = intResult
        Else
            intResult = frmMain.Knowledgebase.UpdateKB(Me.Tag, txtKBNumber.Text, cboProducts.SelectedValue, txtKBTitle.Text, txtArticle.RichText, txtURL.Text, frmMain.intCurrentUserID, 0)
            If intResult = 0 Then
                MsgBox("Item update error. Please check the server error log for the complete error log.", MsgBoxStyle.Critical, "DorvoTor Error")
                Exit Sub
            End If
        End If

        If objKBListView IsNot Nothing Then
            KBListRefresh(objKBListView, strKBEditGroupBy, strKBEditFilter)
        End If
        ' The form closes only after a successful add or update, since every failure path exits
        ' earlier.
        Me.Close()
    End Sub

End Class
