''' <summary>
''' Seeds a database with the starter rows the application expects: an admin login and its group,
''' the fixed catalogue of security categories and items with full grants for group 1, the settings
''' keys in dboptions, and lookup lists such as statuses, folders, countries and currencies.
''' CreateDefaultData sends every statement through the shared serverCN connection after one
''' CheckConnection call, and reports progress to frmDatabaseProgress at its start and end. Each
''' insert-if-missing step runs a Select and hands the result to IsEmptyThenClose, which reports
''' emptiness and closes the recordset, so existence alone decides and no row values are read.
''' Security rows are instead deleted and refilled on every call.
''' </summary>
Module modDBDefaultData
    ''' <summary>
    ''' Seeds starter rows through serverCN. Security categories, items and group 1's grants are
    ''' rebuilt on every call. The admin user, the group, each dboptions key and each lookup list
    ''' are inserted only when missing, so a rerun keeps rows that already exist. Statements run one
    ''' at a time and no transaction is opened here, so an exception stops the method with the
    ''' earlier statements already executed.
    ''' </summary>
    Public Function CreateDefaultData() As String
        ' Reused for every statement in the method. Each Execute reads whatever text was assigned
        ' just before it, so when a block is added or moved, its assignment must stay directly
        ' above its own Execute. Otherwise the previous statement runs a second time, which for a
        ' fixed-id insert means a duplicate id or a failed statement.
        Dim strSQL As String
        ' Holds only the result of an existence check. Every value it receives is passed straight
        ' to IsEmptyThenClose, which closes it, so nothing in this method reads fields from it.
        ' Its later assignments to Nothing just drop the reference to a recordset that is already
        ' closed.
        Dim rs As ADODB.Recordset

        ' Called once, ahead of every statement, and never again in this method. Every Execute
        ' below goes through serverCN, and nothing here checks the connection a second time, so a
        ' connection lost partway through surfaces as an exception from whichever Execute runs
        ' next.
        CheckConnection()

        ' 50 is reported before any statement runs. The only other report is the 100 near the end.
        frmDatabaseProgress.UpdateProgress(50, "Create Default Data")

        'Delete old settings
        strSQL = "Delete From securitycat"
        ' These three deletes give the fixed-id inserts below empty tables on every run, so
        ' categories, items and group 1's grants are rebuilt each call. Grants for other groups
        ' are not deleted and still point at item ids, so an id already in use must keep its
        ' meaning when the list below is edited.
        serverCN.Execute(strSQL)
        strSQL = "Delete From securityitems"
        serverCN.Execute(strSQL)
        ' Only group 1 loses its grants. On a second call, group 1 still ends with one row per
        ' listed item rather than two, because its old rows are gone before the grant inserts run.
        ' Rows for groups 2 and up survive untouched and keep whatever item ids they held before.
        strSQL = "Delete From securityper Where groupid=1"
        serverCN.Execute(strSQL)

        ' Insert a default user called Admin. Pass is admin. Isactive is 1 so its allowed to login (0 wont allow login)
        rs = New ADODB.Recordset()
        ' Matched on usernames only. If an admin row already exists it is left as it is, including
        ' its password and active flag.
        strSQL = "Select * From users Where usernames='admin'"
        ' For a row-returning Select, Execute gives back an open recordset positioned at the first
        ' row, or at end of file when nothing matched. IsEmptyThenClose relies on that when it
        ' reads BOF and EOF on the next line.
        rs = serverCN.Execute(strSQL)
        ' An empty result sets both BOF and EOF, so either being true means no row matched. Every
        ' insert-if-missing block below uses the same test.
        If IsEmptyThenClose(rs) Then
            ' This row names usergroupid 1 before the Administrator group is inserted below. Later
            ' steps write userid 1 and groupid 1 without reading back any generated id, so all of
            ' it only lines up when admin and Administrator are the first rows in users and
            ' usergroups.
            strSQL = "Insert into users (usergroupid,usernames,passwords,isactive,firstname,lastname,deleted) VALUES (1,'admin','097100109105110',1,'Administrator','System',0)"
            serverCN.Execute(strSQL)
            ' IsEmptyThenClose has already closed the recordset on both paths, so these
            ' assignments in each branch only release the reference. Every later block repeats the
            ' same pair, and they could be removed without changing which rows are written.
            rs = Nothing
        Else
            rs = Nothing
        End If

        ' Insert the default user group
        rs = New ADODB.Recordset()
        ' Matched on groupname only.
        strSQL = "Select * From usergroups Where groupname='Administrator'"
        ' The match is on the literal group name only. If the Administrator row has been renamed,
        ' the next call inserts a fresh Administrator row, and nothing here checks which id the
        ' table gives it, while the admin user and the grants below still point at group 1.
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            ' No id column is named, so the new group's id comes from the table itself. The admin
            ' row inserted above and the grants written below both use 1, which matches only when
            ' this is the first row the table has ever stored.
            strSQL = "Insert into usergroups (groupname,description,isactive) VALUES ('Administrator', 'Administrators User Group', 1)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        ' Insert the user options for the admin user (userid = 1)
        strSQL = "Select * From users_options Where userid=1"
        ' The check is keyed on the number 1, not on the id the admin row actually received. If
        ' admin was stored under another id, the options row written here still belongs to userid
        ' 1.
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            ' Values pair with the column list strictly by position: userid 1, then tempdirpath,
            ' then eleven numeric flags. listviewmdi and listviewmax get 1, editviewmax and
            ' editviewmdi get 0, and the four flags customer_active to opps_active all get 1. A
            ' new column must be added to both lists at the same position, or every later value
            ' shifts onto the wrong column.
            strSQL = "Insert into users_options (userid,tempdirpath,flushtempdir,outlookrefresh,supportrefresh,listviewmdi,listviewmax,editviewmax,editviewmdi,customer_active,contacts_active,leads_active,opps_active) VALUES (1,'',0,0,0,1,1,0,0,1,1,1,1)"
            ' Like the user and group inserts above, this insert runs only when userid 1 has no
            ' options row.
            serverCN.Execute(strSQL)
        End If
        ' Unlike the blocks before and after it, this assignment sits outside the If, so a single
        ' statement clears the reference on both paths. It has the same effect as the paired
        ' assignments elsewhere.
        rs = Nothing

        ' Insert the security categories

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (1,'Users')"
        ' Category ids are fixed because securityitems.catid below refers to them by number. No
        ' category 18 is created: 'Action Plan' is 19, and its items use catid 19.
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (2,'To Do')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (3,'Activities')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (4,'Accounts')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (5,'Contacts')"
        serverCN.Execute(strSQL)

        ' Category 6 ends up with six items: Allow Outlook Integration (17) and the five import
        ' items 51 to 55 further down, all inserted with catid 6.
        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (6,'Outlook Integration')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (7,'Support Cases')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (8,'Products')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (9,'Sales')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (10,'Administration')"
        serverCN.Execute(strSQL)

        ' Category 11 collects three items: Modify Database Options (35) and the two e-mail items
        ' 61 and 62 inserted later.
        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (11,'Database Options')"
        serverCN.Execute(strSQL)

        ' Categories 12 and 13 each receive exactly one item, Import Data (36) and Export Data
        ' (37). No other insert in this file uses catid 12 or 13.
        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (12,'Importing Data')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (13,'Exporting Data')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (14,'User Groups')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (15,'Reports')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (16,'Knowledgebase')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (17,'RSS Reader')"
        serverCN.Execute(strSQL)

        ' After this insert securitycat holds 18 rows, ids 1 to 17 and 19. Any item or grant that
        ' names catid 18 would point at a category this method never creates.
        strSQL = "INSERT INTO securitycat (id,categoryname) VALUES (19,'Action Plan')"
        serverCN.Execute(strSQL)

        'Insert the security items

        '1) Users
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (1,1,'Add User')"
        ' Each item id is fixed and is used again by the grants further down, so an id and its
        ' grant must change together. Ids 82 to 85 are not used in this list.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (2,1,'Edit User')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (3,1,'Delete User')"
        serverCN.Execute(strSQL)

        '2) To Do
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (4,2,'Add To Do')"
        ' Category 2 gets Add, Edit and Delete here as ids 4 to 6. Its fourth item, View To Do, is
        ' id 40 in the view block below.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (5,2,'Edit To Do')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (6,2,'Delete To Do')"
        serverCN.Execute(strSQL)

        '3) Activities
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (7,3,'Add Activity')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (8,3,'Edit Activity')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (9,3,'Delete Activity')"
        serverCN.Execute(strSQL)

        '4) Account
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (10,4,'Add Account')"
        ' Category 4 ends with six items: 10 to 13 here, View Account as 42, and Link Account as
        ' 73. Of these, only the history diagram item (13) has no counterpart in the other entity
        ' categories.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (11,4,'Edit Account')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (12,4,'Delete Account')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (13,4,'View Account History Diagram')"
        serverCN.Execute(strSQL)

        '5) Contacts
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (14,5,'Add Contact')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (15,5,'Edit Contact')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (16,5,'Delete Contact')"
        serverCN.Execute(strSQL)

        '6) Outlook Integration
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (17,6,'Allow Outlook Integration')"
        ' Only one item for category 6 is added here. The import items 51 to 55 later use the same
        ' catid, so the category's items are spread over two places in this list.
        serverCN.Execute(strSQL)

        '7) Support Cases
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (18,7,'Add Support Case')"
        ' Category 7 gets five items: 18 to 21 here and View Support Case as 44. Link Support
        ' Cases (21) sits with the Add, Edit and Delete items, unlike the other Link items, which
        ' come later as 73 to 77.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (19,7,'Edit Support Case')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (20,7,'Delete Support Case')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (21,7,'Link Support Cases')"
        serverCN.Execute(strSQL)

        '8) Product
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (22,8,'Add Product')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (23,8,'Edit Product')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (24,8,'Delete Product')"
        serverCN.Execute(strSQL)

        '9) Sales
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (25,9,'Add Lead')"
        ' Category 9 gathers 12 items, the most of any category: 25 to 30 here for leads and
        ' opportunities, then 46, 47, 49, 50, 76 and 77 below.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (26,9,'Edit Lead')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (27,9,'Delete Lead')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (28,9,'Add Opportunity')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (29,9,'Edit Opportunity')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (30,9,'Delete Opportunity')"
        serverCN.Execute(strSQL)

        '10) Administration
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (31,10,'Setup Custom Fields')"
        ' catid 10 ends with 11 items: 31 to 34 here, then 48, 59, 60, 68, 86, 87 and 89. It is
        ' spread across the list more than any other category.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (32,10,'Setup Support Case Folders')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (33,10,'Setup E-Mail Templates')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (34,10,'Modify Systems Log')"
        serverCN.Execute(strSQL)
        ' Items 35 to 38 sit under the Administration heading but carry catid 11, 12, 13 and 14,
        ' the categories created for them.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (35,11,'Modify Database Options')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (36,12,'Import Data')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (37,13,'Export Data')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (38,14,'Add User Group')"
        ' Category 14 gets Add User Group here; Edit, Delete and View follow as 56 to 58, which
        ' gives four items in all.
        serverCN.Execute(strSQL)

        ' View Items
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (39,1,'View Users')"
        ' The View items come after the Add/Edit/Delete blocks, so ids within one category are not
        ' contiguous. catid, not an id range, ties an item to its category.
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (40,2,'View To Do')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (41,3,'View Activity')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (42,4,'View Account')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (43,5,'View Contact')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (44,7,'View Support Case')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (45,8,'View Product')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (46,9,'View Lead')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (47,9,'View Opportunity')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (48,10,'View System Log')"
        serverCN.Execute(strSQL)

        'Promote Lead
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (49,9,'Promote Lead')"
        ' Both promote items carry catid 9, the Sales category, next to the lead and opportunity
        ' items.
        serverCN.Execute(strSQL)

        'Promote Opp
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (50,9,'Promote Opportunity')"
        serverCN.Execute(strSQL)

        ' Ids 51 to 55 are catid 6, Outlook Integration, not the importing category 12. Only item
        ' 36 uses catid 12, so a screen that groups items by catid shows these five under Outlook
        ' Integration.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (51,6,'Import Support Case')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (52,6,'Import as Lead')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (53,6,'Import as Contact')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (54,6,'Import as Account')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (55,6,'Import as Activity')"
        serverCN.Execute(strSQL)

        ' These three complete category 14 together with item 38. Ids 56 to 58 are contiguous, but
        ' they come after the Outlook import items in the list.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (56,14,'Edit User Group')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (57,14,'Delete User Group')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (58,14,'View User Group')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (59,10,'Setup List Values')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (60,10,'Database Maintenance')"
        serverCN.Execute(strSQL)

        ' The two e-mail items carry catid 11, the 'Database Options' category.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (61,11,'View e-mail')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (62,11,'Delete e-mail')"
        serverCN.Execute(strSQL)

        ' Reports items take the contiguous ids 63 to 67, all catid 15. View Reports is listed
        ' first here, unlike the earlier entities, whose View item comes after Add, Edit and
        ' Delete.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (63,15,'View Reports')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (64,15,'Add Reports')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (65,15,'Edit Reports')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (66,15,'Delete Reports')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (67,15,'Preview Reports')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (68,10,'Setup Sales Folders')"
        serverCN.Execute(strSQL)

        'Knowledgebase
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (69,16,'View Knowledgebase')"
        ' Knowledgebase gets 69 to 72 here. Link Knowledgebase, inserted later as 88, is the fifth
        ' item under catid 16.
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (70,16,'Add Knowledgebase')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (71,16,'Edit Knowledgebase')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (72,16,'Delete Knowledgebase')"
        serverCN.Execute(strSQL)

        ' Ids 73 to 77 are Link items, each filed under the category of the thing being linked: 73
        ' under 4, 74 under 5, 75 under 8, and 76 and 77 both under 9.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (73,4,'Link Account')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (74,5,'Link Contact')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (75,8,'Link Product')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (76,9,'Link Lead')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (77,9,'Link Opportunity')"
        serverCN.Execute(strSQL)

        ' RSS Reader items use the contiguous ids 78 to 81 under catid 17. Id 81 is the last one
        ' before the unused range 82 to 85.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (78,17,'View RSS Feeds')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (79,17,'Add RSS Feed')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (80,17,'Edit RSS Feed')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (81,17,'Delete RSS Feed')"
        serverCN.Execute(strSQL)

        ' The numbering resumes at 86. Ids 86 and 87 are Administration items, while 88 goes back
        ' to Knowledgebase.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (86,10,'Setup Countries')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (87,10,'Setup Currency')"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (88,16,'Link Knowledgebase')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (89,10,'Setup Duplicate Field Check')"
        serverCN.Execute(strSQL)

        ' Action Plan items use ids 90 to 95, all under catid 19. Six items in all, the same count
        ' as Accounts and Outlook Integration.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (90,19,'View Action Plan')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (91,19,'Add Action Plan')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (92,19,'Edit Action Plan')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (93,19,'Delete Action Plan')"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (94,19,'Allow Private Action Plan')"
        serverCN.Execute(strSQL)

        ' This is the highest item id in the catalogue, and the grant list below ends at the same
        ' id. A new item should take an id above this one unless a gap id is chosen on purpose.
        strSQL = "INSERT INTO securityitems (id,catid,itemname) VALUES (95,19,'Execute Action Plan')"
        serverCN.Execute(strSQL)

        'Insert the settings for the admin user

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,1,1)"
        ' Group 1 gets itempermission 1 on every item inserted above: ids 1 to 81 and 86 to 95, 91
        ' rows in all. The rows are not in id order, which makes no difference to the inserts. A
        ' new item added above needs its own grant here, or the Administrator group starts without
        ' it.
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,2,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,3,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,4,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,5,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,6,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,7,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,8,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,9,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,10,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,11,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,12,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,13,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,14,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,15,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,16,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,17,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,18,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,19,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,20,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,21,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,22,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,23,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,24,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,25,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,26,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,27,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,28,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,29,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,30,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,31,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,32,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,33,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,34,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,35,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,36,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,37,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,38,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,39,1)"
        serverCN.Execute(strSQL)

        ' The grant for 41 comes before the grant for 40. Each statement writes an independent
        ' row, so swapping or regrouping these inserts changes nothing in the stored grants.
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,41,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,40,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,42,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,43,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,44,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,45,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,46,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,47,1)"
        serverCN.Execute(strSQL)

        ' After 47 the grants jump to 56 to 58, then come back for 51 to 55, 49, 50 and 48. Every
        ' id from 48 to 58 is still granted exactly once, just not in numeric order.
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,56,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,57,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,58,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,51,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,52,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,53,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,54,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,55,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,49,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,50,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,48,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,59,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,60,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,61,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,62,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,63,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,64,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,65,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,66,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,67,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,68,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,69,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,70,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,71,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,72,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,73,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,74,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,75,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,76,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,77,1)"
        serverCN.Execute(strSQL)

        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,78,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,79,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,80,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,81,1)"
        serverCN.Execute(strSQL)

        ' Grants skip 82 to 85, as the items do. Nothing in this code checks that an itemid exists
        ' in securityitems, so a grant added here for an absent id would still be written.
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,86,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,87,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,88,1)"
        serverCN.Execute(strSQL)


        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,89,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,90,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,91,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,92,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,93,1)"
        serverCN.Execute(strSQL)
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,94,1)"
        serverCN.Execute(strSQL)
        ' Last of the security statements. From here on, every block is insert-if-missing or
        ' insert-if-empty, so a rerun against a populated database adds nothing below unless rows
        ' are absent.
        strSQL = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,95,1)"
        serverCN.Execute(strSQL)

        'Insert database options

        'SMTP Settings
        'SMTP Enabled
        rs = New ADODB.Recordset()
        ' Each dboptions key is inserted with only its description, so optionvalue takes whatever
        ' the column gives it until set elsewhere. Keys that already exist, and their values,
        ' survive a rerun.
        strSQL = "Select * From dboptions Where optiondescription='SMTP Enabled'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('SMTP Enabled')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        ' Insert item If Not found
        'SMTP Host
        rs = New ADODB.Recordset()
        ' Keys are matched on their full optiondescription text. A description stored with
        ' different spelling is treated as missing and gets a second row beside it.
        strSQL = "Select * From dboptions Where optiondescription='SMTP Host'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('SMTP Host')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'SMTP Username
        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='SMTP Username'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('SMTP Username')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'SMTP Password
        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='SMTP Password'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('SMTP Password')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'SMTP Pause
        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='SMTP Pause'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('SMTP Pause')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        ' POP3 keys start here, with no heading of their own. On a table that held none of the
        ' keys, this section ends with 24 rows: five SMTP, four POP3, SMTP Account Name, POP3
        ' Enabled, ten TTP keys, Send MS Outlook, Server DateFormat and DBVersion.
        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='POP3 Host'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('POP3 Host')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='POP3 Username'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('POP3 Username')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='POP3 Password'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('POP3 Password')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='POP3 Account Name'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('POP3 Account Name')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='SMTP Account Name'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('SMTP Account Name')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='POP3 Enabled'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('POP3 Enabled')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        ' Ten keys with the TTP prefix follow, each checked and inserted on its own. A missing key
        ' among them is added even when the others already exist.
        strSQL = "Select * From dboptions Where optiondescription='TTP Enabled'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP Enabled')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP URL'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP URL')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        ' TTP Web Port and TTP Port are separate keys with separate rows. The exact text decides
        ' which row a lookup matches.
        strSQL = "Select * From dboptions Where optiondescription='TTP Web Port'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP Web Port')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP IP'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP IP')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP Port'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP Port')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP Username'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP Username')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP Password'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP Password')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP Database'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP Database')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP iDefects'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP iDefects')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='TTP iCustomers'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('TTP iCustomers')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='Send MS Outlook'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('Send MS Outlook')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='Server DateFormat'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert into dboptions (optiondescription) VALUES ('Server DateFormat')"
            serverCN.Execute(strSQL)
            ' The date format is written only when the key is first created. A value already
            ' stored under it is kept on later runs.
            strSQL = "Update dboptions set optionvalue='DD/MM/YYYY' Where optiondescription='Server DateFormat'"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        strSQL = "Select * From dboptions Where optiondescription='DBVersion'"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            ' The value comes from the running assembly's version, turned into four dot-separated
            ' numbers. That text contains no quote, so concatenating it into the SQL literal keeps
            ' the statement valid. Because the key is written only when missing, a later run under
            ' a newer assembly leaves the stored text unchanged.
            strSQL = "Insert into dboptions (optiondescription, optionvalue) VALUES ('DBVersion', '" & My.Application.Info.Version.ToString & "')"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'Insert values first time
        rs = New ADODB.Recordset()

        ' Each lookup list is seeded only when its table is completely empty. If even one row
        ' exists, none of the defaults are added. ordervalue starts at 0 and follows the insert
        ' order.
        strSQL = "Select * From todo_importance"
        rs = serverCN.Execute(strSQL)

        If IsEmptyThenClose(rs) Then
            ' Three importance levels get ordervalue 0, 1 and 2. Where a row already exists, none
            ' of these inserts run, so a table with only a custom level never receives High,
            ' Medium or Low.
            strSQL = "Insert into todo_importance (importancename,ordervalue) VALUES ('High',0)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into todo_importance (importancename,ordervalue) VALUES ('Medium',1)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into todo_importance (importancename,ordervalue) VALUES ('Low',2)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()

        strSQL = "Select * From activities_types"
        rs = serverCN.Execute(strSQL)

        If IsEmptyThenClose(rs) Then

            strSQL = "Insert into activities_types (typename,ordervalue) VALUES ('Task',0)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into activities_types (typename,ordervalue) VALUES ('Phone Call',1)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into activities_types (typename,ordervalue) VALUES ('E-Mail',2)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        rs = New ADODB.Recordset()
        ' The table name is spelled oppertunities_status, and statements must use that spelling.
        strSQL = "Select * From oppertunities_status"
        rs = serverCN.Execute(strSQL)

        If IsEmptyThenClose(rs) Then

            ' Four statuses, New to Closed, take ordervalue 0 to 3. Closed is the highest value
            ' here, as it is in supportcase_status below, where it takes 2.
            strSQL = "Insert into oppertunities_status (statusname,ordervalue) VALUES ('New',0)"
            serverCN.Execute(strSQL)
            strSQL = "Insert into oppertunities_status (statusname,ordervalue) VALUES ('Quote Sent',1)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into oppertunities_status (statusname,ordervalue) VALUES ('Waiting for PO',2)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into oppertunities_status (statusname,ordervalue) VALUES ('Closed',3)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'Insert the Support Case Statuses
        rs = New ADODB.Recordset()
        strSQL = "Select * From supportcase_status"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then

            'Open = 0
            'Waiting For Feedback = 1
            'Closed = 2
            strSQL = "Insert into supportcase_status (statusname,ordervalue) VALUES ('Open',0)"
            serverCN.Execute(strSQL)
            strSQL = "Insert into supportcase_status (statusname,ordervalue) VALUES ('Waiting For Feedback',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert into supportcase_status (statusname,ordervalue) VALUES ('Closed',2)"
            serverCN.Execute(strSQL)

            rs = Nothing
        Else
            rs = Nothing
        End If

        'Insert the default folders for support cases
        rs = New ADODB.Recordset()
        ' Each folder table gets its single default folder only when it holds no folders at all.
        strSQL = "Select * From supportcase_folders"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            'Insert default folder All Cases
            strSQL = "Insert into supportcase_folders (parentid,foldername,userid,ordervalue,usecustomquery) VALUES (0,'All Cases',0,0,0)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'Insert the default folders for leads
        rs = New ADODB.Recordset()
        ' Evaluated on its own, like the other folder tables. If supportcase_folders already holds
        ' folders but leads_folders is empty, only All Leads is added.
        strSQL = "Select * From leads_folders"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            'Insert default folder All Leads
            strSQL = "Insert into leads_folders (parentid,foldername,userid,ordervalue,usecustomquery) VALUES (0,'All Leads',0,0,0)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'Insert the default folders for opportunities
        rs = New ADODB.Recordset()
        ' Spelled oppertunities_folders, like the status table.
        strSQL = "Select * From oppertunities_folders"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            'Insert default folder All Opps
            strSQL = "Insert into oppertunities_folders (parentid,foldername,userid,ordervalue,usecustomquery) VALUES (0,'All Opps',0,0,0)"
            serverCN.Execute(strSQL)
            rs = Nothing
        Else
            rs = Nothing
        End If

        'Insert the default folders for customer cat
        rs = New ADODB.Recordset()
        strSQL = "Select * From customers_cat"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            'Insert default categories Customer and Partner
            strSQL = "Insert into customers_cat (catname,ordervalue) VALUES ('Customer',0)"
            serverCN.Execute(strSQL)

            strSQL = "Insert into customers_cat (catname,ordervalue) VALUES ('Partner',1)"
            serverCN.Execute(strSQL)

            rs = Nothing
        Else
            rs = Nothing
        End If

        'Countries
        rs = New ADODB.Recordset()
        ' Seeded only when countries is empty. Each name is a SQL string literal, so an apostrophe
        ' inside a name is doubled: 'Cote D''Ivoire' stores Cote D'Ivoire. A name added here needs
        ' the same doubling, or the statement will not parse.
        strSQL = "Select * from countries"
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            strSQL = "Insert Into countries (country_name,isactive) Values ('Afghanistan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Albania',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Algeria',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('American Samoa',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Angola',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Anguilla',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Antarctica',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Antigua And Barbuda',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Argentina',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Armenia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Aruba',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Australia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Austria',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Azerbaijan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bahamas',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bahrain',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bangladesh',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Barbados',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Belarus',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Belgium',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Belize',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Benin',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bermuda',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bhutan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bolivia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bosnia And Herzegowina',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Botswana',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bouvet Island',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Brazil',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('British Indian Ocean Territory',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Brunei Darussalam',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Bulgaria',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Burkina Faso',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Burundi',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cambodia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cameroon',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Canada',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cape Verde',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cayman Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Central African Republic',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Chad',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Chile',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('China',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Christmas Island',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cocos Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Colombia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Comoros',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Congo',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cook Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Costa Rica',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cote D''Ivoire',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Croatia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cuba',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Cyprus',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Czech Republic',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Democratic People''s Republic Of Korea',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Denmark',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Djibouti',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Dominica',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Dominican Republic',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('East Timor',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Ecuador',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Egypt',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('El Salvador',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Equatorial Guinea',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Eritrea',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Estonia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Ethiopia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Falkland Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Faroe Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Fiji',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Finland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('France',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('French Guiana',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('French Polynesia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('French Southern Territories',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Gabon',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Gambia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Georgia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Germany',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Ghana',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Gibraltar',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Greece',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Greenland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Grenada',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Guadeloupe',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Guam',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Guatemala',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Guinea',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Guinea-Bissau',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Guyana',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Haiti',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Heard And Mc Donald Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Honduras',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Hong Kong',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Hungary',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Iceland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('India',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Indonesia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Iran',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Iraq',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Ireland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Israel',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Italy',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Jamaica',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Japan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Jordan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Kazakhstan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Kenya',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Kiribati',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Kuwait',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Kyrgyzstan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Lao People''s Democratic Republic',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Latvia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Lebanon',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Lesotho',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Liberia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Libyan Arab Jamahiriya',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Liechtenstein',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Lithuania',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Luxembourg',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Macau',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Macedonia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Madagascar',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Malawi',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Malaysia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Maldives',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mali',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Malta',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Marshall Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Martinique',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mauritania',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mauritius',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mayotte',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mexico',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Micronesia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Moldova',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Monaco',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mongolia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Montserrat',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Morocco',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Mozambique',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Myanmar',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Namibia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Nauru',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Nepal',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Netherlands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Netherlands Antilles',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('New Caledonia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('New Zealand',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Nicaragua',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Niger',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Nigeria',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Niue',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Norfolk Island',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Northern Mariana Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Norway',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Oman',1)"
            serverCN.Execute(strSQL)
            ' Other is placed alphabetically between Oman and Pakistan. These inserts set only
            ' country_name and isactive, so no ordering column is written for countries, unlike
            ' the lookup lists above.
            strSQL = "Insert Into countries (country_name,isactive) Values ('Other',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Pakistan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Palau',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Panama',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Papua New Guinea',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Paraguay',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Peru',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Philippines',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Pitcairn',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Poland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Portugal',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Puerto Rico',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Qatar',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Republic Of Korea',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Reunion',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Romania',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Russian Federation',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Rwanda',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Saint Kitts And Nevis',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Saint Lucia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Saint Vincent And The Grenadines',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Samoa',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('San Marino',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Sao Tome And Principe',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Saudi Arabia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Senegal',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Seychelles',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Sierra Leone',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Singapore',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Slovakia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Slovenia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Solomon Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Somalia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('South Africa',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Spain',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Sri Lanka',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('St. Helena',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('St. Pierre And Miquelon',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Sudan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Suriname',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Svalbard And Jan Mayen Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Swaziland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Sweden',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Switzerland',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Syrian Arab Republic',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Taiwan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Tajikistan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Tanzania',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Thailand',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Togo',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Tokelau',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Tonga',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Trinidad And Tobago',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Tunisia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Turkey',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Turkmenistan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Turks And Caicos Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Tuvalu',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Uganda',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Ukraine',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('United Arab Emirates',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('United Kingdom',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('United States',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Uruguay',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Uzbekistan',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Vanuatu',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Vatican',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Venezuela',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Viet Nam',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Vietnam',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Virgin Islands British',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Virgin Islands U.S)',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Wallis And Futuna Islands',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Western Sahara',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Yemen',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Yugoslavia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Zambia',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into countries (country_name,isactive) Values ('Zimbabwe',1)"
            ' The branch ends without assigning Nothing to rs. IsEmptyThenClose has already closed
            ' the recordset, and the next Select replaces the reference anyway.
            serverCN.Execute(strSQL)
        End If

        'Insert the default amounts currency
        strSQL = "Select * from currency_types"
        ' The result of Execute is assigned to rs directly, without a New ADODB.Recordset
        ' beforehand. The outcome is the same as in the other blocks, because Execute supplies its
        ' own recordset in either case.
        rs = serverCN.Execute(strSQL)
        If IsEmptyThenClose(rs) Then
            ' Seven currencies are written, each with isactive 1. USD, AUD, NZD and GBP are
            ' three-letter codes, while EURO, RUBLE and RAND are stored as written here, so any
            ' lookup by name must use this exact text.
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('USD',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('AUD',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('NZD',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('GBP',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('EURO',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('RUBLE',1)"
            serverCN.Execute(strSQL)
            strSQL = "Insert Into currency_types (currency_name,isactive) Values ('RAND',1)"
            serverCN.Execute(strSQL)

        End If

        ' This is the only report after the first one, and it follows the currency branch so it
        ' runs on every call.
        frmDatabaseProgress.UpdateProgress(100, "Default Data Created")

    End Function

    ''' <summary>
    ''' Tells whether a recordset has rows, and closes it in every case that reaches the Close call.
    ''' Callers use the result only to decide between inserting and skipping, and the closed
    ''' recordset leaves nothing for them to read afterwards.
    ''' </summary>
    Private Function IsEmptyThenClose(ByVal rs As ADODB.Recordset) As Boolean
        ' Or in Visual Basic evaluates both sides. An open recordset with no rows has BOF and EOF
        ' both True, which gives True. With three rows, the cursor rests on the first row, so both
        ' are False and the result is False. Every caller passes the result of a Select, which
        ' comes back open, so both properties can be read.
        Dim blnEmpty As Boolean = (rs.BOF Or rs.EOF)
        ' Closed before returning, so the recordset is released no matter which branch the caller
        ' takes, and neither branch has to close it itself.
        rs.Close()
        ' Captured before the Close call, because the BOF and EOF properties are not read from a
        ' closed recordset.
        Return blnEmpty
    End Function


End Module
