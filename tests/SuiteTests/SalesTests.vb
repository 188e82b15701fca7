Imports ZaltaLor
Imports Infragistics.Win.UltraWinSchedule

''' <summary>Jobs C2 to C7: start page, accounts, contacts, leads, opportunities, funnel, dashboard.</summary>
Public Class SalesTests
    Public Sub New()
        LoginClient()
    End Sub

    ''' <summary>The open, visible form of that name.</summary>
    Friend Shared Function Shown(ByVal strName As String) As Form
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = strName AndAlso f.Visible)
    End Function

    Friend Shared Function Rows(ByVal lvw As ListView) As List(Of String)
        Return lvw.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))).ToList()
    End Function

    ''' <summary>Selects the rows that show one of the texts, and only those.</summary>
    Friend Shared Sub SelectRow(ByVal lvw As ListView, ByVal ParamArray strTexts As String())
        For Each item As ListViewItem In lvw.Items
            item.Selected = item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Any(Function(s) strTexts.Contains(s.Text))
        Next
    End Sub

    ''' <summary>A control of the form by its name, also one the form keeps private.</summary>
    Friend Shared Function Found(ByVal frm As Form, ByVal strName As String) As Control
        Return CType(frm.GetType().GetProperty(strName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), Control)
    End Function

    ''' <summary>Opens the account in its edit screen from the accounts list, showing all accounts.</summary>
    Friend Shared Sub OpenAccount(ByVal strName As String)
        ClickTool("Accounts")
        OnUI(Sub()
                 Forms.frmAccounts.cboFilter.SelectedIndex = Forms.frmAccounts.cboFilter.Items.Count - 1
                 Click(Forms.frmAccounts.cmdRefresh)
                 SelectRow(Forms.frmAccounts.lvwAccounts, strName)
                 Raise(Forms.frmAccounts.lvwAccounts, "OnDoubleClick", EventArgs.Empty)
             End Sub)
    End Sub

    <Fact>
    Public Sub StartPageCountsShowsTheCalendarAndQuickSearches()
        ClickTool("Getting Started")
        OnUI(Sub() Click(Forms.frmStartup.cmdAddAccount))
        OnUI(Sub()
                 Forms.frmAccountsEdit.txtName.Text = "Quickstart Traders"
                 Click(Forms.frmAccountsEdit.cmdUpdate)
             End Sub)
        OnUI(Sub() Click(Forms.frmStartup.cmdAddActivity))
        OnUI(Sub()
                 Forms.frmActivitiesEdit.cboType.SelectedIndex = 1
                 Forms.frmActivitiesEdit.txtReference.Text = "Quickstart call"
                 Click(Forms.frmActivitiesEdit.cmdUpdate)
             End Sub)
        OnUI(Sub()
                 Dim frm As frmStartup = Forms.frmStartup
                 Handler(frm, "Timer1_Tick")
                 Assert.Equal(Query("select count(*) from customers where isactive=1 and deleted=0 and assignedto=1").Rows(0)(0).ToString(), frm.lblAccounts.Text)
                 Assert.Contains(Enumerable.Range(0, frm.CalendarInfoShare.Appointments.Count).Select(Function(i) frm.CalendarInfoShare.Appointments(i).Subject), Function(s) s.Contains("Quickstart call"))
                 If Shown("frmSearch") IsNot Nothing Then Shown("frmSearch").Close()
                 frm.cboSearch.Text = "Accounts"
                 Click(frm.lblSearch)
                 Assert.Null(Shown("frmSearch"))
                 frm.txtSearch.Text = "Quickstart"
                 Click(frm.lblSearch)
                 Assert.Contains(Rows(Forms.frmSearch.lvwResults), Function(r) r.Contains("Quickstart Traders"))
             End Sub)
    End Sub

    <Fact>
    Public Sub AccountWithTwoProductsAndContactsIsEditedFoundAndDeleted()
        Exec("insert into contacts (firstname, lastname, userid, assignedto, customerid, isactive, deleted) values ('Linus', 'Link', 1, 1, 0, 1, 0)")
        For Each strProduct As String In New String() {"Widget Pro", "Widget Lite"}
            Exec("insert into products (name, deleted) values ('" & strProduct & "', 0)")
            Exec("insert into products_price (productid, description, salesprice, salescurrency, isactive) select max(id), '" & strProduct & " licence', '99', 'USD', 1 from products")
        Next
        ClickTool("Accounts")
        OnUI(Sub() Click(Forms.frmAccounts.cmdAdd))
        OnUI(Sub()
                 Click(Forms.frmAccountsEdit.cmdUpdate)
                 Assert.Equal("Required Fields: Name; ", Found(Forms.frmAccountsEdit, "lblStatus").Text)
                 Forms.frmAccountsEdit.txtName.Text = "Northwind Mills"
                 Click(Forms.frmAccountsEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAccounts.lvwAccounts), Function(r) r.Contains("Northwind Mills"))
                 SelectRow(Forms.frmAccounts.lvwAccounts, "Northwind Mills")
                 Raise(Forms.frmAccounts.lvwAccounts, "OnDoubleClick", EventArgs.Empty)
                 Click(Forms.frmAccountsEdit.cmdAddProduct)
                 For Each strProduct As String In New String() {"Widget Pro", "Widget Lite"}
                     If strProduct = "Widget Lite" Then Click(Forms.frmAccountsEdit.cmdAddProduct)
                     Dim frmProduct As frmAccountsProductsEdit = Forms.frmAccountsProductsEdit
                     frmProduct.cboProduct.Text = strProduct
                     frmProduct.cboProductItem.Text = strProduct & " licence"
                     Click(frmProduct.cmdUpdate)
                     Assert.Contains(Rows(Forms.frmAccountsEdit.lvwProducts), Function(r) r.Contains(strProduct))
                 Next
                 Click(Forms.frmAccountsEdit.cmdAddContact)
                 Forms.frmContactsEdit.txtFirstName.Text = "Ada"
                 Forms.frmContactsEdit.txtLastName.Text = "Mill"
                 Click(Forms.frmContactsEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmAccountsEdit.lvwContacts), Function(r) r.Contains("Ada"))
                 Click(Forms.frmAccountsEdit.cmdLinkContact)
                 SelectRow(Forms.frmContactsLink.lvwContacts, "Linus")
                 Click(Forms.frmContactsLink.cmdLink)
                 Assert.Contains(Rows(Forms.frmAccountsEdit.lvwContacts), Function(r) r.Contains("Linus"))
                 Forms.frmAccountsEdit.txtPhone.Text = "21234567"
                 Click(Forms.frmAccountsEdit.cmdUpdate)
             End Sub)
        Assert.Equal("21234567", Query("select phone from customers where customername='Northwind Mills'").Rows(0)(0))
        ClickTool("Search")
        OnUI(Sub()
                 Forms.frmSearch.txtSearch.Text = "Northwind"
                 Forms.frmSearch.tabSearchOptions.Tabs(4).Selected = True
                 Forms.frmSearch.chkACCName.Checked = True
                 Click(Forms.frmSearch.cmdQLSearch)
                 Assert.Contains(Rows(Forms.frmSearch.lvwResults), Function(r) r.Contains("Northwind Mills"))
             End Sub)
        ClickTool("Accounts")
        OnUI(Sub()
                 ' Without the product add and edit rights (22, 23) the account's product buttons are off.
                 Main.dtsSecurity.Tables("usersecurity").Select("itemid=22")(0)("itempermission") = 0
                 Main.dtsSecurity.Tables("usersecurity").Select("itemid=23")(0)("itempermission") = 0
                 SelectRow(Forms.frmAccounts.lvwAccounts, "Northwind Mills")
                 Raise(Forms.frmAccounts.lvwAccounts, "OnDoubleClick", EventArgs.Empty)
                 Assert.False(Forms.frmAccountsEdit.cmdAddProduct.Enabled Or Forms.frmAccountsEdit.cmdEditProduct.Enabled)
                 Forms.frmAccountsEdit.Close()
                 Main.dtsSecurity = Nothing
                 SelectRow(Forms.frmAccounts.lvwAccounts, "Northwind Mills")
                 Click(Forms.frmAccounts.cmdDelete)
                 Assert.DoesNotContain(Rows(Forms.frmAccounts.lvwAccounts), Function(r) r.Contains("Northwind Mills"))
             End Sub)
    End Sub
    <Fact>
    Public Sub ContactIsKeyContactOfALeadPromotedToAnOpportunityAndThenToAnAccount()
        Exec("insert into leads (name, country, isactive, deleted, assignedto) values ('Dock Supplies', '', 1, 0, 1)")
        Exec("insert into activities (typeid, userid, reference, datedue, timedue, duration, isprivate, completed, deleted) values (1, 1, 'Dock Supplies call', '" & Today.ToString("d/M/yyyy") & "', '11:00 AM', 30, 0, 0, 0)")
        Exec("insert into activities_linked (activityid, leadid, oppertunityid) select max(id), (select max(id) from leads), 0 from activities")
        ClickTool("Contacts")
        OnUI(Sub()
                 Click(Forms.frmContacts.cmdAdd)
                 Forms.frmContactsEdit.txtFirstName.Text = "Grace"
                 Forms.frmContactsEdit.txtLastName.Text = "Harbour"
                 Click(Forms.frmContactsEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmContacts.lvwContacts), Function(r) r.Contains("Grace"))
             End Sub)
        ClickTool("Sales")
        OnUI(Sub()
                 Dim frmView As frmSalesView = Forms.frmSalesView
                 frmView.tabSalesView.Tabs(0).Selected = True
                 Click(frmView.cmdAdd)
                 Forms.frmSalesLeadEdit.txtLeadName.Text = "Harbour Freight"
                 Click(Forms.frmSalesLeadEdit.cmdUpdate)
                 Assert.Contains(Rows(frmView.lvwLeads), Function(r) r.Contains("Harbour Freight"))
                 SelectRow(frmView.lvwLeads, "Harbour Freight")
                 Raise(frmView.lvwLeads, "OnDoubleClick", EventArgs.Empty)
                 Click(Forms.frmSalesLeadEdit.lblConPrimary)
                 Dim frmKey As frmContactsSetKeyContacts = Forms.frmContactsSetKeyContacts
                 frmKey.cboFilter.Text = "All Contacts"
                 SelectRow(frmKey.lvwContacts, "Grace")
                 Click(frmKey.cmdLink)
                 Assert.Equal("Grace Harbour", Forms.frmSalesLeadEdit.txtContactName.Text.Trim())
                 MenuItem("Promote To Opp", Forms.frmSalesLeadEdit).PerformClick()
                 frmView.tabSalesView.Tabs(1).Selected = True
                 Assert.True(frmView.tabDetailView.Tabs("tabOppContacts").Visible)
                 frmView.tabDetailView.Tabs("tabOppActivities").Selected = True
                 Click(frmView.cmdRefresh)
                 Assert.Equal(0, frmView.lvwOppActivities.Items.Count)
                 Assert.Contains(Rows(frmView.lvwOpp), Function(r) r.Contains("Harbour Freight"))
                 SelectRow(frmView.lvwOpp, "Harbour Freight")
                 Raise(frmView.lvwOpp, "OnDoubleClick", EventArgs.Empty)
                 Click(Forms.frmSalesOppEdit.cmdLinkLead)
                 SelectRow(Forms.frmSalesLeadLink.lvwLeads, "Dock Supplies")
                 Click(Forms.frmSalesLeadLink.cmdLink)
                 Assert.Contains(Rows(Forms.frmSalesOppEdit.lvwLeads), Function(r) r.Contains("Dock Supplies"))
                 MenuItem("Promote to Account", Forms.frmSalesOppEdit).PerformClick()
                 Click(Forms.frmSalesOppPromote.cmdPromote)
             End Sub)
        Assert.Equal(1, Query("select count(*) from customers where customername='Harbour Freight'").Rows(0)(0))
        ClickTool("Contacts")
        OnUI(Sub()
                 Click(Forms.frmContacts.cmdRefresh)
                 SelectRow(Forms.frmContacts.lvwContacts, "Grace")
                 Click(Forms.frmContacts.cmdDelete)
                 Assert.DoesNotContain(Rows(Forms.frmContacts.lvwContacts), Function(r) r.Contains("Grace"))
             End Sub)
    End Sub
    <Fact>
    Public Sub FunnelAndDashboardChartTheOpenSalesItems()
        Exec("insert into leads (name, country, isactive, deleted, assignedto) values ('Chart Lead', 'Malta', 1, 0, 1)")
        ClickTool("Sales")
        ClickTool("Dashboard")
        OnUI(Sub()
                 Click(Forms.frmSalesView.cmdSalesFunnel)
                 Dim chartFunnel As Object = Found(Forms.frmSalesFunnel, "chartSalesFunnel")
                 Assert.True(chartFunnel.Visible)
                 Assert.NotEmpty(CType(chartFunnel.DataSource, DataTable).Rows)
                 Dim dsLeads As DataSet = CType(CObj(Found(Forms.frmDashboard, "LeadsByCountry")).DataSource, DataSet)
                 Assert.Contains(dsLeads.Tables(0).Rows.Cast(Of DataRow)(), Function(r) r("country").ToString() = "Malta")
             End Sub)
    End Sub
End Class
