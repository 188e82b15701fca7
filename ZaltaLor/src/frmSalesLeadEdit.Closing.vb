' Asks whether to save when the close button is clicked, running the update handler on Yes and
' otherwise closing the form.
Partial Public Class frmSalesLeadEdit
    Inherits System.Windows.Forms.Form

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        If MsgBox("Would you like to save any changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Changes") = MsgBoxResult.Yes Then

            ' On Yes, this handler only reuses the update handler and exits without calling Close
            ' itself.
            cmdUpdate_Click(sender, e)

            Exit Sub

        End If

        Me.Close()

    End Sub


End Class
