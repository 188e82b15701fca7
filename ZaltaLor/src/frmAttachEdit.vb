''' <summary>
''' Form for adding a new attachment or editing an existing one's category and description. Callers
''' set the public fields and the form's Tag before showing it. An empty Tag reads a chosen file
''' from disk and stores it with AdminCustom.AddAttachment. Any other Tag identifies an existing
''' attachment whose text is updated. Either way the supplied list view is refilled and the form
''' closes.
''' </summary>
Public Class frmAttachEdit
    ''' <summary>
    ''' List view that is refilled after a save so it shows the new or changed attachment.
    ''' </summary>
    Public objAttachEditListView As System.Windows.Forms.ListView
    ''' <summary>
    ''' Table name used for the category list, the add or update call and the refresh.
    ''' </summary>
    Public strAttachDBTable As String
    ''' <summary>
    ''' Item the new attachment is stored under and whose attachments are relisted.
    ''' </summary>
    Public intAttachItemID As Integer
    Public intParentItemID As Integer

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFileName.Text = OpenFileDialog1.FileName.ToString
        End If
    End Sub

    Private Sub frmAttachEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmAttachEdit_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        ListAttachmentCategories(strAttachDBTable, cboCategory)
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        If Me.Tag = "" Then 'New attachment being created, need to load the actual file
            Dim strRequiredFields As String = ""

            ' The file name is the only required field, and it is checked only when adding.
            If txtFileName.Text = "" Then
                strRequiredFields = "File Name" & vbCrLf
            End If

            'Show message if a field is not filled in.
            If strRequiredFields > "" Then
                strRequiredFields = "The following fields are required: " & vbCrLf & vbCrLf & strRequiredFields
                MsgBox(strRequiredFields, vbInformation + vbOKOnly, "Required Fields")
                Exit Sub
            End If

            'Populate the Original Name Tag
            txtFileName.Tag = IO.Path.GetFileName(txtFileName.Text)

            pbrProgress.Minimum = 0
            pbrProgress.Maximum = 100
            pbrProgress.Visible = True
            pbrProgress.Value = 5
            pbrProgress.Refresh()

            ' The file is opened before the Try, so if opening fails the Finally block does not
            ' run.
            Dim fStream As IO.FileStream = New IO.FileStream(txtFileName.Text, IO.FileMode.Open, IO.FileAccess.Read)
            Try
            pbrProgress.Value = 10
            pbrProgress.Refresh()
            Dim bReader As IO.BinaryReader = New IO.BinaryReader(fStream)
            ' Reads the whole file into memory in one call, and the same length is passed as the
            ' size.
            Dim bAttachment() As Byte = bReader.ReadBytes(fStream.Length)
            pbrProgress.Value = 30
            pbrProgress.Refresh()
            frmMain.AdminCustom.AddAttachment(strAttachDBTable, intAttachItemID, txtFileName.Tag, fStream.Length, cboCategory.Text, txtDescription.Text, bAttachment)
            pbrProgress.Value = 80
            pbrProgress.Refresh()
            bReader.Close()
            bAttachment = Nothing
            ' Closing the reader also closes the stream, so clearing the variable stops the
            ' Finally block from closing it again.
            fStream = Nothing
            bReader = Nothing
            Finally
                If fStream IsNot Nothing Then fStream.Close()
            End Try
            pbrProgress.Value = 100
            pbrProgress.Refresh()
        Else 'Update text only
            ' Only the category and description change, keyed by the attachment identifier in Tag.
            frmMain.AdminCustom.UpdateAttachment(strAttachDBTable, Me.Tag, cboCategory.Text, txtDescription.Text)
        End If

        ' Runs after both paths so the caller's list stays in step with the table.
        ListAttachments(strAttachDBTable, intAttachItemID, objAttachEditListView)
        Me.Close()
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        Select Case e.Tool.Key
            Case "Close"
                cmdClose_Click(sender, e)
        End Select
    End Sub
End Class
