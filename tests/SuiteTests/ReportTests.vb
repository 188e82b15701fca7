Imports ZaltaLor
Imports SuiteTests.SalesTests

''' <summary>Jobs C13 and C14: reports written as HTML, and search.</summary>
Public Class ReportTests
    Public Sub New()
        LoginClient()
    End Sub

    <Fact>
    Public Sub ReportIsCreatedEditedAndRunToAnHtmlFileGroupedAsAsked()
        Exec("insert into customers (customername, catid, country, isactive, ispartner, deleted, assignedto, datecreated) values ('Valletta Foods', 0, 'Malta', 1, 0, 0, 1, '1/12/2026'), ('Gozo Fisheries', 0, 'Malta', 1, 0, 0, 1, '1/12/2026'), ('Roma Tiles', 0, 'Italy', 1, 0, 0, 1, '1/12/2026')")
        Dim strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "suite_reports")
        IO.Directory.CreateDirectory(strDir)
        IO.File.Delete(IO.Path.Combine(strDir, "report.htm"))
        OnUI(Sub() Main.strTempFilePath = strDir)
        ClickTool("Reports")
        ' Adds a report of the List type and leaves its edit screen open.
        Dim addListReport = Sub()
                                WhenShown("frmReportsType", Sub(frm)
                                                                CType(frm, frmReportsType).cboType.Text = "List"
                                                                Click(CType(frm, frmReportsType).cmdOK)
                                                            End Sub)
                                OnUI(Sub() Click(Forms.frmReports.cmdAdd))
                            End Sub
        addListReport()
        OnUI(Sub()
                 Dim frmEdit As frmReportsEdit = Forms.frmReportsEdit
                 frmEdit.cboReportOn.Text = "Accounts"
                 For Each strField As String In New String() {"Account Name", "Country"}
                     frmEdit.lvwFields.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = strField).Checked = True
                 Next
                 SelectRow(frmEdit.lvwFields, "Country")
                 Click(Found(frmEdit, "cmdAddGroup"))
                 frmEdit.txtTitle.Text = ""
                 Click(frmEdit.cmdUpdate)
                 Assert.Equal("Required fields: Title; ", Found(frmEdit, "lblStatus").Text)
                 frmEdit.txtTitle.Text = "Accounts by country"
                 Click(frmEdit.cmdUpdate)
                 SelectRow(Forms.frmReports.lvwReports, "Accounts by country")
                 Raise(Forms.frmReports.lvwReports, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal(1, Forms.frmReportsEdit.lvwGroupBy.Items.Count)
                 Forms.frmReportsEdit.txtTitle.Text = "Accounts by country of business"
                 Click(Forms.frmReportsEdit.cmdUpdate)
                 SelectRow(Forms.frmReports.lvwReports, "Accounts by country of business")
                 Click(Forms.frmReports.cmdRun)
             End Sub)
        Dim strHtml As String = IO.File.ReadAllText(IO.Path.Combine(strDir, "report.htm"))
        Assert.Contains("Accounts by country of business", strHtml)
        Dim groupOf = Function(strName As String) strHtml.Substring(0, strHtml.IndexOf(strName)).Split(New String() {"<b> Country "}, StringSplitOptions.None).Last().Split("<"c)(0)
        Assert.Equal("Malta", groupOf("Valletta Foods"))
        Assert.Equal("Malta", groupOf("Gozo Fisheries"))
        Assert.Equal("Italy", groupOf("Roma Tiles"))
        ' The date filter runs on across a year end and keeps out other months and deleted rows;
        ' a products list with no active filter takes the date filter alone.
        Exec("insert into customers (customername, catid, country, isactive, ispartner, deleted, assignedto, datecreated) values ('Mdina Glass', 0, 'Malta', 1, 0, 0, 1, '3/11/2012'), ('Sliema Bakery', 0, 'Malta', 1, 0, 0, 1, '5/1/2013'), ('Zurrieq Farm', 0, 'Malta', 1, 0, 0, 1, '3/11/2013'), ('Old Mill', 0, 'Malta', 1, 0, 1, 1, '6/1/2013')")
        Exec("insert into products (name, deleted, datecreated) values ('Tile Glaze', 0, '7/12/2012')")
        ' Sets the open report's date filter from the given month of 2012, saves and runs it.
        Dim runFrom2012 = Function(strTitle As String, strFromMonth As String, strToMonth As String, strToYear As String) As String
                              OnUI(Sub()
                                       Dim frmEdit As frmReportsEdit = Forms.frmReportsEdit
                                       frmEdit.chkFilterDate.Checked = True
                                       frmEdit.cboFromMonth.Text = strFromMonth
                                       frmEdit.cboFromYear.Text = "2012"
                                       frmEdit.cboToMonth.Text = strToMonth
                                       frmEdit.cboToYear.Text = strToYear
                                       Click(frmEdit.cmdUpdate)
                                       SelectRow(Forms.frmReports.lvwReports, strTitle)
                                       Click(Forms.frmReports.cmdRun)
                                   End Sub)
                              Return IO.File.ReadAllText(IO.Path.Combine(strDir, "report.htm"))
                          End Function
        Dim openAccounts = Sub() OnUI(Sub()
                                          SelectRow(Forms.frmReports.lvwReports, "Accounts by country of business")
                                          Raise(Forms.frmReports.lvwReports, "OnDoubleClick", EventArgs.Empty)
                                      End Sub)
        openAccounts()
        strHtml = runFrom2012("Accounts by country of business", "11", "1", "2013")
        Assert.Contains("Mdina Glass", strHtml)
        Assert.Contains("Sliema Bakery", strHtml)
        For Each strName As String In New String() {"Zurrieq Farm", "Old Mill", "Roma Tiles"}
            Assert.DoesNotContain(strName, strHtml)
        Next
        ' A range that runs backwards covers no month.
        openAccounts()
        Assert.DoesNotContain("Mdina Glass", runFrom2012("Accounts by country of business", "12", "11", "2012"))
        addListReport()
        OnUI(Sub()
                 Forms.frmReportsEdit.cboReportOn.Text = "Products"
                 Forms.frmReportsEdit.lvwFields.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Product Name").Checked = True
                 Forms.frmReportsEdit.txtTitle.Text = "New products"
                 Forms.frmReportsEdit.chkFilterActive.Checked = False
             End Sub)
        Assert.Contains("Tile Glaze", runFrom2012("New products", "12", "12", "2012"))
    End Sub

    <Fact>
    Public Sub SearchFindsANameUnderAccountsAndContactsAndANameThatIsNotThereFindsNothing()
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Mdina Glass', 0, 1, 0, 0, 1)")
        Exec("insert into customers (customername, catid, isactive, ispartner, deleted, assignedto) values ('Rabat; Gozo', 0, 1, 0, 0, 1)")
        Exec("insert into contacts (firstname, lastname, company, isactive, deleted, assignedto) values ('Mdina', 'Borg', 'Mdina Glass', 1, 0, 1)")
        ClickTool("Search")
        OnUI(Sub()
                 Dim frm As frmSearch = Forms.frmSearch
                 frm.txtSearch.Text = "Mdina"
                 frm.tabSearchOptions.Tabs(4).Selected = True
                 frm.chkACCName.Checked = True
                 Click(frm.cmdQLSearch)
                 Assert.Contains(Rows(frm.lvwResults), Function(r) r.Contains("Mdina Glass"))
                 frm.txtSearch.Text = "Rabat; Gozo"
                 Click(frm.cmdQLSearch)
                 Assert.Contains(Rows(frm.lvwResults), Function(r) r.Contains("Rabat; Gozo"))
                 frm.txtSearch.Text = "Mdina"
                 frm.tabSearchOptions.Tabs(5).Selected = True
                 frm.chkCONFirstname.Checked = True
                 Click(frm.cmdQLSearch)
                 Assert.Contains(Rows(frm.lvwResults), Function(r) r.Contains("Mdina"))
                 frm.txtSearch.Text = "Nowhere Ltd"
                 Click(frm.cmdQLSearch)
                 Assert.Empty(frm.lvwResults.Items)
             End Sub)
    End Sub
End Class
