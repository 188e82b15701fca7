''' <summary>
''' Loads knowledgebase records from frmMain.Knowledgebase into a ListView, opens one record in
''' frmKnowledgebaseEdit, and sorts listed rows into product groups. KBListRefresh rebuilds the rows
''' and then calls CreateKBListViewGroups, so grouping is always redone after a refresh. Grouping
''' matches sub-item 2 of each row against the product group headers, so the column order set in
''' KBListRefresh must stay in step with it. LoadKBForEdit stores the list view, filter and group
''' setting on the edit form before filling its fields.
''' </summary>
Module modKB

    Public Sub KBListRefresh(ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)

        Dim ds As DataSet
        ds = My.Forms.frmMain.Knowledgebase.ListKB(strFilter)

        Dim objRow As DataRow

        With objListView
            .Items.Clear()
            ' Clearing the sorter keeps rows in dataset order as they are added.
            .ListViewItemSorter = Nothing
            .BeginUpdate()
            .Visible = False


            Dim objListViewItem As ListViewItem
            For Each objRow In ds.Tables("kb").Rows

                ' Columns are id, productid, name, kb_num, title, url, datecreated; grouping reads
                ' index 2, so name must stay third.
                objListViewItem = objListView.Items.Add(objRow("id").ToString)
                objListViewItem.SubItems.Add(objRow("productid").ToString)
                objListViewItem.SubItems.Add(objRow("name").ToString)
                objListViewItem.SubItems.Add(objRow("kb_num").ToString)
                objListViewItem.SubItems.Add(objRow("title").ToString)
                objListViewItem.SubItems.Add(objRow("url").ToString)

                If objRow("datecreated").ToString = "" Then
                    objListViewItem.SubItems.Add(objRow("datecreated").ToString)
                Else
                    objListViewItem.SubItems.Add(objRow("datecreated").ToString)
                End If
            Next

            .EndUpdate()
            .Visible = True
        End With
        ds = Nothing
        objRow = Nothing
        ' Grouping runs last because it assigns the items that already exist to groups.
        CreateKBListViewGroups(objListView, strGroupBy)

    End Sub

    Public Sub LoadKBForEdit(ByVal intKBID As Integer, ByVal objListView As ListView, ByVal strGroupBy As String, ByVal strFilter As String)

        ' Only a flag value of 1 makes the form an MDI child or maximizes it; other values leave
        ' the form's defaults.
        If My.Forms.frmMain.intEditViewMDI = 1 Then
            My.Forms.frmKnowledgebaseEdit.MdiParent = My.Forms.frmMain
        End If

        If My.Forms.frmMain.intEditViewMAX = 1 Then
            My.Forms.frmKnowledgebaseEdit.WindowState = System.Windows.Forms.FormWindowState.Maximized
        End If

        My.Forms.frmKnowledgebaseEdit.Show()
        My.Forms.frmKnowledgebaseEdit.Focus()


        My.Forms.frmKnowledgebaseEdit.objKBListView = objListView
        My.Forms.frmKnowledgebaseEdit.strKBEditFilter = strFilter
        My.Forms.frmKnowledgebaseEdit.strKBEditGroupBy = strGroupBy

        Dim ds As DataSet
        ds = My.Forms.frmMain.Knowledgebase.GetKBForEdit(intKBID)

        Dim objRow As DataRow
        ' When several rows come back the last one fills the fields; with no rows the fields keep
        ' their earlier values.
        For Each objRow In ds.Tables("kb").Rows

            My.Forms.frmKnowledgebaseEdit.Tag = objRow("id").ToString
            My.Forms.frmKnowledgebaseEdit.cboProducts.SelectedValue = objRow("productid").ToString
            My.Forms.frmKnowledgebaseEdit.txtKBNumber.Text = objRow("kb_num").ToString
            My.Forms.frmKnowledgebaseEdit.txtKBTitle.Text = objRow("title").ToString
            My.Forms.frmKnowledgebaseEdit.txtURL.Text = objRow("url").ToString

            Try
                ' RichText can throw on content it cannot parse; the article is then blanked and
                ' the message shown, while the fields set above stay filled.
                My.Forms.frmKnowledgebaseEdit.txtArticle.RichText = objRow("article").ToString
            Catch ex As Exception
                My.Forms.frmKnowledgebaseEdit.txtArticle.Text = ""
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try

        Next

        ds = Nothing
        objRow = Nothing

    End Sub

    Public Sub CreateKBListViewGroups(ByVal objListView As ListView, ByVal strGroupBy As String)
        ' An empty group-by value removes all groups and returns without hiding the list.
        If strGroupBy = "" Then

            objListView.Groups.Clear()
            Exit Sub
        End If

        objListView.Visible = False
        objListView.Groups.Clear()
        Dim ds As DataSet
        Select Case strGroupBy
            Case "Product"
                ' Only products with deleted=0 get a group, and column 1 of each product row is
                ' the header text.
                ds = My.Forms.frmMain.Products.ListProducts(" where deleted=0")
                Dim objRow As DataRow
                For Each objRow In ds.Tables("products").Rows
                    objListView.Groups.Add(New System.Windows.Forms.ListViewGroup(objRow.Item(1).ToString))
                Next

                For j As Integer = 0 To objListView.Items.Count - 1
                    For i As Integer = 0 To objListView.Groups.Count - 1
                        ' For example, a row whose name is "Widget" joins the group with header
                        ' "Widget"; a name that matches no header leaves the row ungrouped.
                        If objListView.Items.Item(j).SubItems.Item(2).Text = objListView.Groups.Item(i).ToString Then
                            objListView.Items.Item(j).Group = objListView.Groups.Item(i)
                        End If
                    Next
                Next
                ds = Nothing
                objRow = Nothing
        End Select

        ' Any group-by value other than "Product" leaves the list with no groups.
        objListView.Visible = True

    End Sub

End Module
