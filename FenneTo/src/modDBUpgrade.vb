''' <summary>
''' Upgrades an existing database in place by sending a fixed list of version, DDL and seed
''' statements through the shared connection ServerCN, written once per engine dialect. Each
''' selected branch first replaces the stored DBVersion with the running build's version and keeps
''' the old value in strCurrentVersion. It then adds columns and tables, seeds security items 88 and
''' 89 and, depending on that old value, merges users_options flags and rebuilds the action plan
''' security rows 90 to 95. Order matters: the old version is read before it is overwritten, columns
''' exist before the merge writes them, and category 19 precedes its items.
''' </summary>
Module modDBUpgrade
    ''' <summary>
    ''' Brings the schema behind ServerCN up to date for each engine whose flag is 1. The flags are
    ''' checked one after another in the order SQL Server, MySQL, Access, so setting more than one
    ''' runs more than one dialect against the same connection. Every step has its own Try with an
    ''' empty Catch. A step that fails, for example because the column or table already exists, is
    ''' skipped without a message and the run goes on, which is what allows the upgrade to be run
    ''' again over a database that already has some of the changes.
    ''' </summary>
    Public Function UpgradeFromJaldetiaCM(ByVal intMSAccess As Integer, ByVal intmySQL As Integer, ByVal intMSSQL As Integer) As String
        Dim AppVersion As String
        Dim strSQLCommand As String
        ' Declared once for the whole function and read by the version gates of every branch. It
        ' starts empty, so a failed or empty DBVersion read leaves both gates closed. With more
        ' than one engine flag set, each branch reads DBVersion again over the same connection.
        ' Once the first branch has rewritten the row, a later branch stores the running build's
        ' version here, so its gates test that build rather than the version found before the
        ' upgrade.
        Dim strCurrentVersion As String = ""

        AppVersion = My.Application.Info.Version.ToString
        ' Runs before ServerCN is first used. Every SELECT, DDL statement and recordset below goes
        ' through that one connection, and this function neither opens nor closes it, so the
        ' upgrade runs against whatever state CheckConnection leaves it in.
        Call CheckConnection()
        ' The bar is set to 35 here, and the only other update is to 100 at the end, so it does
        ' not move while the steps below run.
        frmDatabaseProgress.UpdateProgress(35, "Upgrade Database Tables")
        ' Each branch applies the same changes in the same order in its own dialect, so a new
        ' schema step has to be written once per branch.
        If intMSSQL = 1 Then
            ' The read, the insert and the rewrite of DBVersion share this Try. If the SELECT
            ' throws, for instance because dboptions is missing, strCurrentVersion stays empty and
            ' nothing is written. Control then falls through the Catch to the label below, so the
            ' schema steps still run while both version gates stay closed.
            Try
                Dim rs As New ADODB.Recordset
                rs = New ADODB.Recordset
                ' Selects by description only. If dboptions held two DBVersion rows, the first row
                ' returned is the one read into strCurrentVersion, while the UPDATE below rewrites
                ' both, so they agree after this run.
                strSQLCommand = "Select * From dboptions Where optiondescription='" & "DBVersion" & "'"
                ' The recordset returned by Execute replaces the one constructed above. On an
                ' empty result ADO sets both BOF and EOF, so either test alone would detect a
                ' missing row; the Or just checks both.
                rs = ServerCN.Execute(strSQLCommand)
                ' With no DBVersion row the prior version is unknown. The current version is
                ' inserted, strCurrentVersion stays empty, and so the version-gated steps below do
                ' not run.
                If rs.BOF = True Or rs.EOF = True Then
                    strSQLCommand = "Insert into dboptions (optiondescription, optionvalue) VALUES ('DBVersion', '" & _
My.Application.Info.Version.ToString & "')"
                    Call ServerCN.Execute(strSQLCommand)
                    rs = Nothing
                    ' Leaves the Try for the first schema step and skips the update below, which
                    ' only applies to an existing row.
                    GoTo DBContinue
                End If

                ' The old value has to be captured before the next statement overwrites it,
                ' because the gates further down compare against this copy. A NULL optionvalue
                ' gives a string that matches neither gate.
                strCurrentVersion = rs.Fields("optionvalue").Value.ToString
                strSQLCommand = "Update dboptions set optionvalue='" & My.Application.Info.Version.ToString & "' where optiondescription='DBVersion'"
                Call ServerCN.Execute(strSQLCommand)
                rs = Nothing
            Catch ex As Exception

            End Try

' Reached three ways: by the jump after inserting a new DBVersion row, by finishing the read and
' rewrite normally, or by falling out of the empty Catch when that block threw. The schema steps
' from here on run in all three cases.
DBContinue:
            Try
                ' On a rerun catid already exists, so this throws and the empty Catch makes the
                ' step a no-op.
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [catid] [int] NULL")
            Catch ex As Exception
            End Try

            ' customers_cat is created in its own Try, apart from the catid column added just
            ' above. After a partial failure either one can therefore exist without the other, and
            ' nothing in the schema links customers.catid to customers_cat.ID.
            Try
                ' New SQL Server tables get an IDENTITY(1,1) ID, and their character columns use
                ' the case-insensitive, accent-sensitive Latin1 collation used throughout this
                ' branch.
                strSQLCommand = "CREATE TABLE [dbo].[customers_cat] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[CatName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[OrderValue] [int] NULL) ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            ' customerid and contactid are added to activities_linked in two separate Try blocks,
            ' so a table that already has customerid still gets contactid. The shared blocks
            ' further down behave differently, because there the first column that already exists
            ' stops every statement after it.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[activities_linked] ADD [customerid] [int] NULL")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[activities_linked] ADD [contactid] [int] NULL")
            Catch ex As Exception
            End Try

            ' The four users_options view columns follow the same one-statement-per-Try pattern.
            ' On a rerun each existing column fails on its own, and any that are missing are still
            ' added, whatever order they were first created in.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [listviewmdi] [int] NULL")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [listviewmax] [int] NULL")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [editviewmax] [int] NULL")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [editviewmdi] [int] NULL")
            Catch ex As Exception
            End Try

            ' LicenseKey has no length cap in any branch: it is text here and in MySQL and memo in
            ' Access. The table holds only an identity ID and that one column.
            Try
                strSQLCommand = "CREATE TABLE [dbo].[dblic] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[LicenseKey] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            ' The three *_folders_rest tables share one column layout and are created in separate
            ' Try blocks, so an existing supportcase table does not keep the leads or
            ' oppertunities table from being created. FolderID is a plain nullable int with no
            ' foreign key, so the schema does not tie a row to any folder. TEXTIMAGE_ON [PRIMARY]
            ' puts the text columns' large-object data on the same filegroup as the rows.
            Try
                strSQLCommand = "CREATE TABLE [dbo].[supportcase_folders_rest] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[FolderID] [int] NULL ," & _
                    "[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[OperatorType] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[RestValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[AndOrValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL" & _
                    ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE [dbo].[leads_folders_rest] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[FolderID] [int] NULL ," & _
                    "[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[OperatorType] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[RestValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[AndOrValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL" & _
                    ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE [dbo].[oppertunities_folders_rest] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[FolderID] [int] NULL ," & _
                    "[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[OperatorType] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[RestValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[AndOrValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL" & _
                    ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            ' These five ALTERs share one Try. The first one that fails, for instance because
            ' contacts already has ZIPCode, skips every ALTER after it in this block.
            Try
                ' Because contacts comes first, its state decides the whole block. Example: on a
                ' database where contacts already has ZIPCode and only leads lacks it, this first
                ' ALTER throws, and leads never gets ZIPCode from this block on this run or any
                ' later one.
                Call ServerCN.Execute("ALTER TABLE [dbo].[contacts] ADD [ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [Shipment_ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            Catch ex As Exception
            End Try

            ' The update below runs only if the ALTER succeeded. Existing templates are therefore
            ' set to userid 0 only once, when the column is first added. On a rerun the ALTER
            ' throws and any values set since are left alone.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[mailtemplate] ADD [userid] [int] NULL")
                ' The UPDATE has no WHERE clause, so every mailtemplate row that exists at this
                ' moment gets userid 0 instead of the NULL the new column would otherwise hold.
                Call ServerCN.Execute("update mailtemplate set userid=0")
            Catch ex As Exception
            End Try

            Try
                ' DateCreated is varchar(50), as is every DateCreated column this function adds or
                ' creates, so those dates are stored as text and compare as strings unless
                ' converted.
                strSQLCommand = "CREATE TABLE [dbo].[supportcases_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[CaseID] [int] NULL ," & _
                    "[KBID] [int] NULL ," & _
                    "[CustomerID] [int] NULL ," & _
                    "[ContactID] [int] NULL ," & _
                    "[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL" & _
                    ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)

                ' Item 88 and its group 1 row are inserted only when supportcases_linked was
                ' created in this run. If the table already exists the CREATE throws and these
                ' inserts are skipped, so a rerun does not add item 88 a second time.
                strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (88,16,'Link Knowledgebase')"
                ' The id 88 is given explicitly rather than generated. If this insert throws, for
                ' example on an existing row with that id, the group 1 permission insert after it
                ' is skipped too, since both share this Try with the CREATE.
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,88,1)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            ' The three report tables share one Try, so if reports already exists, reports_fields
            ' and reports_sections are not attempted either.
            Try
                strSQLCommand = "CREATE TABLE [dbo].[reports] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                     "[AssignedTo] [int] NULL ," & _
                     "[Report_Title] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[Report_Query] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[Report_Type] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[Report_Module] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[Report_Option] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FilterDate] [int] NULL ," & _
                     "[FilterFromMonth] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FilterFromYear] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FilterToMonth] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FilterToYear] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FilterActive] [int] NULL ," & _
                     "[FontType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FontSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[TotalRow] [int] NULL ," & _
                     "[Deleted] [int] NULL ," & _
                     "[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[CreatedBy] [int] NULL" & _
                     ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)

                ' Example of the shared Try: a database that lacks reports but already has
                ' reports_fields gets reports created, then throws here. reports_sections is then
                ' not created even if it was missing.
                strSQLCommand = "CREATE TABLE [dbo].[reports_fields] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                     "[ReportID] [int] NULL ," & _
                     "[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FieldHeading] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FieldWidth] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[FieldAlign] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[IsTotalField] [int] NULL" & _
                     ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)

                ' ReportID in reports_fields and reports_sections is a plain nullable int with no
                ' foreign key, so removing a reports row does not remove its fields or sections at
                ' the database level.
                strSQLCommand = "CREATE TABLE [dbo].[reports_sections] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[ReportID] [int] NULL ," & _
                    "[SectionName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                     "[SectionHeading] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[IncTotal] [int] NULL ," & _
                    "[IncChart] [int] NULL ," & _
                    "[ChartPlace] [int] NULL" & _
                    ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            ' Shared Try: if customers already has assignedto, contacts is not altered.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [assignedto] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[contacts] ADD [assignedto] [int] NULL")
            Catch ex As Exception
            End Try

            ' Shared Try: the first folder table that already has usecustomquery stops the other
            ' two.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads_folders] ADD [usecustomquery] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities_folders] ADD [usecustomquery] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[supportcase_folders] ADD [usecustomquery] [int] NULL")
            Catch ex As Exception
            End Try

            Try
                ' This column stands alone in its Try, so products gets datecreated whether or not
                ' the shared blocks around it stopped early.
                Call ServerCN.Execute("ALTER TABLE [dbo].[products] ADD [datecreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            Catch ex As Exception
            End Try

            ' Shared Try: if users already has ZIPCode, State is not added to users here.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[users] ADD [ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users] ADD [State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            Catch ex As Exception
            End Try

            ' Shared Try over five tables; the first existing State column skips the rest.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[contacts] ADD [State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [shipment_State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            Catch ex As Exception
            End Try

            Try
                ' leads_linked has the layout of supportcases_linked with LeadID in place of
                ' CaseID and KBID. Unlike that table, creating it seeds no security item, so its
                ' Try holds only the CREATE.
                strSQLCommand = "CREATE TABLE [dbo].[leads_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[LeadID] [int] NULL ," & _
                    "[CustomerID] [int] NULL ," & _
                    "[ContactID] [int] NULL ," & _
                    "[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL" & _
                    ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            ' Leads, oppertunities and customers each get the same five contact-id columns. All
            ' fifteen ALTERs share one Try, so the first failure stops the rest of the block.
            Try
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [pricontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [ecocontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [techcontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [usercontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[leads] ADD [coacontactid] [int] NULL")

                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [pricontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [ecocontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [techcontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [usercontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[oppertunities] ADD [coacontactid] [int] NULL")

                ' Example: on a database where leads already has pricontactid but customers does
                ' not, the first ALTER of this block throws and the five customers columns are not
                ' added. Every later run stops at that same first statement, so they are not added
                ' then either.
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [pricontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [ecocontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [techcontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [usercontactid] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[customers] ADD [coacontactid] [int] NULL")
            Catch ex As Exception
            End Try

            ' Unlike item 88, item 89 is seeded behind an explicit existence check. It is added
            ' whenever it is missing, whether or not dupfields_check gets created below.
            Try
                Dim rs As New ADODB.Recordset
                rs = New ADODB.Recordset
                strSQLCommand = "Select * From securityitems Where id=89"
                rs = ServerCN.Execute(strSQLCommand)
                ' An empty result means item 89 is not there yet.
                If rs.BOF = True Or rs.EOF = True Then
                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (89,10,'Setup Duplicate Field Check')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,89,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    rs = Nothing
                    ' The label directly follows this Try, so the jump lands where falling through
                    ' would. It only skips the rs = Nothing below.
                    GoTo DBContinue89
                End If

                ' Reached only when item 89 already exists. In that case the group 1 permission
                ' row is neither checked nor added, so whether it is present depends on earlier
                ' runs.
                rs = Nothing

            Catch ex As Exception
            End Try
' Reached after the item 89 check, whether that check inserted the item, found it already there,
' or threw, so dupfields_check is attempted in every case.
DBContinue89:
            Try
                ' TableName and FieldName name a table and a column as free text, so nothing in
                ' the schema checks that they exist. IsCheck is a plain nullable int.
                strSQLCommand = "CREATE TABLE [dbo].[dupfields_check] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[TableName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[FieldHeading] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[IsCheck] [int] NULL " & _
                    ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' All sixteen users_options columns share this Try. If users_options already has
                ' send_mail, the first ALTER throws and none of the other fifteen is attempted, on
                ' this run or any later one, so the block only completes on a table that has none
                ' of them yet. The merge step below writes four of these columns.
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [send_mail] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [customer_active] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [customer_partner] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [customer_country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [customer_cat] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [contacts_active] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [calendar_view] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [activities_private] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [activities_type] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [todo_public] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [todo_completed] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [leads_active] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [leads_country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [opps_active] [int] NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [opps_country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [reports_public] [int] NULL")
            Catch ex As Exception
            End Try

            Try
                ' skin_type sits in its own Try rather than in the shared block above, so it is
                ' added even when that block stopped at its first ALTER.
                Call ServerCN.Execute("ALTER TABLE [dbo].[users_options] ADD [skin_type] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL")
            Catch ex As Exception
            End Try

            Try

                If strCurrentVersion = "2.1.0.0" Then
                    Dim rsmerge As New ADODB.Recordset

                    ' The dynamic cursor and optimistic lock give an updatable recordset for the
                    ' row writes below.
                    rsmerge.Open("select * from users_options", ServerCN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    ' Walks every users_options row, with no filter or ORDER BY, and sets the four
                    ' *_active columns to 1 on each, overwriting whatever they held. The end
                    ' result does not depend on row order, because every row receives the same
                    ' values.
                    While rsmerge.EOF = False
                        rsmerge.Fields("customer_active").Value = 1
                        rsmerge.Fields("contacts_active").Value = 1
                        rsmerge.Fields("leads_active").Value = 1
                        rsmerge.Fields("opps_active").Value = 1

                        ' Each row is written before MoveNext. A failure on any row leaves the
                        ' loop through the Catch, and later rows keep their old values.
                        rsmerge.Update()

                        rsmerge.MoveNext()
                    End While

                    rsmerge.Close()
                    rsmerge = Nothing
                End If
            Catch ex As Exception
            End Try
            Try
                ' Both action plan tables share one Try, so action_plan_items is created only when
                ' action_plan was created in this run.
                strSQLCommand = "CREATE TABLE [dbo].[action_plan] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                       "[Name] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                       "[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                       "[IsActive] [int] NULL ," & _
                       "[UserID] [int] NULL ," & _
                       "[SkipWeekends] [int] NULL ," & _
                       "[StartDate] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                       "[Deleted] [int] NULL" & _
                       ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "CREATE TABLE [dbo].[action_plan_items] ([ID] [int] IDENTITY (1, 1) NOT NULL ," & _
                    "[PlanID] [int] NULL ," & _
                    "[TypeID] [int] NULL ," & _
                    "[Reference] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[AssignedTo] [int] NULL ," & _
                    "[TimeDue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ," & _
                    "[DateDue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL" & _
                    ") ON [PRIMARY]"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                'action plan security
                If strCurrentVersion = "2.1.0.0" Or strCurrentVersion = "2.2.0.0" Then
                    ' Deleting category 19, items 90 to 95 and group 1's permission rows for them
                    ' first lets the inserts below succeed when an earlier run already added them,
                    ' so re-entering leaves one copy of each. Permission rows that other groups
                    ' hold on items 90 to 95 are not deleted. Every statement shares the enclosing
                    ' Try, so a throw partway through skips everything after it until the block
                    ' runs again.
                    strSQLCommand = "DELETE from securitycat where id=19"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=90"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=91"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=92"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=93"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=94"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=95"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=90"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=91"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=92"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=93"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=94"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=95"
                    Call ServerCN.Execute(strSQLCommand)

                    ' Category 19 goes in before the items below that carry catid 19.
                    strSQLCommand = "INSERT INTO securitycat (id,categoryname) VALUES (19,'Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (90,19,'View Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (91,19,'Add Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (92,19,'Edit Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (93,19,'Delete Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (94,19,'Allow Private Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (95,19,'Execute Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    ' Each new item gets a securityper row for group 1 with itempermission 1, the
                    ' same pattern used for items 88 and 89.
                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,90,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,91,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,92,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,93,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,94,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,95,1)"
                    Call ServerCN.Execute(strSQLCommand)

                End If
                'action plan security - end
            Catch ex As Exception

            End Try


        End If

        ' The same steps as the SQL Server branch in MySQL syntax: bigint(20) in place of int,
        ' auto_increment ids with a PRIMARY KEY clause, and ENGINE=MyISAM tables.
        If intmySQL = 1 Then
            ' Repeats the version read on the same ServerCN. If this read throws,
            ' strCurrentVersion keeps whatever the SQL Server branch left in it rather than going
            ' back to empty, so the MySQL gates then test that earlier value.
            Try
                Dim rs As New ADODB.Recordset
                rs = New ADODB.Recordset
                strSQLCommand = "Select * From dboptions Where optiondescription='" & "DBVersion" & "'"
                rs = ServerCN.Execute(strSQLCommand)
                ' As in the SQL Server branch, a missing row inserts the current version and
                ' leaves strCurrentVersion empty, so both version gates below are skipped.
                If rs.BOF = True Or rs.EOF = True Then
                    strSQLCommand = "Insert into dboptions (optiondescription, optionvalue) VALUES ('DBVersion', '" & _
My.Application.Info.Version.ToString & "')"
                    Call ServerCN.Execute(strSQLCommand)
                    rs = Nothing
                    GoTo MYSQLDBContinue
                End If

                ' The old value is captured before the update below overwrites it.
                strCurrentVersion = rs.Fields("optionvalue").Value.ToString
                strSQLCommand = "Update dboptions set optionvalue='" & My.Application.Info.Version.ToString & "' where optiondescription='DBVersion'"
                Call ServerCN.Execute(strSQLCommand)
                rs = Nothing
            Catch ex As Exception

            End Try

' The MySQL schema steps start here whether the version block inserted a row, updated it, or
' threw.
MYSQLDBContinue:

            Try
                ' MySQL puts parentheses around the added column definition. The statement throws,
                ' and is skipped, when catid already exists.
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`catid` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                ' Lower-case column names here stand for CatName and OrderValue in the other
                ' dialects, and MySQL matches column names without regard to case, so either
                ' spelling finds them. The auto_increment id is declared as the key, which MySQL
                ' requires of an auto_increment column.
                strSQLCommand = "CREATE TABLE `customers_cat` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`catname` varchar(255) default NULL,`ordervalue` bigint(20) default NULL," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' bigint(20) takes the place of SQL Server's int throughout this branch. The (20)
                ' is a display width, not a limit on stored values, and default NULL leaves the
                ' new column NULL on every existing row.
                Call ServerCN.Execute("ALTER TABLE `activities_linked` ADD (`customerid` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE `activities_linked` ADD (`contactid` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`listviewmdi` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`listviewmax` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`editviewmax` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`editviewmdi` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE `dblic` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`licensekey` text," & _
                     "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try


            Try
                strSQLCommand = "CREATE TABLE `supportcase_folders_rest` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`folderid` bigint(20) default NULL," & _
                    "`fieldname` varchar(255) default NULL," & _
                    "`operatortype` text," & _
                    "`restvalue` text," & _
                    "`andorvalue` text," & _
                     "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE `leads_folders_rest` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`folderid` bigint(20) default NULL," & _
                    "`fieldname` varchar(255) default NULL," & _
                    "`operatortype` text," & _
                    "`restvalue` text," & _
                    "`andorvalue` text," & _
                     "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE `oppertunities_folders_rest` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`folderid` bigint(20) default NULL," & _
                    "`fieldname` varchar(255) default NULL," & _
                    "`operatortype` text," & _
                    "`restvalue` text," & _
                    "`andorvalue` text," & _
                     "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: the first table that already has zipcode skips the ALTERs after it.
                Call ServerCN.Execute("ALTER TABLE `contacts` ADD (`zipcode` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`zipcode` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`shipment_zipcode` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`zipcode` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`zipcode` varchar(255) default NULL)")
            Catch ex As Exception
            End Try

            Try
                ' The update runs only when the ALTER succeeded, so userid is set to 0 only when
                ' the column is first added.
                Call ServerCN.Execute("ALTER TABLE `mailtemplate` ADD (`userid` bigint(20) default NULL)")
                Call ServerCN.Execute("update mailtemplate set userid=0")
            Catch ex As Exception
            End Try

            Try
                ' Item 88 is seeded only when supportcases_linked was created in this run.
                strSQLCommand = "CREATE TABLE `supportcases_linked` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`caseid` bigint(20) default NULL," & _
                    "`kbid` bigint(20) default NULL," & _
                    "`customerid` bigint(20) default NULL," & _
                    "`contactid` bigint(20) default NULL," & _
                    "`datecreated` varchar(50) default NULL," & _
                     "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)

                ' With the SQL Server flag also set, the CREATE above normally finds
                ' supportcases_linked already made by that branch on the same connection. It then
                ' throws, and item 88 is not inserted a second time from here.
                strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (88,16,'Link Knowledgebase')"
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,88,1)"
                Call ServerCN.Execute(strSQLCommand)

            Catch ex As Exception
            End Try

            Try
                ' The reports tables share one Try, so the two after reports depend on reports
                ' being created first.
                strSQLCommand = "CREATE TABLE `reports` (`id` bigint(20) NOT NULL auto_increment ," & _
                    "`assignedto` bigint(20) default NULL ," & _
                    "`report_title` varchar(255) default NULL ," & _
                    "`report_query` varchar(1000) default NULL ," & _
                    "`report_type` varchar(255) default NULL ," & _
                    "`report_module` varchar(255) default NULL ," & _
                    "`report_option` varchar(255) default NULL ," & _
                    "`filterdate` bigint(20) default NULL ," & _
                    "`filterfrommonth` varchar(50) default NULL ," & _
                    "`filterfromyear` varchar(50) default NULL ," & _
                    "`filtertomonth` varchar(50) default NULL ," & _
                    "`filtertoyear` varchar(50) default NULL ," & _
                    "`filteractive` bigint(20) default NULL ," & _
                    "`fonttype` varchar(50) default NULL ," & _
                    "`fontsize` varchar(50) default NULL ," & _
                    "`totalrow` bigint(20) default NULL ," & _
                    "`deleted` bigint(20) default NULL ," & _
                    "`datecreated` varchar(50) default NULL ," & _
                    "`createdby` bigint(20) default NULL," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                ' report_query is varchar(1000) here, against text in SQL Server and memo in
                ' Access, so only this engine caps a stored report query at 1000 characters.
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "CREATE TABLE `reports_fields` (`id` bigint(20) NOT NULL auto_increment ," & _
                    "`reportid` bigint(20) default NULL ," & _
                    "`fieldname` varchar(255) default NULL ," & _
                    "`fieldheading` varchar(255) default NULL ," & _
                    "`fieldwidth` varchar(255) default NULL ," & _
                    "`fieldalign` varchar(255) default NULL ," & _
                    "`istotalfield` bigint(20) default NULL," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "CREATE TABLE `reports_sections` (`id` bigint(20) NOT NULL auto_increment ," & _
                    "`reportid` bigint(20) default NULL ," & _
                    "`sectionname` varchar(255) default NULL ," & _
                    "`sectionheading` varchar(255) default NULL ," & _
                    "`inctotal` bigint(20) default NULL ," & _
                    "`incchart` bigint(20) default NULL ," & _
                    "`chartplace` bigint(20) default NULL," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: contacts is altered only if the customers ALTER succeeds.
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`assignedto` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `contacts` ADD (`assignedto` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                ' Shared Try across the three folder tables.
                Call ServerCN.Execute("ALTER TABLE `leads_folders` ADD (`usecustomquery` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities_folders` ADD (`usecustomquery` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `supportcase_folders` ADD (`usecustomquery` bigint(20) default NULL)")
            Catch ex As Exception
            End Try

            Try
                ' datecreated on products is varchar(50), matching the datecreated columns of the
                ' MySQL tables created in this branch, so these dates are text here too.
                Call ServerCN.Execute("ALTER TABLE `products` ADD (`datecreated` varchar(50) default NULL)")
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: state is added to users only if zipcode was.
                Call ServerCN.Execute("ALTER TABLE `users` ADD (`zipcode` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users` ADD (`state` varchar(255) default NULL)")
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: the first table that already has state stops the rest.
                Call ServerCN.Execute("ALTER TABLE `contacts` ADD (`state` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`state` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`shipment_state` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`state` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`state` varchar(255) default NULL)")
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE `leads_linked` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`leadid` bigint(20) default NULL," & _
                    "`customerid` bigint(20) default NULL," & _
                    "`contactid` bigint(20) default NULL," & _
                    "`datecreated` varchar(50) default NULL," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"

                Call ServerCN.Execute(strSQLCommand)

            Catch ex As Exception
            End Try

            Try
                ' Fifteen contact-id columns in one Try; the first existing one stops the rest.
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`pricontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`ecocontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`techcontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`usercontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `leads` ADD (`coacontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`pricontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`ecocontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`techcontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`usercontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `oppertunities` ADD (`coacontactid` bigint(20) default NULL)")

                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`pricontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`ecocontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`techcontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`usercontactid` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `customers` ADD (`coacontactid` bigint(20) default NULL)")
            Catch ex As Exception

            End Try

            ' Item 89 is seeded behind an existence check, independent of whether dupfields_check
            ' is created.
            Try
                Dim rs As New ADODB.Recordset
                rs = New ADODB.Recordset
                strSQLCommand = "Select * From securityitems Where id=89"
                rs = ServerCN.Execute(strSQLCommand)
                ' With the SQL Server flag also set, that branch has normally inserted item 89
                ' already, so this check finds it and adds neither the item nor a permission row.
                If rs.BOF = True Or rs.EOF = True Then
                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (89,10,'Setup Duplicate Field Check')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,89,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    rs = Nothing
                    ' The label follows this Try directly, so this only skips the rs = Nothing
                    ' below.
                    GoTo MYSQLDBContinue89
                End If

                rs = Nothing

            Catch ex As Exception
            End Try
MYSQLDBContinue89:

            Try
                strSQLCommand = "CREATE TABLE `dupfields_check` (`id` bigint(20) NOT NULL auto_increment," & _
                    "`tablename` varchar(255) default NULL," & _
                    "`fieldname` varchar(255) default NULL," & _
                    "`fieldheading` varchar(255) default NULL," & _
                    "`ischeck` bigint(20) default NULL," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' Example: a users_options that already has send_mail and customer_active but none
                ' of the rest throws on this first ALTER. customer_partner through reports_public
                ' are then never added by this block, on this run or later ones, since each run
                ' stops at the same first statement.
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`send_mail` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`customer_active` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`customer_partner` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`customer_country` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`customer_cat` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`contacts_active` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`calendar_view` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`activities_private` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`activities_type` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`todo_public` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`todo_completed` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`leads_active` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`leads_country` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`opps_active` bigint(20) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`opps_country` varchar(255) default NULL)")
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`reports_public` bigint(20) default NULL)")

            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE `users_options` ADD (`skin_type` varchar(255) default NULL)")
            Catch ex As Exception
            End Try

            Try

                ' If the SQL Server branch also ran, strCurrentVersion here is the value this
                ' branch just read, normally the running build after that branch's rewrite. This
                ' loop then runs only when the build itself is 2.1.0.0.
                If strCurrentVersion = "2.1.0.0" Then
                    Dim rsmerge As New ADODB.Recordset

                    ' The dynamic cursor and optimistic lock give an updatable recordset.
                    rsmerge.Open("select * from users_options", ServerCN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    ' Rows come back in whatever order an unordered SELECT returns. Every row gets
                    ' the same four values, so the order only matters for which rows are left
                    ' unchanged if an Update throws partway.
                    While rsmerge.EOF = False
                        rsmerge.Fields("customer_active").Value = 1
                        rsmerge.Fields("contacts_active").Value = 1
                        rsmerge.Fields("leads_active").Value = 1
                        rsmerge.Fields("opps_active").Value = 1

                        ' A failure on any row leaves the loop through the Catch, and later rows
                        ' keep their old values.
                        rsmerge.Update()

                        rsmerge.MoveNext()
                    End While

                    rsmerge.Close()
                    rsmerge = Nothing
                End If
            Catch ex As Exception
            End Try

            Try
                ' action_plan_items is created only if action_plan was created in this run, since
                ' both share one Try.
                strSQLCommand = "CREATE TABLE `action_plan` (`id` bigint(20) NOT NULL auto_increment ," & _
                    "`name` varchar(255) default NULL ," & _
                    "`description` varchar(255) default NULL ," & _
                    "`isactive` bigint(20) default NULL ," & _
                    "`userid` bigint(20) default NULL ," & _
                    "`skipweekends` bigint(20) default NULL ," & _
                    "`startdate` varchar(255) default NULL ," & _
                    "`deleted` bigint(20) default NULL ," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                Call ServerCN.Execute(strSQLCommand)

                ' timedue is bigint(20) here, while SQL Server and Access create TimeDue as a text
                ' column.
                strSQLCommand = "CREATE TABLE `action_plan_items` (`id` bigint(20) NOT NULL auto_increment ," & _
                    "`planid` bigint(20) default NULL ," & _
                    "`typeid` bigint(20) default NULL ," & _
                    "`reference` varchar(255) default NULL ," & _
                    "`description` varchar(255) default NULL ," & _
                    "`assignedto` bigint(20) default NULL ," & _
                    "`timedue` varchar(255) default NULL ," & _
                    "`datedue` varchar(255) default NULL ," & _
                    "PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                ' As in the SQL Server and Access tables, timedue and datedue are varchar(255)
                ' here, so due times and dates are stored as text in all three engines.
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                'action plan security
                If strCurrentVersion = "2.1.0.0" Or strCurrentVersion = "2.2.0.0" Then
                    strSQLCommand = "DELETE from securitycat where id=19"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=90"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=91"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=92"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=93"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=94"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=95"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=90"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=91"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=92"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=93"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=94"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=95"
                    Call ServerCN.Execute(strSQLCommand)

                    ' Category 19 is inserted before the items that carry catid 19.
                    strSQLCommand = "INSERT INTO securitycat (id,categoryname) VALUES (19,'Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (90,19,'View Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (91,19,'Add Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (92,19,'Edit Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (93,19,'Delete Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (94,19,'Allow Private Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (95,19,'Execute Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    ' Group 1 gets itempermission 1 on each new item, as with items 88 and 89.
                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,90,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,91,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,92,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,93,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,94,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,95,1)"
                    Call ServerCN.Execute(strSQLCommand)

                End If
                'action plan security - end
            Catch ex As Exception

            End Try


        End If

        ' The same steps in the Access dialect: number, text(n) and memo columns, AutoIncrement
        ' primary key ids, and no collation clauses.
        If intMSAccess = 1 Then

            ' With Access as the only flag set, this is the only read of DBVersion, so the gates
            ' below see exactly the value the previous upgrade stored.
            Try
                Dim rs As New ADODB.Recordset
                rs = New ADODB.Recordset
                strSQLCommand = "Select * From dboptions Where optiondescription='" & "DBVersion" & "'"
                rs = ServerCN.Execute(strSQLCommand)
                ' As in the other branches, a missing row inserts the current version and leaves
                ' strCurrentVersion empty, so both version gates are skipped.
                If rs.BOF = True Or rs.EOF = True Then
                    strSQLCommand = "Insert into dboptions (optiondescription, optionvalue) VALUES ('DBVersion', '" & _
My.Application.Info.Version.ToString & "')"
                    Call ServerCN.Execute(strSQLCommand)
                    rs = Nothing
                    GoTo AccessDBContinue
                End If

                ' The old value is captured before the update below replaces it.
                strCurrentVersion = rs.Fields("optionvalue").Value.ToString
                strSQLCommand = "Update dboptions set optionvalue='" & My.Application.Info.Version.ToString & "' where optiondescription='DBVersion'"
                Call ServerCN.Execute(strSQLCommand)
                rs = Nothing
            Catch ex As Exception

            End Try

' The Access schema steps start here on every path out of the version block.
AccessDBContinue:

            Try
                ' On a rerun catid already exists, so this throws and the step is skipped.
                Call ServerCN.Execute("ALTER TABLE customers ADD catid number")
            Catch ex As Exception
            End Try

            Try
                ' text(255) is the longest Access text column, so every longer value in this
                ' branch, such as LicenseKey, the folder restriction values and Report_Query, goes
                ' into a memo column instead. The ID column is declared AutoIncrement primary key,
                ' giving each table a generated key as IDENTITY and auto_increment do in the other
                ' branches.
                strSQLCommand = "CREATE TABLE customers_cat (ID AutoIncrement primary key,CatName text(255),OrderValue number)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' activities_linked gets customerid and contactid in separate Try blocks here as
                ' well, so an existing column is skipped without stopping the other.
                Call ServerCN.Execute("ALTER TABLE activities_linked ADD customerid number")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE activities_linked ADD contactid number")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE users_options ADD listviewmdi number")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE users_options ADD listviewmax number")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE users_options ADD editviewmax number")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE users_options ADD editviewmdi number")
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE dblic (ID AutoIncrement primary key,LicenseKey memo)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try


            Try
                ' Each folder restriction table is a single-line CREATE, and FolderID is a plain
                ' number with no relationship declared to any folder table.
                strSQLCommand = "CREATE TABLE supportcase_folders_rest (ID AutoIncrement primary key,FolderID number,FieldName text(255),OperatorType memo,RestValue memo,AndOrValue memo)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE leads_folders_rest (ID AutoIncrement primary key,FolderID number,FieldName text(255),OperatorType memo,RestValue memo,AndOrValue memo)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE oppertunities_folders_rest (ID AutoIncrement primary key,FolderID number,FieldName text(255),OperatorType memo,RestValue memo,AndOrValue memo)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: the first table that already has zipcode stops the ALTERs after it.
                Call ServerCN.Execute("ALTER TABLE contacts ADD zipcode text(255)")
                Call ServerCN.Execute("ALTER TABLE customers ADD zipcode text(255)")
                Call ServerCN.Execute("ALTER TABLE customers ADD shipment_zipcode text(255)")
                Call ServerCN.Execute("ALTER TABLE leads ADD zipcode text(255)")
                Call ServerCN.Execute("ALTER TABLE oppertunities ADD zipcode text(255)")
            Catch ex As Exception
            End Try

            Try
                ' userid is set to 0 only when the column is first added, because the update is
                ' skipped once the ALTER throws.
                Call ServerCN.Execute("ALTER TABLE mailtemplate ADD userid number")
                Call ServerCN.Execute("update mailtemplate set userid=0")
            Catch ex As Exception
            End Try

            Try
                ' Item 88 is seeded only when supportcases_linked was created in this run.
                strSQLCommand = "CREATE TABLE supportcases_linked (ID AutoIncrement primary key,CaseID number,KBID number,CustomerID number,ContactID number,DateCreated text(50))"
                Call ServerCN.Execute(strSQLCommand)

                ' Inserting item 88 here depends on the CREATE above succeeding. On a database
                ' that has supportcases_linked but not item 88, this branch never adds the item,
                ' because every run throws at the CREATE first.
                strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (88,16,'Link Knowledgebase')"
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,88,1)"
                Call ServerCN.Execute(strSQLCommand)

            Catch ex As Exception
            End Try

            Try
                ' The reports tables share one Try, so reports_fields and reports_sections depend
                ' on reports being created here.
                strSQLCommand = "CREATE TABLE reports (ID AutoIncrement primary key ," & _
                    "AssignedTo number ," & _
                    "Report_Title text(255) ," & _
                    "Report_Query memo ," & _
                    "Report_Type text(255) ," & _
                    "Report_Module text(255) ," & _
                    "Report_Option text(255) ," & _
                    "FilterDate number," & _
                    "FilterFromMonth text(50) ," & _
                    "FilterFromYear text(50) ," & _
                    "FilterToMonth text(50) ," & _
                    "FilterToYear text(50) ," & _
                    "FilterActive number ," & _
                    "FontType text(50) ," & _
                    "FontSize text(50) ," & _
                    "TotalRow number ," & _
                    "Deleted number ," & _
                    "DateCreated text(50) ," & _
                    "CreatedBy number)"
                ' Report_Query is memo, so Access keeps the query as long text rather than in a
                ' length-capped column like the MySQL varchar(1000).
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "CREATE TABLE reports_fields (ID AutoIncrement primary key ," & _
                    "ReportID number ," & _
                    "FieldName text(255) ," & _
                    "FieldHeading text(255) ," & _
                    "FieldWidth text(255) ," & _
                    "FieldAlign text(255) ," & _
                    "IsTotalField number)"
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "CREATE TABLE reports_sections (ID AutoIncrement primary key ," & _
                    "ReportID number ," & _
                    "SectionName text(255) ," & _
                    "SectionHeading text(255) ," & _
                    "IncTotal number ," & _
                    "IncChart number ," & _
                    "ChartPlace number)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: contacts is altered only if customers was.
                Call ServerCN.Execute("ALTER TABLE customers ADD assignedto number")
                Call ServerCN.Execute("ALTER TABLE contacts ADD assignedto number")
            Catch ex As Exception
            End Try

            Try
                ' Shared Try across the three folder tables.
                Call ServerCN.Execute("ALTER TABLE leads_folders ADD usecustomquery number")
                Call ServerCN.Execute("ALTER TABLE oppertunities_folders ADD usecustomquery number")
                Call ServerCN.Execute("ALTER TABLE supportcase_folders ADD usecustomquery number")
            Catch ex As Exception
            End Try

            Try
                ' Added in its own Try, so products gets datecreated even if the shared folder
                ' block above stopped early.
                Call ServerCN.Execute("ALTER TABLE products ADD datecreated text(50)")
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: state is added to users only if zipcode was.
                Call ServerCN.Execute("ALTER TABLE users ADD zipcode text(255)")
                Call ServerCN.Execute("ALTER TABLE users ADD state text(255)")
            Catch ex As Exception
            End Try

            Try
                ' Shared Try: the first table that already has state skips the rest.
                Call ServerCN.Execute("ALTER TABLE contacts ADD state text(255)")
                Call ServerCN.Execute("ALTER TABLE customers ADD state text(255)")
                Call ServerCN.Execute("ALTER TABLE customers ADD shipment_state text(255)")
                Call ServerCN.Execute("ALTER TABLE leads ADD state text(255)")
                Call ServerCN.Execute("ALTER TABLE oppertunities ADD state text(255)")
            Catch ex As Exception
            End Try

            Try
                strSQLCommand = "CREATE TABLE leads_linked (ID AutoIncrement primary key,LeadID number,CustomerID number,ContactID number,DateCreated text(50))"

                Call ServerCN.Execute(strSQLCommand)

            Catch ex As Exception
            End Try

            Try
                ' Fifteen contact-id columns in one Try; the first existing column stops the rest.
                Call ServerCN.Execute("ALTER TABLE leads ADD pricontactid number")
                Call ServerCN.Execute("ALTER TABLE leads ADD ecocontactid number")
                Call ServerCN.Execute("ALTER TABLE leads ADD techcontactid number")
                Call ServerCN.Execute("ALTER TABLE leads ADD usercontactid number")
                Call ServerCN.Execute("ALTER TABLE leads ADD coacontactid number")

                Call ServerCN.Execute("ALTER TABLE oppertunities ADD pricontactid number")
                Call ServerCN.Execute("ALTER TABLE oppertunities ADD ecocontactid number")
                Call ServerCN.Execute("ALTER TABLE oppertunities ADD techcontactid number")
                Call ServerCN.Execute("ALTER TABLE oppertunities ADD usercontactid number")
                Call ServerCN.Execute("ALTER TABLE oppertunities ADD coacontactid number")

                Call ServerCN.Execute("ALTER TABLE customers ADD pricontactid number")
                Call ServerCN.Execute("ALTER TABLE customers ADD ecocontactid number")
                Call ServerCN.Execute("ALTER TABLE customers ADD techcontactid number")
                Call ServerCN.Execute("ALTER TABLE customers ADD usercontactid number")
                Call ServerCN.Execute("ALTER TABLE customers ADD coacontactid number")
            Catch ex As Exception
            End Try

            ' Item 89 is seeded behind an existence check, independent of whether dupfields_check
            ' is created.
            Try
                Dim rs As New ADODB.Recordset
                rs = New ADODB.Recordset
                strSQLCommand = "Select * From securityitems Where id=89"
                rs = ServerCN.Execute(strSQLCommand)
                If rs.BOF = True Or rs.EOF = True Then
                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (89,10,'Setup Duplicate Field Check')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,89,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    rs = Nothing
                    ' The label follows this Try directly, so this only skips the rs = Nothing
                    ' below.
                    GoTo AccessDBContinue89
                End If

                rs = Nothing

            Catch ex As Exception
            End Try
AccessDBContinue89:

            Try
                strSQLCommand = "CREATE TABLE dupfields_check (ID AutoIncrement primary key,TableName text(255) ,FieldName text(255) ,FieldHeading text(255) ,IsCheck number)"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE users_options ADD send_mail number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD customer_active number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD customer_partner number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD customer_country text(255)")
                Call ServerCN.Execute("ALTER TABLE users_options ADD customer_cat number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD contacts_active number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD calendar_view text(255)")
                Call ServerCN.Execute("ALTER TABLE users_options ADD activities_private number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD activities_type number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD todo_public number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD todo_completed number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD leads_active number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD leads_country text(255)")
                Call ServerCN.Execute("ALTER TABLE users_options ADD opps_active number")
                Call ServerCN.Execute("ALTER TABLE users_options ADD opps_country text(255)")
                Call ServerCN.Execute("ALTER TABLE users_options ADD reports_public number")
            Catch ex As Exception
            End Try

            Try
                Call ServerCN.Execute("ALTER TABLE users_options ADD skin_type text(255)")
            Catch ex As Exception
            End Try

            Try

                If strCurrentVersion = "2.1.0.0" Then
                    Dim rsmerge As New ADODB.Recordset

                    ' The dynamic cursor and optimistic lock give an updatable recordset.
                    rsmerge.Open("select * from users_options", ServerCN, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                    ' The loop ends when MoveNext passes the last row. On an empty users_options
                    ' table EOF is already true after Open, so the body never runs and the
                    ' recordset is closed straight away.
                    While rsmerge.EOF = False
                        rsmerge.Fields("customer_active").Value = 1
                        rsmerge.Fields("contacts_active").Value = 1
                        rsmerge.Fields("leads_active").Value = 1
                        rsmerge.Fields("opps_active").Value = 1

                        ' A failure on any row ends the loop through the Catch, and later rows are
                        ' left unchanged.
                        rsmerge.Update()

                        rsmerge.MoveNext()
                    End While

                    rsmerge.Close()
                    rsmerge = Nothing
                End If
            Catch ex As Exception
            End Try

            Try
                ' action_plan_items is created only if action_plan was created in this run.
                strSQLCommand = "CREATE TABLE action_plan (ID AutoIncrement primary key ," & _
                    "Name text(255) ," & _
                    "Description text(255) ," & _
                    "IsActive number ," & _
                    "UserID number ," & _
                    "SkipWeekends number ," & _
                    "StartDate text(255) ," & _
                    "Deleted number)"
                Call ServerCN.Execute(strSQLCommand)

                strSQLCommand = "CREATE TABLE action_plan_items (ID AutoIncrement primary key ," & _
                    "PlanID number ," & _
                    "TypeID number ," & _
                    "Reference text(255) ," & _
                    "Description text(255) ," & _
                    "AssignedTo number ," & _
                    "TimeDue text(255) ," & _
                    "DateDue text(255))"
                Call ServerCN.Execute(strSQLCommand)
            Catch ex As Exception
            End Try

            Try
                'action plan security
                If strCurrentVersion = "2.1.0.0" Or strCurrentVersion = "2.2.0.0" Then
                    ' All thirteen deletes run before any insert. A half-finished earlier rebuild,
                    ' for example one that inserted category 19 and items 90 and 91 and then
                    ' threw, is cleared completely and rebuilt from the start.
                    strSQLCommand = "DELETE from securitycat where id=19"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=90"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=91"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=92"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=93"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=94"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityitems where id=95"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=90"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=91"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=92"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=93"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=94"
                    Call ServerCN.Execute(strSQLCommand)
                    strSQLCommand = "DELETE from securityper where groupid=1 and itemid=95"
                    Call ServerCN.Execute(strSQLCommand)

                    ' Category 19 is inserted before the items that carry catid 19.
                    strSQLCommand = "INSERT INTO securitycat (id,categoryname) VALUES (19,'Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (90,19,'View Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (91,19,'Add Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (92,19,'Edit Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (93,19,'Delete Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (94,19,'Allow Private Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityitems (id,catid,itemname) VALUES (95,19,'Execute Action Plan')"
                    Call ServerCN.Execute(strSQLCommand)

                    ' Group 1 gets itempermission 1 on each new item, as with items 88 and 89.
                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,90,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,91,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,92,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,93,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,94,1)"
                    Call ServerCN.Execute(strSQLCommand)

                    strSQLCommand = "INSERT INTO securityper (groupid,itemid,itempermission) VALUES (1,95,1)"
                    Call ServerCN.Execute(strSQLCommand)

                End If
                'action plan security - end
            Catch ex As Exception

            End Try


        End If

        ' Reached whatever the flags hold, so the bar ends at 100 even when no branch ran or every
        ' step was skipped.
        frmDatabaseProgress.UpdateProgress(100, "Database Tables Upgraded")
    End Function

End Module
