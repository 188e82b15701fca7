''' <summary>
''' Lets the user pick a support case number from a list filled when the form loads. It then opens
''' that case for editing using the support cases form's list view, grouping and selected folder,
''' and closes itself.
''' </summary>
Public Class frmSupportCaseGoTo

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        ' Nothing happens unless the box has both text and a selected value; the text, not the
        ' value, is passed on as the case number.
        If txtSearch.Text = "" Then Exit Sub
        If txtSearch.SelectedValue = "" Then Exit Sub


        'load the case for editing
        Call LoadSupportCaseForEdit(txtSearch.Text, _
                                    frmSupportCases.lvwSupportCases, _
                                    frmSupportCases.strSupportCaseGroupBy, _
                                    frmSupportCases.intSelectedFolderID, "")

        ' The dialog closes only after a case has loaded, since the early exits above leave it
        ' open.
        Me.Close()

    End Sub

    Private Sub frmSupportCaseGoTo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark
        frmSupportCaseGoTo_Fill_Panel.BackColor = Infragistics.Win.Office2007ColorTable.Colors.TabSelectedGradientDark

        'list the support case numbers
        Call ListSupportCaseNumbers(txtSearch)

    End Sub

End Class
