Imports ZaltaLor
Imports SuiteTests.SalesTests

''' <summary>Jobs C10 to C12: support cases, knowledgebase and products.</summary>
Public Class ServiceDeskTests
    ''' <summary>
    ''' Each Fact gets a new instance, so every test here starts from a fresh client login.
    ''' </summary>
    Public Sub New()
        LoginClient()
    End Sub

    <Fact>
    Public Sub ProductIsAddedWithTwoItemsAndEdited()
        ClickTool("Products")
        OnUI(Sub()
                 Click(Forms.frmProducts.cmdAdd)
                 Dim frmEdit As frmProductsEdit = Forms.frmProductsEdit
                 frmEdit.txtName.Text = "Gizmo Suite"
                 ' The new product is saved before any item is added to it.
                 Click(frmEdit.cmdUpdate)
                 For Each strItem As String In New String() {"Gizmo Basic", "Gizmo Pro"}
                     Click(frmEdit.cmdAddItem)
                     Dim frmItem As frmProductItemsEdit = Forms.frmProductItemsEdit
                     ' Each item is first saved empty, which must be refused with status text
                     ' naming the missing description. Only then are the fields filled in and
                     ' saved.
                     Click(frmItem.cmdUpdate)
                     Assert.Equal("Required fields: Item Description; ", Found(frmItem, "lblStatus").Text)
                     frmItem.txtDescription.Text = strItem
                     frmItem.txtItemPrice.Text = "10"
                     frmItem.txtSalesPrice.Text = "15"
                     Click(frmItem.cmdUpdate)
                 Next
                 ' Both items must be listed on the product before the description change is
                 ' saved. The saved description is checked in the database after the UI run.
                 Assert.Equal(2, frmEdit.lvwItems.Items.Count)
                 frmEdit.txtDescription.Text = "Desk tools"
                 Click(frmEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmProducts.lvwProducts), Function(r) r.Contains("Gizmo Suite"))
             End Sub)
        Assert.Equal("Desk tools", Query("select description from products where name='Gizmo Suite'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub SupportCasesAreAddedFoundEditedListedInTheirFolderAndDeleted()
        ' The product is inserted straight into the table so the case form's product box can pick
        ' it by name.
        Exec("insert into products (name, deleted) values ('Case Product', 0)")
        ClickTool("Cases")
        OnUI(Sub()
                 For Each strSummary As String In New String() {"Printer jams", "Screen flickers"}
                     Click(Forms.frmSupportCases.cmdAdd)
                     Dim frmEdit As frmSupportCaseEdit = Forms.frmSupportCaseEdit
                     frmEdit.txtSummary.Text = strSummary
                     frmEdit.cboStatus.SelectedIndex = 1
                     frmEdit.cboProduct.Text = "Case Product"
                     Click(frmEdit.cmdUpdate)
                 Next
                 Assert.Contains(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Screen flickers"))
             End Sub)
        ' The case id is read from the database because the Go To search is given an id.
        Dim strID As String = Query("select id from supportcases where summary='Printer jams'").Rows(0)(0).ToString()
        OnUI(Sub()
                 Click(Forms.frmSupportCases.cmdGoTo)
                 Forms.frmSupportCaseGoTo.txtSearch.SelectedValue = strID
                 Click(Forms.frmSupportCaseGoTo.cmdSearch)
                 ' Searching by id opens the edit form on that case, where the resolution is
                 ' changed and saved.
                 Assert.Equal("Printer jams", Forms.frmSupportCaseEdit.txtSummary.Text)
                 Forms.frmSupportCaseEdit.txtResolution.Text = "Replaced the roller"
                 Click(Forms.frmSupportCaseEdit.cmdUpdate)
                 Assert.Contains(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Printer jams"))
                 Dim tvw As TreeView = Forms.frmSupportCases.tvwTreeview
                 Dim nodeFolder As TreeNode = tvw.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "All Cases")
                 ' The folder click is raised on the tree itself, and the All Cases folder must
                 ' then list both cases.
                 Raise(tvw, "OnNodeMouseClick", New TreeNodeMouseClickEventArgs(nodeFolder, MouseButtons.Left, 1, 0, 0))
                 Assert.Contains(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Printer jams"))
                 Assert.Contains(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Screen flickers"))
                 ' Both cases are selected and deleted together, and neither may remain in the
                 ' list.
                 SelectRow(Forms.frmSupportCases.lvwSupportCases, "Printer jams", "Screen flickers")
                 Click(Forms.frmSupportCases.cmdDelete)
                 Assert.DoesNotContain(Rows(Forms.frmSupportCases.lvwSupportCases), Function(r) r.Contains("Printer jams") OrElse r.Contains("Screen flickers"))
             End Sub)
        ' The resolution is read by the id taken earlier. The query runs after the delete and
        ' still finds the row.
        Assert.Contains("Replaced the roller", Query("select resolution from supportcases where id=" & strID).Rows(0)(0).ToString())
    End Sub

    <Fact>
    Public Sub KnowledgebaseArticlesAreAddedListedEditedAndDeleted()
        ' The product is inserted directly so the article form can select it by name.
        Exec("insert into products (name, deleted) values ('KB Product', 0)")
        ClickTool("KB")
        OnUI(Sub()
                 For Each strTitle As String In New String() {"Resetting the router", "Clearing the cache"}
                     Click(Forms.frmKnowledgebase.cmdAdd)
                     Dim frmEdit As frmKnowledgebaseEdit = Forms.frmKnowledgebaseEdit
                     frmEdit.cboProducts.Text = "KB Product"
                     frmEdit.txtKBTitle.Text = strTitle
                     frmEdit.txtArticle.Text = "Steps for " & strTitle
                     Click(frmEdit.cmdUpdate)
                 Next
                 Dim lvw As ListView = Forms.frmKnowledgebase.lvwKB
                 Assert.Contains(Rows(lvw), Function(r) r.Contains("Clearing the cache"))
                 SelectRow(lvw, "Resetting the router")
                 ' Double-clicking the selected row opens that article for editing.
                 Raise(lvw, "OnDoubleClick", EventArgs.Empty)
                 Forms.frmKnowledgebaseEdit.txtURL.Text = "http://localhost/router"
                 Click(Forms.frmKnowledgebaseEdit.cmdUpdate)
                 SelectRow(lvw, "Resetting the router", "Clearing the cache")
                 Click(Forms.frmKnowledgebase.cmdDelete)
                 Assert.DoesNotContain(Rows(lvw), Function(r) r.Contains("Resetting the router") OrElse r.Contains("Clearing the cache"))
             End Sub)
        ' This query runs after the list delete and still finds the row, reading back the URL
        ' saved through the edit form.
        Assert.Equal("http://localhost/router", Query("select url from kb where title='Resetting the router'").Rows(0)(0))
    End Sub
End Class
