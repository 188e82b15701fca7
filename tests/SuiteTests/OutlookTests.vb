Imports ZaltaLor
Imports SuiteTests.SalesTests
Imports OL = Microsoft.Office.Interop.Outlook

''' <summary>Job C20: Outlook integration, on the Outlook stand-in's profile.</summary>
Public Class OutlookTests
    Public Sub New()
        LoginClient()
    End Sub

    <Fact>
    Public Sub OutlookContactsAreImportedAndAMailBecomesTheContactsActivity()
        Dim app As New OL.Application
        Dim contact As OL.ContactItem = CType(app.CreateItem(OL.OlItemType.olContactItem), OL.ContactItem)
        contact.FirstName = "Paola"
        contact.LastName = "Grech"
        contact.Email1Address = "paola@localhost"
        contact.Save()
        Dim mail As OL.MailItem = CType(app.CreateItem(OL.OlItemType.olMailItem), OL.MailItem)
        mail.Subject = "Quote request"
        mail.Body = "Please send a quote."
        mail.SenderName = "Paola Grech"
        mail.SenderEmailAddress = "paola@localhost"
        mail.Save()
        ClickTool("Outlook Integration")
        OnUI(Sub()
                 Dim frm As frmOutlookIntegration = Forms.frmOutlookIntegration
                 frm.tvwTreeview.SelectedNode = frm.tvwTreeview.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Contacts")
                 Assert.Contains(Rows(frm.lvwItems), Function(r) r.Contains("Paola"))
                 frm.mnuContactImportAll.PerformClick()
             End Sub)
        Dim strContactID As String = Query("select id from contacts where firstname='Paola' and lastname='Grech' and email='paola@localhost'").Rows(0)(0).ToString()
        OnUI(Sub()
                 Dim frm As frmOutlookIntegration = Forms.frmOutlookIntegration
                 frm.tvwTreeview.SelectedNode = frm.tvwTreeview.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Inbox")
                 SelectRow(frm.lvwItems, "Quote request")
                 Raise(frm.lvwItems, "OnClick", EventArgs.Empty)
                 Click(frm.cmdAddActivity)
                 Assert.Equal("Quote request", Forms.frmActivitiesEdit.txtReference.Text)
                 Forms.frmActivitiesEdit.cboType.SelectedIndex = 1
                 Click(Forms.frmActivitiesEdit.cmdUpdate)
             End Sub)
        Assert.Equal(1, Query("select count(*) from activities where reference='Quote request' and contactid=" & strContactID).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub MailSentWithTheOutlookOptionGoesThroughOutlook()
        OnUI(Sub()
                 Dim frmSend As frmEMailSend = Forms.frmEMailSend
                 frmSend.Show()
                 frmSend.optOutlook.Checked = True
                 frmSend.txtTo.Text = "buyer@localhost"
                 frmSend.txtSubject.Text = "Price list"
                 frmSend.txtBody.Text = "Attached below."
                 MenuItem("Send", frmSend).PerformClick()
             End Sub)
        Dim sent As OL.MAPIFolder = New OL.Application().GetNamespace("MAPI").GetDefaultFolder(5)
        Assert.Contains(sent.Items.OfType(Of OL.MailItem)(), Function(m) m.Subject = "Price list" AndAlso m.To.Contains("buyer@localhost"))
    End Sub
End Class
