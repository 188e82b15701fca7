''' <summary>
''' Lets the user pick a delimited file, validate it and import it into a chosen target. Each button
''' handler checks its inputs and writes any problem to its own status label before delegating.
''' Validate and Import each reset their progress bar to 0–100 and show the string returned by
''' ValidateCSVImport or ImportCSVData. Import is enabled on load only when
''' frmMain.ItemPermission(36) equals 1.
''' </summary>
Public Class frmImportCSV

    Private Sub cmdOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenFile.Click
        ' Only an OK result copies the chosen path, so cancelling keeps any earlier path in
        ' txtFilePath.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName.ToString
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmImportCSV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        Me.frmImportCSV_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        '-- verify access
        If frmMain.ItemPermission(36) = 1 Then
            Me.cmdImport.Enabled = True
        Else
            Me.cmdImport.Enabled = False
        End If
    End Sub

    Private Sub cmdValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdValidate.Click
        ' Unlike the Import handler, this one does not check txtFilePath.
        If Me.cboImportInto.Text = "" Then
            Me.lblValidateStatus.Text = "Select where to Import Into."
            Exit Sub
        End If

        If Me.cboDelimiter.Text = "" Then
            Me.lblValidateStatus.Text = "Set a valid delimiter."
            Exit Sub
        End If

        ' The bar is reset and repainted before the work starts, so each run begins at zero.
        pbValidate.Minimum = 0
        pbValidate.Maximum = 100
        pbValidate.Value = 0
        pbValidate.Refresh()

        Me.lblValidateStatus.Text = ValidateCSVImport()
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        If Me.cboImportInto.Text = "" Then
            Me.lblImportStatus.Text = "Select where to Import Into."
            Exit Sub
        End If

        If Me.cboDelimiter.Text = "" Then
            Me.lblImportStatus.Text = "Set a valid delimiter."
            Exit Sub
        End If

        If Me.txtFilePath.Text = "" Then
            Me.lblImportStatus.Text = "No File Selected."
            Exit Sub
        End If

        pbImport.Minimum = 0
        pbImport.Maximum = 100
        pbImport.Value = 0
        pbImport.Refresh()

        Me.lblImportStatus.Text = ImportCSVData()
    End Sub

    Private Sub editToolbar_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles editToolbar.ToolClick
        ' Only the Close key is handled; any other tool key does nothing.
        Select Case e.Tool.Key

            Case "Close"
                cmdClose_Click(sender, e)

        End Select
    End Sub
End Class
