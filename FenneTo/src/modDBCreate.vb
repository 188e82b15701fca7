''' <summary>
''' Creates the application's database tables on the connection held in serverCN by sending one
''' CREATE TABLE statement after another, in the SQL dialect the caller selects. CreateDorvoTorDB
''' first calls CheckConnection and sets frmDatabaseProgress to 10. It then runs up to three
''' independent blocks in a fixed order: SQL Server, then MySQL, then Access. Each block is entered
''' only when its flag equals 1, and it builds each statement in strTemp and passes it to
''' serverCN.Execute one at a time. The first exception in any block ends the whole function with an
''' "Error: " string. Only a run with no exception reaches the 40 percent update, and that run
''' returns Nothing because the result is never assigned.
''' </summary>
Module modDBCreate
    ''' <summary>
    ''' Each flag is compared only with 1. CreateDorvoTorDB(0, 1, 0) runs just the MySQL block, and
    ''' (1, 1, 0) runs the SQL Server block and then the MySQL block against the same serverCN.
    ''' Calls such as (0, 0, 0) or (2, 0, 0) create nothing, yet still move the progress from 10 to
    ''' 40. The result is assigned only in the three Catch blocks, so callers tell the outcomes
    ''' apart by Nothing (success or nothing run) versus a string that starts with "Error: ".
    ''' </summary>
    Public Function CreateDorvoTorDB(ByVal intMSAccess As Integer, ByVal intmySQL As Integer, ByVal intMSSQL As Integer) As String
        ' Holds only the statement currently being sent. Each assignment replaces the previous
        ' text and nothing reads it after Execute, so it carries no state from one table to the
        ' next.
        Dim strTemp As String
        ' Called before any progress is shown or any statement is sent, and outside every Try. An
        ' exception raised here therefore reaches the caller directly instead of being turned into
        ' an "Error: " string.
        CheckConnection()
        ' The 10 percent mark is set once, before any block runs. No update happens between
        ' tables, so the bar stays at 10 for the whole creation and moves to 40 only at the end of
        ' a run with no exception.
        frmDatabaseProgress.UpdateProgress(10, "Create Database Tables")
        ' SQL Server branch. Brackets quote identifiers, [dbo] places the tables in the dbo
        ' schema, and IDENTITY (1, 1) numbers ID from 1 in steps of 1, so the first three rows
        ' inserted into a table get IDs 1, 2 and 3. No PRIMARY KEY or FOREIGN KEY constraint is
        ' declared anywhere in this block, so the order of the CREATE statements is not bound by
        ' references between tables.
        If intMSSQL = 1 Then
            'sql server
            Try
                ' COLLATE SQL_Latin1_General_CP1_CI_AS makes comparisons case-insensitive and
                ' accent-sensitive, so Currency_Name = 'euro' matches 'EURO' but not an accented
                ' spelling. Currency_Name allows 100 characters here, against 255 in the MySQL and
                ' Access blocks. A name that fits there is refused here under SQL Server's default
                ' ANSI_WARNINGS. This statement and the next have no ON clause, so placement falls
                ' to the database's default filegroup.
                strTemp = "CREATE TABLE [dbo].[currency_types] ( [ID] [int] IDENTITY (1, 1) NOT NULL , [Currency_Name] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , [IsActive] [int] NULL ) "
                ' Execute runs each statement on its own, with no transaction around the block. If
                ' a later statement throws, tables already created, such as this one, stay in the
                ' database. Running the function again then fails at the first CREATE TABLE whose
                ' table already exists.
                serverCN.Execute(strTemp)

                ' Same shape as currency_types: an identity ID, a 100-character name and an
                ' IsActive int. The schema does not limit IsActive to 0 or 1, so any integer the
                ' inserting code stores is accepted.
                strTemp = "CREATE TABLE [dbo].[countries] ( [ID] [int] IDENTITY (1, 1) NOT NULL , [Country_Name] [varchar] (100) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , [IsActive] [int] NULL ) "
                serverCN.Execute(strTemp)

                ' URL takes up to 1000 characters and Title 255. DateCreated is varchar(50) text,
                ' so ordering by it compares strings character by character: a value beginning
                ' '10' sorts before one beginning '9', whatever format the inserting code writes.
                strTemp = "CREATE TABLE [dbo].[rssfeed] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[Title] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[URL] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ProductID and CreatedBy are plain nullable ints with no reference constraint, so
                ' a kb row can hold a product or user ID that no other row has. Article is capped
                ' at 1000 characters here and in MySQL, but is memo in the Access block.
                strTemp = "CREATE TABLE [dbo].[kb] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ProductID] [int] NULL ,[KB_Num] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Title] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Article] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[URL] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CreatedBy] [int] NULL ,[Deleted] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Description uses the text type, which is what makes TEXTIMAGE_ON [PRIMARY]
                ' valid. SQL Server rejects TEXTIMAGE_ON on a table with no text, ntext or image
                ' column, so the clause must go if such columns are removed. DateDue and TimeDue
                ' are two separate strings rather than one datetime, so combining them is left to
                ' the reading code.
                strTemp = "CREATE TABLE [dbo].[activities] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[TypeID] [int] NULL ,[UserID] [int] NULL ,[CustomerID] [int] NULL ,[ContactID] [int] NULL ,[Reference] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateDue] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[TimeDue] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Duration] [int] NULL ,[IsPrivate] [int] NULL ,[Completed] [int] NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' FileBlob is an image column, which also justifies TEXTIMAGE_ON here. FileSize is
                ' varchar(50) text, so any size arithmetic needs a conversion first, for example
                ' turning the stored '2048' into the number 2048.
                strTemp = "CREATE TABLE [dbo].[activities_attach] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ActivityID] [int] NULL ,[FileName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileBlob] [image] NULL ,[Category] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ActivityID sits beside LeadID, OppertunityID, CustomerID and ContactID, all
                ' nullable ints, so a row may fill only some of them. No unique constraint exists,
                ' so inserting the same combination twice yields two rows.
                strTemp = "CREATE TABLE [dbo].[activities_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ActivityID] [int] NULL ,[LeadID] [int] NULL ,[OppertunityID] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, [CustomerID] [int] NULL ,[ContactID] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' NotifyEMail is limited to 255 characters here but is text in MySQL and memo in
                ' Access. A longer value that saves on those dialects fails on this one.
                strTemp = "CREATE TABLE [dbo].[activities_notify] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ActivityID] [int] NULL ,[NotifyEMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' OrderValue is a plain int with no uniqueness, so two types may share a value.
                ' Their relative order is then decided by whatever else the query sorts on.
                strTemp = "CREATE TABLE [dbo].[activities_types] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[TypeName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' EMail, Address and Notes are text, while Phone, Mobile and Fax stop at 50
                ' characters. The five columns pricontactid through coacontactid also appear on
                ' customers, leads and oppertunities in every dialect, so a change to that group
                ' has to be repeated in each of those tables.
                strTemp = "CREATE TABLE [dbo].[contacts] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[UserID] [int] NULL ,[CustomerID] [int] NULL ,[AssignedTo] [int] NULL ,[ContactTitle] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FirstName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[LastName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Phone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Mobile] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Fax] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[EMail] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Company] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Address] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Notes] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL ,[IsOutlookImport] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[pricontactid] [int] NULL ,[ecocontactid] [int] NULL ,[techcontactid] [int] NULL ,[usercontactid] [int] NULL ,[coacontactid] [int] NULL ,[Deleted] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' CustomerID and ContactID pairs are stored beside the CustomerID column that
                ' contacts already has. With no unique constraint, linking the same pair twice
                ' produces two rows.
                strTemp = "CREATE TABLE [dbo].[contacts_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CustomerID] [int] NULL ,[ContactID] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Has the same columns as the other *_attach tables, with ContactID as the owning
                ' key. An image FileBlob makes TEXTIMAGE_ON valid here.
                strTemp = "CREATE TABLE [dbo].[contacts_attach] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ContactID] [int] NULL ,[FileName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileBlob] [image] NULL ,[Category] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' FieldID holds an int with no enforced link to contacts_cusfields. ListValue and
                ' OrderValue are free text and a free int, so duplicate list entries and shared
                ' order values are accepted.
                strTemp = "CREATE TABLE [dbo].[contacts_cusfieldlist] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ListValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' FieldType, FieldFormat and FieldSize are all strings, so a size of 50 is stored
                ' as the text '50' and must be converted before numeric use. FieldCode allows 255
                ' characters here but 50 in the MySQL block.
                strTemp = "CREATE TABLE [dbo].[contacts_cusfields] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldFormat] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ItemValue keeps every custom value as a string of up to 255 characters, whatever
                ' the field's FieldType says. MySQL and Access use text and memo for this column,
                ' so long values fit only there.
                strTemp = "CREATE TABLE [dbo].[contacts_cusfieldval] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ItemValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ContactID] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Address, ZIPCode and State are mirrored by Shipment_ columns, and Business_Size
                ' is an int while Business_Area is text. IsPartner, IsOutlookImport and the
                ' contact-id ints are nullable. A row inserted without them holds NULL, which a
                ' filter such as IsPartner = 0 does not match.
                strTemp = "CREATE TABLE [dbo].[customers] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CatID] [int] NULL ,[AssignedTo] [int] NULL ,[CustomerNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CustomerName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Address] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Shipment_Address] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Shipment_ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL  ,[Shipment_State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL  ,[Town] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Phone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Mobile] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Fax] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[EMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Business_Area] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Business_Size] [int] NULL ,[IsActive] [int] NULL ,[IsPartner] [int] NULL ,[IsOutlookImport] [int] NULL ,[pricontactid] [int] NULL ,[ecocontactid] [int] NULL ,[techcontactid] [int] NULL ,[usercontactid] [int] NULL ,[coacontactid] [int] NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The owning key is CustomerID. Otherwise the columns match the other attachment
                ' tables, including the varchar(50) FileSize.
                strTemp = "CREATE TABLE [dbo].[customers_attach] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CustomerID] [int] NULL ,[FileName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileBlob] [image] NULL ,[Category] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The customers counterpart of contacts_cusfieldlist, with the same columns and
                ' the same lack of constraints on FieldID.
                strTemp = "CREATE TABLE [dbo].[customers_cusfieldlist] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ListValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The column sizes match contacts_cusfields on SQL Server: FieldCode 255 and the
                ' type, format and size strings 50 each.
                strTemp = "CREATE TABLE [dbo].[customers_cusfields] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldFormat] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Values are tied to a customer only through the unenforced CustomerID int. A
                ' deleted customer leaves its value rows in place unless the deleting code removes
                ' them.
                strTemp = "CREATE TABLE [dbo].[customers_cusfieldval] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ItemValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CustomerID] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Repeats a subset of the customers columns plus CustomerID. It omits CatID,
                ' AssignedTo, ZIPCode, State, Shipment_ZIPCode, Shipment_State, IsPartner,
                ' IsOutlookImport and the contact ids, so a copy made from a customers row cannot
                ' keep those values.
                strTemp = "CREATE TABLE [dbo].[customers_history] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CustomerID] [int] NULL ,[CustomerNumber] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CustomerName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Address] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Shipment_Address] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Town] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Phone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Mobile] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Fax] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[EMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Business_Area] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Business_Size] [int] NULL ,[IsActive] [int] NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' SalesPrice and SalesCurrency are varchar(255), so a price is stored as text and
                ' totals need a conversion. DatePurchased and DateExpired are strings, so
                ' comparing expiry dates in SQL compares text rather than dates. SerialNum takes
                ' up to 1000 characters.
                strTemp = "CREATE TABLE [dbo].[customers_products] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CustomerID] [int] NULL ,[ProductID] [int] NULL ,[PriceID] [int] NULL ,[DatePurchased] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateExpired] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SerialNum] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[QuoteNum] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SalesPrice] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SalesCurrency] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Notes] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ParentID and ChildID are two nullable ints per row. Nothing stops a row whose
                ' ParentID equals its ChildID, or a chain of rows that loops back on itself, so
                ' code walking this structure has to guard against cycles.
                strTemp = "CREATE TABLE [dbo].[customers_structure] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ParentID] [int] NULL ,[ChildID] [int] NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The CatID int on customers refers here only by value. Removing a category row
                ' leaves customers holding an ID that no longer exists.
                strTemp = "CREATE TABLE [dbo].[customers_cat] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CatName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Settings are stored as pairs of strings, each capped at 255 characters here but
                ' text in MySQL and memo in Access. OptionDescription is not unique, so the same
                ' option can be stored twice.
                strTemp = "CREATE TABLE [dbo].[dboptions] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[OptionDescription] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OptionValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' stWon, stLost and stSusp are three separate ints rather than one status column,
                ' so the schema allows all three to be set together. stDate is varchar(50) here,
                ' unlike the datetime stDate on oppertunities in this same block.
                strTemp = "CREATE TABLE [dbo].[leads] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[AssignedTo] [int] NULL ,[Name] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Address] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Phone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Fax] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Mobile] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Contact_Name] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[EMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Requirments] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Notes] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[stWon] [int] NULL ,[stLost] [int] NULL ,[stSusp] [int] NULL ,[stDate] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[stReason] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[pricontactid] [int] NULL ,[ecocontactid] [int] NULL ,[techcontactid] [int] NULL ,[usercontactid] [int] NULL ,[coacontactid] [int] NULL ,[CreatedBy] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Sent is an int and DateSent a string. ErrorDesc stops at 255 characters, while
                ' Subject is varchar(255) here but text in MySQL and memo in Access. BodyText and
                ' BodyHTML are text, which justifies TEXTIMAGE_ON.
                strTemp = "CREATE TABLE [dbo].[mailmsg] ([ID] [int] IDENTITY (1, 1) NOT NULL,[Sent] [int] NULL ,[DateSent] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SenderAddress] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SenderName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Subject] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[BodyText] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[BodyHTML] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ErrorDesc] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Has the same TemplateName and Subject limits of 255 characters in all three
                ' dialects. TXTBody and HTMLBody are the unbounded-style columns: text here and in
                ' MySQL, memo in Access.
                strTemp = "CREATE TABLE [dbo].[mailtmp] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[TemplateName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Subject] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[TXTBody] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[HTMLBody] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Message allows 1000 characters here but is text in MySQL and memo in Access.
                ' ErrorNumber is a string of up to 255 characters here and 50 in the other two, so
                ' a numeric error code is kept as text.
                strTemp = "CREATE TABLE [dbo].[mslog] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[LogDate] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ErrorLevel] [int] NULL ,[Message] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ErrorNumber] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Username] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The statement is built from two source lines joined with &. The first piece ends
                ' with a comma after DealCurrency so the column list continues in the second, and
                ' dropping that comma would run two column definitions together. stDate is
                ' datetime here while CloseDate is varchar(50). MySQL makes both datetime, and
                ' Access uses text(50) for CloseDate and date for stDate.
                strTemp = "CREATE TABLE [dbo].[oppertunities] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[AssignedTo] [int] NULL ,[QualifiedBy] [int] NULL ,[Qualified] [int] NULL ,[StatusID] [int] NULL ,[PercentageOfClose] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CloseDate] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DealRanking] [int] NULL ,[DealValue] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DealCurrency] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," _
                 & "[Name] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Address] [varchar] (1000) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Phone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Fax] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Mobile] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ContactName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[EMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Requirments] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Notes] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[stWon] [int] NULL ,[stLost] [int] NULL ,[stSusp] [int] NULL ,[stDate] [datetime] NULL , [stReason] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[pricontactid] [int] NULL ,[ecocontactid] [int] NULL ,[techcontactid] [int] NULL ,[usercontactid] [int] NULL ,[coacontactid] [int] NULL ,[CreatedBy] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' FileSize is varchar(255) here, unlike the varchar(50) used by the other
                ' attachment tables in this block and by this table in MySQL and Access.
                strTemp = "CREATE TABLE [dbo].[oppertunities_attach] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[OppertunityID] [int] NULL ,[FileName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileSize] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileBlob] [image] NULL ,[Category] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' LeadID, OppertunityID, CustomerID and ContactID are independent nullable ints,
                ' so one row can carry any mix of them. Duplicates are accepted.
                strTemp = "CREATE TABLE [dbo].[oppertunities_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[LeadID] [int] NULL ,[OppertunityID] [int] NULL ,[CustomerID] [int] NULL ,[ContactID] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' SalesPrice, OrgPrice and Discount are varchar(53) strings here. MySQL stores
                ' discount as bigint and Access as number, so a discount written as 12.5 keeps its
                ' fraction as text on SQL Server but loses it in MySQL's bigint.
                strTemp = "CREATE TABLE [dbo].[oppertunities_prices] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[OppertunityID] [int] NULL ,[ProductID] [int] NULL ,[PriceID] [int] NULL ,[Quantity] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SalesPrice] [varchar] (53) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SalesCurrency] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrgPrice] [varchar] (53) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Discount] [varchar] (53) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL ,[CreatedBy] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' StatusID on oppertunities and on supportcases is an int with no enforced link.
                ' This table and supportcase_status are separate lists, so the same number can
                ' mean different statuses in each.
                strTemp = "CREATE TABLE [dbo].[oppertunities_status] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[StatusName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The name is singular, product_attach, while the main table is products. Queries
                ' for product files must use this exact name.
                strTemp = "CREATE TABLE [dbo].[product_attach] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ProductID] [int] NULL ,[FileName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileSize] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileBlob] [image] NULL ,[Category] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Description and Notes are text, which allows TEXTIMAGE_ON. URL is varchar(255)
                ' here but text in MySQL and memo in Access, so a long URL that fits there is
                ' refused here.
                strTemp = "CREATE TABLE [dbo].[products] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[Name] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Notes] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[URL] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Company] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL , [DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ItemPrice and SalesPrice are varchar(50) strings, so arithmetic on them needs a
                ' conversion. DiscountAllowed and IsActive are unrestricted ints, and CreatedBy
                ' holds a user ID with no enforced link.
                strTemp = "CREATE TABLE [dbo].[products_price] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ProductID] [int] NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ItemPrice] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SalesPrice] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SalesCurrency] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DiscountAllowed] [int] NULL ,[IsActive] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CreatedBy] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Unlike most tables, ID has no IDENTITY, so every insert must supply it, and NOT
                ' NULL makes an insert without it fail. No key exists, so two categories can still
                ' share one ID.
                strTemp = "CREATE TABLE [dbo].[securitycat] ([ID] [int] NOT NULL ,[CategoryName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ID is neither IDENTITY nor NOT NULL here, so an insert may leave it NULL and
                ' duplicate IDs are accepted. CatID is a plain int with no link enforced to
                ' securitycat.
                strTemp = "CREATE TABLE [dbo].[securityitems] ([ID] [int] NULL ,[CatID] [int] NULL ,[ItemName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Each row carries a GroupID, an ItemID and an ItemPermission int. There is no
                ' unique constraint on GroupID with ItemID, so two rows can give one group
                ' different permissions on the same item, and the code reading them decides which
                ' one applies.
                strTemp = "CREATE TABLE [dbo].[securityper] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[GroupID] [int] NULL ,[ItemID] [int] NULL ,[ItemPermission] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Attachments are keyed by CaseID. FileSize is varchar(255) here, as on
                ' oppertunities_attach and product_attach.
                strTemp = "CREATE TABLE [dbo].[supportcase_attach] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CaseID] [int] NULL ,[FileName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileSize] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FileBlob] [image] NULL ,[Category] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Description is varchar(255) here but text in MySQL and memo in Access.
                ' DateChanged is a string and ChangedBy an int user ID.
                strTemp = "CREATE TABLE [dbo].[supportcase_changed] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CaseID] [int] NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateChanged] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ChangedBy] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Same layout as the contacts and customers list tables, keyed by FieldID with no
                ' enforced link.
                strTemp = "CREATE TABLE [dbo].[supportcase_cusfieldlist] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ListValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' FieldType and FieldFormat allow 255 characters here, against 50 in
                ' contacts_cusfields and customers_cusfields. Values that fit this table may not
                ' fit those, so code shared across the three must allow for the smaller size.
                strTemp = "CREATE TABLE [dbo].[supportcase_cusfields] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldType] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldFormat] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Values are tied to a case by the CaseID int, and ItemValue is limited to 255
                ' characters on this dialect only.
                strTemp = "CREATE TABLE [dbo].[supportcase_cusfieldval] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ItemValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CaseID] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ParentID lets a folder point at another folder row, so the folders form a tree,
                ' and nothing prevents a cycle. Query is text and UseCustomQuery an int the schema
                ' does not restrict. UserID is nullable.
                strTemp = "CREATE TABLE [dbo].[supportcase_folders] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ParentID] [int] NULL ,[FolderName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Query] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[UseCustomQuery] [int] NULL ,[UserID] [int] NULL ,[OrderValue] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' NotifyEMail is 255 characters here, and text and memo in the other dialects,
                ' matching the pattern of activities_notify.
                strTemp = "CREATE TABLE [dbo].[supportcase_notify] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CaseID] [int] NULL ,[NotifyEMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Description is varchar(255) here, text in MySQL and memo in Access. OrderValue
                ' is not unique.
                strTemp = "CREATE TABLE [dbo].[supportcase_status] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[StatusName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ParentID is a nullable int on the case itself, so a case can refer to another
                ' case. CaseNumber allows 255 characters here, 50 in MySQL and unsized text in
                ' Access. A case number longer than 50 characters therefore fits here but not in
                ' MySQL.
                strTemp = "CREATE TABLE [dbo].[supportcases] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ParentID] [int] NULL ,[CustomerID] [int] NULL ,[ContactID] [int] NULL ,[StatusID] [int] NULL ,[ProductID] [int] NULL ,[New] [int] NULL ,[CaseNumber] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Summary] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Workaround] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[StepToReproduce] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Resolution] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CreatedBy] [int] NULL ,[FoundBy] [int] NULL ,[AssignedTo] [int] NULL ,[Deleted] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' ItemType and ItemID together name the linked item, so what ItemID refers to
                ' depends on ItemType and no single reference constraint could apply. ItemType
                ' allows 255 characters here but only 25 in MySQL.
                strTemp = "CREATE TABLE [dbo].[todo_links] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ToDoID] [int] NULL ,[ItemType] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ItemDescription] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ItemID] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                strTemp = "CREATE TABLE [dbo].[todo_list] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[Summary] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsPublic] [int] NULL ,[AssignedTo] [int] NULL ,[importanceid] [int] NULL ,[CreatedBy] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateDue] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[TimeDue] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Completed] [int] NULL ,[DateCompleted] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CompletedBy] [int] NULL ,[Deleted] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' This statement has no [dbo]. prefix and no ON clause. SQL Server therefore
                ' creates the table in the default schema of the connecting login and on the
                ' default filegroup. The column names are also lower case, unlike the mixed case
                ' used by most tables here.
                strTemp = "CREATE TABLE todo_importance ( [id] [int] IDENTITY (1, 1) NOT NULL , [importancename] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL , [ordervalue] [int] NULL ) "
                serverCN.Execute(strTemp)

                ' GroupName and Description are both varchar(255), and IsActive is an unrestricted
                ' int. The usergroups ID is what users.UserGroupID and securityper.GroupID hold,
                ' though neither link is enforced.
                strTemp = "CREATE TABLE [dbo].[usergroups] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[GroupName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Passwords is varchar(255) here, text in MySQL and memo in Access. Deleted and
                ' DeletedBy are separate ints, so setting one does not change the other. Address
                ' and Notes are text, which allows TEXTIMAGE_ON.
                strTemp = "CREATE TABLE [dbo].[users] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[UserGroupID] [int] NULL ,[Usernames] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Passwords] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL ,[FirstName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[LastName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Phone] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Mobile] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[EMail] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Company] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Address] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[ZIPCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[State] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Notes] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsCustomer] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL ,[DeletedBy] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Holds one wide row of per-user settings, all nullable, so a row inserted with
                ' only UserID leaves every setting NULL. The columns appear in the same order here
                ' and in the MySQL and Access blocks. Keep that order aligned when adding a
                ' setting, because an INSERT without a column list depends on column position.
                strTemp = "CREATE TABLE [dbo].[users_options] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[UserID] [int] NULL ,[TempDirPath] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FlushTempDir] [int] NULL ,[FirstFormToShow] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OutlookRefresh] [int] NULL ,[OutlookRefreshInterval] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SupportRefresh] [int] NULL ,[SupportRefreshInterval] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[listviewmdi] [int] NULL ,[listviewmax] [int] NULL ,[editviewmax] [int] NULL ,[editviewmdi] [int] NULL, [send_mail] [int] NULL, [customer_active] [int] NULL, [customer_partner] [int] NULL, [customer_country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, [customer_cat] [int] NULL, [contacts_active] [int] NULL, [calendar_view] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, [activities_private] [int] NULL, [activities_type] [int] NULL, [todo_public] [int] NULL, [todo_completed] [int] NULL, [leads_active] [int] NULL, [leads_country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, [opps_active] [int] NULL, [opps_country] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL, [reports_public] [int] NULL, [skin_type] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The four text columns carry no COLLATE clause, so they take the database's
                ' default collation, unlike the explicitly collated columns around them. There is
                ' no TEXTIMAGE_ON, so their data is stored with the table on PRIMARY.
                strTemp = "CREATE TABLE [dbo].[mailtemplate] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[UserID] [int] NULL ,[TemplateName] [text],[TemplateDescription] [text],[MailSubject] [text],[MailBody] [text]) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Has the same columns as supportcase_folders. ParentID links folders within this
                ' table only.
                strTemp = "CREATE TABLE [dbo].[leads_folders] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ParentID] [int] NULL ,[FolderName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Query] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[UseCustomQuery] [int] NULL ,[UserID] [int] NULL ,[OrderValue] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Another folder table with the supportcase_folders layout, this time for
                ' oppertunities.
                strTemp = "CREATE TABLE [dbo].[oppertunities_folders] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ParentID] [int] NULL ,[FolderName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Query] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[UseCustomQuery] [int] NULL ,[UserID] [int] NULL ,[OrderValue] [int] NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)
                ' Same layout as the other cusfieldlist tables. The statement follows the previous
                ' Execute with no blank line, but it runs in the same sequence and under the same
                ' Try.
                strTemp = "CREATE TABLE [dbo].[oppertunities_cusfieldlist] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ListValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Column sizes match contacts_cusfields and customers_cusfields rather than the
                ' wider supportcase_cusfields.
                strTemp = "CREATE TABLE [dbo].[oppertunities_cusfields] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldCode] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldFormat] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OrderValue] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' The owning column is named OppID, not OppertunityID as in oppertunities_attach
                ' and oppertunities_linked, so queries joining the custom values to opportunities
                ' must use OppID.
                strTemp = "CREATE TABLE [dbo].[oppertunities_cusfieldval] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FieldID] [int] NULL ,[ItemValue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OppID] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' LicenseKey is a text column with an identity ID, and no other columns. Nothing
                ' in the schema limits the table to a single row.
                strTemp = "CREATE TABLE [dbo].[dblic] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[LicenseKey] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Rows keyed by FolderID hold FieldName, OperatorType, RestValue and AndOrValue.
                ' The last three are text, so the schema accepts any operator or connector string,
                ' and checking them is left to the code that reads the rows.
                strTemp = "CREATE TABLE [dbo].[supportcase_folders_rest] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FolderID] [int] NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OperatorType] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[RestValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[AndOrValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Same layout as supportcase_folders_rest. FolderID here holds a leads_folders ID,
                ' again with no enforced link.
                strTemp = "CREATE TABLE [dbo].[leads_folders_rest] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FolderID] [int] NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OperatorType] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[RestValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[AndOrValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' Same layout again. FolderID here holds an oppertunities_folders ID.
                strTemp = "CREATE TABLE [dbo].[oppertunities_folders_rest] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[FolderID] [int] NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[OperatorType] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[RestValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[AndOrValue] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
                serverCN.Execute(strTemp)
                ' CaseID sits beside KBID, CustomerID and ContactID, all nullable ints, so a row
                ' can link a case to a knowledge-base entry, a customer, a contact or any mix.
                strTemp = "CREATE TABLE [dbo].[supportcases_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[CaseID] [int] NULL ,[KBID] [int] NULL ,[CustomerID] [int] NULL ,[ContactID] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)
                '' reports
                strTemp = "CREATE TABLE [dbo].[reports] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[AssignedTo] [int] NULL ,[Report_Title] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Report_Query] [text] COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Report_Type] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Report_Module] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Report_Option] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FilterDate] [int] NULL ,[FilterFromMonth] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FilterFromYear] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FilterToMonth] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FilterToYear] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FilterActive] [int] NULL ,[FontType] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FontSize] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[TotalRow] [int] NULL ,[Deleted] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[CreatedBy] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)
                ' FieldWidth and FieldAlign are strings, so a width such as 120 arrives as '120'.
                ' IsTotalField is an unrestricted int, and ReportID holds a reports ID with no
                ' enforced link.
                strTemp = "CREATE TABLE [dbo].[reports_fields] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ReportID] [int] NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldHeading] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldWidth] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldAlign] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsTotalField] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)
                ' IncTotal, IncChart and ChartPlace are plain ints, so the schema accepts any
                ' value for the chart position. Which numbers mean what is decided by the reading
                ' code.
                strTemp = "CREATE TABLE [dbo].[reports_sections] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[ReportID] [int] NULL ,[SectionName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[SectionHeading] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IncTotal] [int] NULL ,[IncChart] [int] NULL ,[ChartPlace] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' LeadID is paired with CustomerID and ContactID, and nothing prevents duplicate
                ' rows for the same lead.
                strTemp = "CREATE TABLE [dbo].[leads_linked] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[LeadID] [int] NULL ,[CustomerID] [int] NULL ,[ContactID] [int] NULL ,[DateCreated] [varchar] (50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' TableName and FieldName store table and column names as strings. Renaming a
                ' column in any CREATE TABLE here leaves existing rows that name it pointing at
                ' the old name.
                strTemp = "CREATE TABLE [dbo].[dupfields_check] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[TableName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldName] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[FieldHeading] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsCheck] [int] NULL ) ON [PRIMARY]"
                serverCN.Execute(strTemp)

                ' StartDate is varchar(255) text and SkipWeekends an unrestricted int. UserID and
                ' IsActive are nullable, like every non-ID column in this block.
                strTemp = "CREATE TABLE [dbo].[action_plan] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[Name] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[IsActive] [int] NULL ,[UserID] [int] NULL ,[SkipWeekends] [int] NULL ,[StartDate] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Deleted] [int] NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)
                ' TimeDue comes before DateDue here, the reverse of activities. An insert that
                ' copies values by position from one table to the other would swap the two. Both
                ' are varchar(255) strings.
                strTemp = "CREATE TABLE [dbo].[action_plan_items] ([ID] [int] IDENTITY (1, 1) NOT NULL ,[PlanID] [int] NULL ,[TypeID] [int] NULL ,[Reference] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[Description] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[AssignedTo] [int] NULL ,[TimeDue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL ,[DateDue] [varchar] (255) COLLATE SQL_Latin1_General_CP1_CI_AS NULL) ON [PRIMARY]"
                serverCN.Execute(strTemp)
            Catch ex As Exception
                ' Any exception from an Execute in this block arrives here, and the message is
                ' returned with the prefix "Error: ". For example, if countries already exists,
                ' currency_types is created, the countries statement throws, and the caller
                ' receives the server's message after "Error: " while the progress stays at 10.
                CreateDorvoTorDB = "Error: " & ex.Message
                ' Leaving here instead of falling through keeps a failed run from reporting 40
                ' percent. It also stops the MySQL or Access block from running on a connection
                ' where this block has already failed.
                Exit Function
            End Try
        End If
        ' MySQL branch, reached only if the SQL Server block was skipped or finished without an
        ' exception. Backticks quote identifiers and names are lower case. Each auto_increment id
        ' is paired with PRIMARY KEY (id), which MySQL requires because an auto_increment column
        ' must be indexed. ENGINE=MyISAM tables support neither transactions nor foreign keys, so
        ' tables created before a failure remain.
        If intmySQL = 1 Then
            ' One Try covers every MySQL statement, so the first one to throw ends the block, and
            ' the CREATE TABLE calls after it never run.
            Try
                ' bigint(20) sets only a display width of 20, not the storage size; every bigint
                ' covers the same 64-bit range. currency_name is varchar(255) here, against 100 on
                ' SQL Server.
                strTemp = "CREATE TABLE `currency_types` ( `id` bigint(20) NOT NULL auto_increment, `currency_name` varchar(255) default NULL, `isactive` bigint(20) default NULL, PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' With default server settings, auto_increment in a new table starts at 1 and
                ' steps by 1. The first country inserted therefore gets id 1 and the next 2,
                ' matching IDENTITY (1, 1) on SQL Server.
                strTemp = "CREATE TABLE `countries` ( `id` bigint(20) NOT NULL auto_increment, `country_name` varchar(255) default NULL, `isactive` bigint(20) default NULL, PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' url is varchar(1000), the same limit as on SQL Server. The Access block uses
                ' memo for it.
                strTemp = "CREATE TABLE `rssfeed` (`id` bigint(20) NOT NULL auto_increment,`title` varchar(255) default NULL,`url` varchar(1000) default NULL,`datecreated` varchar(50) default NULL,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' reference is text here but varchar(255) on SQL Server and memo in Access, so SQL
                ' Server's 255 characters is the tightest limit across dialects. A MySQL text
                ' column holds at most 65,535 bytes.
                strTemp = "CREATE TABLE `activities` (`id` bigint(20) NOT NULL auto_increment,`typeid` bigint(20) default NULL,`userid` bigint(20) default NULL,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,`reference` text,`description` text,`datedue` varchar(50) default NULL,`timedue` varchar(50) default NULL,`duration` bigint(20) default NULL,`isprivate` bigint(20) default NULL,`completed` bigint(20) default NULL,`deleted` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' A blob column holds at most 65,535 bytes, so a file larger than that cannot be
                ' stored whole in fileblob on MySQL. SQL Server's image and Access's OLEOBJECT
                ' allow much larger values.
                strTemp = "CREATE TABLE `activities_attach` (`id` bigint(20) NOT NULL auto_increment,`activityid` bigint(20) default NULL,`filename` varchar(255) default NULL,`filesize` varchar(50) default NULL,`fileblob` blob,`category` varchar(255) default NULL,`description` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' notifyemail is text here, so its length limit is MySQL's 65,535 bytes rather
                ' than SQL Server's 255 characters.
                strTemp = "CREATE TABLE `activities_notify` (`id` bigint(20) NOT NULL auto_increment,`activityid` bigint(20) default NULL,`notifyemail` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' typename and ordervalue carry the same limits as on SQL Server: 255 characters
                ' and an integer.
                strTemp = "CREATE TABLE `activities_types` (`id` bigint(20) NOT NULL auto_increment,`typename` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' The columns appear in the same order as on SQL Server, with datecreated between
                ' oppertunityid and customerid.
                strTemp = "CREATE TABLE `activities_linked` (`id` bigint(20) NOT NULL auto_increment,`activityid` bigint(20) default NULL,`leadid` bigint(20) default NULL,`oppertunityid` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' assignedto comes before customerid here but after it on SQL Server. Column order
                ' matters only for inserts or selects that rely on position. phone, mobile and fax
                ' allow 255 characters, against 50 on SQL Server.
                strTemp = "CREATE TABLE `contacts` (`id` bigint(20) NOT NULL auto_increment,`userid` bigint(20) default NULL,`assignedto` bigint(20) default NULL,`customerid` bigint(20) default NULL,`contacttitle` varchar(255) default NULL,`firstname` varchar(255) default NULL,`lastname` varchar(255) default NULL,`phone` varchar(255) default NULL,`mobile` varchar(255) default NULL,`fax` varchar(255) default NULL,`email` text,`company` varchar(255) default NULL,`address` text,`zipcode` varchar(255) default NULL,`state` varchar(255) default NULL,`notes` text,`isactive` bigint(20) default NULL,`isoutlookimport` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`pricontactid` bigint(20) default NULL ,`ecocontactid` bigint(20) default NULL ,`techcontactid` bigint(20) default NULL ,`usercontactid` bigint(20) default NULL ,`coacontactid` bigint(20) default NULL ,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' contacts_linked has the same three link columns as on SQL Server, and no
                ' uniqueness on the customer and contact pair.
                strTemp = "CREATE TABLE `contacts_linked` (`id` bigint(20) NOT NULL auto_increment,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' fileblob here is subject to the same 65,535-byte blob limit as
                ' activities_attach.
                strTemp = "CREATE TABLE `contacts_attach` (`id` bigint(20) NOT NULL auto_increment,`contactid` bigint(20) default NULL,`filename` varchar(255) default NULL,`filesize` varchar(50) default NULL,`fileblob` blob,`category` varchar(255) default NULL,`description` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE `contacts_cusfieldlist` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`listvalue` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' fieldcode is varchar(50) here but 255 on SQL Server and Access. A field code
                ' longer than 50 characters is rejected or truncated here, depending on the
                ' server's sql_mode.
                strTemp = "CREATE TABLE `contacts_cusfields` (`id` bigint(20) NOT NULL auto_increment,`fieldname` varchar(255) default NULL,`fieldcode` varchar(50) default NULL,`fieldtype` varchar(50) default NULL,`fieldformat` varchar(50) default NULL,`fieldsize` varchar(50) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' itemvalue is text here, so values longer than SQL Server's 255-character limit
                ' still fit.
                strTemp = "CREATE TABLE `contacts_cusfieldval` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`itemvalue` text,`contactid` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' email is text here but varchar(255) on SQL Server. deleted sits before the
                ' contact-id columns here rather than after them as on SQL Server.
                strTemp = "CREATE TABLE `customers` (`id` bigint(20) NOT NULL auto_increment,`catid` bigint(20) default NULL,`assignedto` bigint(20) default NULL,`customernumber` varchar(50) default NULL,`customername` varchar(255) default NULL,`address` text,`zipcode` varchar(255) default NULL,`state` varchar(255) default NULL,`shipment_address` text,`shipment_zipcode` varchar(255) default NULL,`shipment_state` varchar(255) default NULL,`town` varchar(255) default NULL,`country` varchar(255) default NULL,`phone` varchar(50) default NULL,`mobile` varchar(50) default NULL,`fax` varchar(50) default NULL,`email` text,`business_area` varchar(255) default NULL,`business_size` bigint(20) default NULL,`isactive` bigint(20) default NULL,`ispartner` bigint(20) default NULL,`isoutlookimport` bigint(20) default NULL,`deleted` bigint(20) default NULL,`pricontactid` bigint(20) default NULL ,`ecocontactid` bigint(20) default NULL ,`techcontactid` bigint(20) default NULL ,`usercontactid` bigint(20) default NULL ,`coacontactid` bigint(20) default NULL ,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same attachment layout, keyed by customerid, with the blob size limit noted
                ' above.
                strTemp = "CREATE TABLE `customers_attach` (`id` bigint(20) NOT NULL auto_increment,`customerid` bigint(20) default NULL,`filename` varchar(255) default NULL,`filesize` varchar(50) default NULL,`fileblob` blob,`category` varchar(255) default NULL,`description` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE `customers_cusfieldlist` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`listvalue` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' fieldcode is varchar(50), as in contacts_cusfields.
                strTemp = "CREATE TABLE `customers_cusfields` (`id` bigint(20) NOT NULL auto_increment,`fieldname` varchar(255) default NULL,`fieldcode` varchar(50) default NULL,`fieldtype` varchar(50) default NULL,`fieldformat` varchar(50) default NULL,`fieldsize` varchar(50) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' itemvalue is text and customerid a bigint with no enforced link.
                strTemp = "CREATE TABLE `customers_cusfieldval` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`itemvalue` text,`customerid` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' customerid is varchar(50) here, though it is an int on SQL Server and a number
                ' in Access. A join to customers.id therefore compares a string with a bigint and
                ' relies on MySQL's implicit conversion. shipment_address and email are longtext.
                strTemp = "CREATE TABLE `customers_history` (`id` bigint(20) NOT NULL auto_increment,`customerid` varchar(50) default NULL,`customernumber` varchar(50) default NULL,`customername` varchar(255) default NULL,`address` text,`shipment_address` longtext,`town` varchar(255) default NULL,`country` varchar(255) default NULL,`phone` varchar(50) default NULL,`mobile` varchar(50) default NULL,`fax` varchar(50) default NULL,`email` longtext,`business_area` varchar(255) default NULL,`business_size` bigint(20) default NULL,`isactive` bigint(20) default NULL,`deleted` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' serialnum is text here, against varchar(1000) on SQL Server. Prices stay as
                ' varchar(255) strings in every dialect.
                strTemp = "CREATE TABLE `customers_products` (`id` bigint(20) NOT NULL auto_increment,`customerid` bigint(20) default NULL,`productid` bigint(20) default NULL,`priceid` bigint(20) default NULL,`datepurchased` varchar(50) default NULL,`dateexpired` varchar(50) default NULL,`serialnum` text,`quotenum` varchar(255) default NULL,`salesprice` varchar(255) default NULL,`salescurrency` varchar(255) default NULL,`notes` text,`deleted` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' parentid and childid are plain bigints, and nothing prevents a row referring to
                ' itself.
                strTemp = "CREATE TABLE `customers_structure` (`id` bigint(20) NOT NULL auto_increment,`parentid` bigint(20) default NULL,`childid` bigint(20) default NULL,`description` varchar(255) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' catname and ordervalue match the SQL Server sizes.
                strTemp = "CREATE TABLE `customers_cat` (`id` bigint(20) NOT NULL auto_increment,`catname` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' optiondescription and optionvalue are text here, so option values longer than
                ' SQL Server's 255 characters fit only on this dialect and Access.
                strTemp = "CREATE TABLE `dboptions` ( `id` bigint(20) NOT NULL auto_increment,`optiondescription` text,`optionvalue` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' address and email are text, and phone, fax and mobile allow 255 characters.
                ' stdate stays varchar(50), unlike stdate on oppertunities, which is datetime
                ' here.
                strTemp = "CREATE TABLE `leads` (`id` bigint(20) NOT NULL auto_increment,`assignedto` bigint(20) default NULL,`name` varchar(255) default NULL,`address` text,`zipcode` varchar(255) default NULL,`state` varchar(255) default NULL,`country` varchar(255) default NULL,`phone` varchar(255) default NULL,`fax` varchar(255) default NULL,`mobile` varchar(255) default NULL,`contact_name` varchar(255) default NULL,`email` text,`requirments` text,`notes` text,`stwon` bigint(20) default NULL,`stlost` bigint(20) default NULL,`stsusp` bigint(20) default NULL,`stdate` varchar(50) default NULL,`streason` varchar(255) default NULL,`isactive` bigint(20) default NULL,`deleted` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`pricontactid` bigint(20) default NULL ,`ecocontactid` bigint(20) default NULL ,`techcontactid` bigint(20) default NULL ,`usercontactid` bigint(20) default NULL ,`coacontactid` bigint(20) default NULL ,`createdby` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' sendername is varchar(50) here but 255 on SQL Server, so a sender name of 60
                ' characters fits there and not here. subject is text.
                strTemp = "CREATE TABLE `mailmsg` (`id` bigint(20) NOT NULL auto_increment,`sent` bigint(20) default NULL,`datesent` varchar(50) default NULL,`senderaddress` varchar(255) default NULL,`sendername` varchar(50) default NULL,`subject` text,`bodytext` text,`bodyhtml` text,`errordesc` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' The columns match the SQL Server version, with text for both bodies.
                strTemp = "CREATE TABLE `mailtmp` (`id` bigint(20) NOT NULL auto_increment,`templatename` varchar(255) default NULL,`subject` varchar(255) default NULL,`txtbody` text,`htmlbody` text,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' message is text and errornumber varchar(50) here, against 1000 and 255
                ' characters on SQL Server.
                strTemp = "CREATE TABLE `mslog` (`id` bigint(20) NOT NULL auto_increment,`logdate` varchar(50) default NULL,`errorlevel` bigint(20) default NULL,`message` text,`errornumber` varchar(50) default NULL,`username` varchar(50) default NULL,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' CloseDate and stdate are datetime here, so inserts must send values MySQL can
                ' read as dates, while SQL Server and Access keep CloseDate as plain text.
                ' CloseDate and DealCurrency keep mixed-case names, and MySQL treats column names
                ' without regard to case, so closedate refers to the same column.
                strTemp = "CREATE TABLE `oppertunities` (`id` bigint(20) NOT NULL auto_increment,`assignedto` bigint(20) default NULL,`qualifiedby` bigint(20) default NULL,`qualified` bigint(20) default NULL,`statusid` bigint(20) default NULL,`percentageofclose` varchar(255) default NULL, `CloseDate` datetime default NULL,`dealranking` bigint(20) default NULL,`dealvalue` varchar(50) default NULL,`DealCurrency` varchar(50) default NULL,`name` varchar(255) default NULL,`address` text,`zipcode` varchar(255) default NULL,`state` varchar(255) default NULL,`country` varchar(255) default NULL,`phone` varchar(255) default NULL,`fax` varchar(255) default NULL,`mobile` varchar(255) default NULL,`contactname` varchar(255) default NULL,`email` text,`requirments` text,`notes` text,`stwon` bigint(20) default NULL,`stlost` bigint(20) default NULL,`stsusp` bigint(20) default NULL,`stdate` datetime default NULL,`streason` varchar(255) default NULL,`isactive` bigint(20) default NULL,`deleted` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`pricontactid` bigint(20) default NULL ,`ecocontactid` bigint(20) default NULL ,`techcontactid` bigint(20) default NULL ,`usercontactid` bigint(20) default NULL ,`coacontactid` bigint(20) default NULL ,`createdby` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' filesize is varchar(50) here, against 255 on SQL Server.
                strTemp = "CREATE TABLE `oppertunities_attach` (`id` bigint(20) NOT NULL auto_increment,`oppertunityid` bigint(20) default NULL,`filename` varchar(255) default NULL,`filesize` varchar(50) default NULL,`fileblob` blob,`category` varchar(255) default NULL,`description` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' oppertunities_linked has the same columns as on SQL Server, all nullable bigints
                ' apart from datecreated.
                strTemp = "CREATE TABLE `oppertunities_linked` (`id` bigint(20) NOT NULL auto_increment,`leadid` bigint(20) default NULL,`oppertunityid` bigint(20) default NULL,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' discount is a bigint here while salesprice and orgprice are varchar(50), so a
                ' fractional discount keeps its fraction only on SQL Server, where all three are
                ' strings.
                strTemp = "CREATE TABLE `oppertunities_prices` (`id` bigint(20) NOT NULL auto_increment,`oppertunityid` bigint(20) default NULL,`productid` bigint(20) default NULL,`priceid` bigint(20) default NULL,`quantity` varchar(50) default NULL,`salesprice` varchar(50) default NULL,`salescurrency` varchar(50) default NULL,`orgprice` varchar(50) default NULL,`discount` bigint(20) default NULL,`isactive` bigint(20) default NULL,`createdby` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' statusname and ordervalue match the SQL Server sizes.
                strTemp = "CREATE TABLE `oppertunities_status` (`id` bigint(20) NOT NULL auto_increment,`statusname` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Named product_attach in every dialect.
                strTemp = "CREATE TABLE `product_attach` (`id` bigint(20) NOT NULL auto_increment,`productid` bigint(20) default NULL,`filename` varchar(255) default NULL,`filesize` varchar(50) default NULL,`fileblob` blob,`category` varchar(255) default NULL,`description` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' url is text here, against varchar(255) on SQL Server.
                strTemp = "CREATE TABLE `products` (`id` bigint(20) NOT NULL auto_increment,`name` varchar(255) default NULL,`description` text,`notes` text,`url` text,`company` varchar(255) default NULL,`deleted` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' description is text here but varchar(255) on SQL Server.
                strTemp = "CREATE TABLE `products_price` (`id` bigint(20) NOT NULL auto_increment,`productid` bigint(20) default NULL,`description` text,`itemprice` varchar(50) default NULL,`salesprice` varchar(50) default NULL,`salescurrency` varchar(255) default NULL,`discountallowed` bigint(20) default NULL,`isactive` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`createdby` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' There is no auto_increment and no PRIMARY KEY here. id defaults to '0', which
                ' MySQL stores as the number 0, so every row inserted without an id gets 0 and
                ' nothing rejects the duplicates.
                strTemp = "CREATE TABLE `securitycat` (`id` bigint(20) NOT NULL default '0',`categoryname` varchar(255) default NULL) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same pattern as securitycat: id defaults to 0, and no key or uniqueness exists.
                strTemp = "CREATE TABLE `securityitems` (`id` bigint(20) NOT NULL default '0',`catid` bigint(20) default NULL,`itemname` varchar(255) default NULL) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Unlike the two tables before it, securityper has an auto_increment key.
                strTemp = "CREATE TABLE `securityper` (`id` bigint(20) NOT NULL auto_increment,`groupid` bigint(20) default NULL,`itemid` bigint(20) default NULL,`itempermission` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Attachments keyed by caseid, with the 65,535-byte blob limit.
                strTemp = "CREATE TABLE `supportcase_attach` (`id` bigint(20) NOT NULL auto_increment,`caseid` bigint(20) default NULL,`filename` varchar(255) default NULL,`filesize` varchar(50) default NULL,`fileblob` blob,`category` varchar(255) default NULL,`description` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' description is text here but varchar(255) on SQL Server.
                strTemp = "CREATE TABLE `supportcase_changed` (`id` bigint(20) NOT NULL auto_increment,`caseid` bigint(20) default NULL,`description` text,`datechanged` varchar(50) default NULL,`changedby` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE `supportcase_cusfieldlist` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`listvalue` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' fieldtype and fieldformat are varchar(50) here, against 255 on SQL Server.
                strTemp = "CREATE TABLE `supportcase_cusfields` (`id` bigint(20) NOT NULL auto_increment,`fieldname` varchar(255) default NULL,`fieldcode` varchar(50) default NULL,`fieldtype` varchar(50) default NULL,`fieldformat` varchar(50) default NULL,`fieldsize` varchar(50) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' itemvalue is text and caseid a bigint with no enforced link.
                strTemp = "CREATE TABLE `supportcase_cusfieldval` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`itemvalue` text,`caseid` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same folder layout as on SQL Server, with query as text.
                strTemp = "CREATE TABLE `supportcase_folders` (`id` bigint(20) NOT NULL auto_increment,`parentid` bigint(20) default NULL,`foldername` varchar(255) default NULL,`query` text,`usecustomquery` bigint(20) default NULL,`userid` bigint(20) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' notifyemail is text, as in activities_notify.
                strTemp = "CREATE TABLE `supportcase_notify` (`id` bigint(20) NOT NULL auto_increment,`caseid` bigint(20) default NULL,`notifyemail` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' description is text here but varchar(255) on SQL Server.
                strTemp = "CREATE TABLE `supportcase_status` (`id` bigint(20) NOT NULL auto_increment,`statusname` varchar(255) default NULL,`description` text,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' casenumber is varchar(50) here but 255 on SQL Server, so a case number of 60
                ' characters fits there and not here. summary is text.
                strTemp = "CREATE TABLE `supportcases` (`id` bigint(20) NOT NULL auto_increment,`parentid` bigint(20) default NULL,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,`statusid` bigint(20) default NULL,`productid` bigint(20) default NULL,`new` bigint(20) default NULL,`casenumber` varchar(50) default NULL,`summary` text,`description` text,`workaround` text,`steptoreproduce` text,`resolution` text,`datecreated` varchar(50) default NULL,`createdby` bigint(20) default NULL,`foundby` bigint(20) default NULL,`assignedto` bigint(20) default NULL,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' itemtype allows only 25 characters here, against 255 on SQL Server.
                ' itemdescription is longtext.
                strTemp = "CREATE TABLE `todo_links` (`id` bigint(20) NOT NULL auto_increment,`todoid` bigint(20) default NULL,`itemtype` varchar(25) default NULL,`itemdescription` longtext,`itemid` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' importanceid comes before assignedto here but after it on SQL Server. The
                ' difference matters only to statements that rely on column position.
                strTemp = "CREATE TABLE `todo_list` (`id` bigint(20) NOT NULL auto_increment,`summary` varchar(255) default NULL,`description` text,`ispublic` bigint(20) default NULL,`importanceid` bigint(20) default NULL,`assignedto` bigint(20) default NULL,`createdby` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`datedue` varchar(50) default NULL,`timedue` varchar(50) default NULL,`completed` bigint(20) default NULL,`datecompleted` varchar(50) default NULL,`completedby` bigint(20) default NULL,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' PRIMARY KEY names `ID` in upper case while the column is declared as `id`. MySQL
                ' matches column names without regard to case, so both refer to the same column.
                strTemp = "CREATE TABLE `todo_importance` ( `id` bigint(20) NOT NULL auto_increment, `importancename` varchar(255) default NULL, `ordervalue` bigint(20) default NULL, PRIMARY KEY  (`ID`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' description is text here but varchar(255) on SQL Server.
                strTemp = "CREATE TABLE `usergroups` (`id` bigint(20) NOT NULL auto_increment,`groupname` varchar(255) default NULL,`description` text,`isactive` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' passwords is text here, and email varchar(255) as on SQL Server. phone and
                ' mobile allow 255 characters.
                strTemp = "CREATE TABLE `users` (`id` bigint(20) NOT NULL auto_increment,`usergroupid` bigint(20) default NULL,`usernames` varchar(255) default NULL,`passwords` text,`isactive` bigint(20) default NULL,`firstname` varchar(255) default NULL,`lastname` varchar(255) default NULL,`phone` varchar(255) default NULL,`mobile` varchar(255) default NULL,`email` varchar(255) default NULL,`company` varchar(255) default NULL,`address` text,`zipcode` varchar(255) default NULL,`state` varchar(255) default NULL,`notes` text,`iscustomer` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`deleted` bigint(20) default NULL,`deletedby` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' The column order matches the SQL Server and Access versions, and tempdirpath is
                ' text.
                strTemp = "CREATE TABLE `users_options` (`id` bigint(20) NOT NULL auto_increment,`userid` bigint(20) default NULL,`tempdirpath` text,`flushtempdir` bigint(20) default NULL,`firstformtoshow` varchar(255) default NULL,`outlookrefresh` bigint(20) default NULL,`outlookrefreshinterval` varchar(50) default NULL,`supportrefresh` bigint(20) default NULL,`supportrefreshinterval` varchar(50) default NULL,`listviewmdi` bigint(20) default NULL,`listviewmax` bigint(20) default NULL,`editviewmax` bigint(20) default NULL,`editviewmdi` bigint(20) default NULL,`send_mail` bigint(20) default NULL,`customer_active` bigint(20) default NULL,`customer_partner` bigint(20) default NULL,`customer_country` varchar(255) default NULL,`customer_cat` bigint(20) default NULL,`contacts_active` bigint(20) default NULL,`calendar_view` varchar(255) default NULL,`activities_private` bigint(20) default NULL,`activities_type` bigint(20) default NULL,`todo_public` bigint(20) default NULL,`todo_completed` bigint(20) default NULL,`leads_active` bigint(20) default NULL,`leads_country` varchar(255) default NULL,`opps_active` bigint(20) default NULL,`opps_country` varchar(255) default NULL,`reports_public` bigint(20) default NULL,`skin_type` varchar(255) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' All four content columns are text, and userid is a nullable bigint.
                strTemp = "CREATE TABLE `mailtemplate` (`id` bigint(20) NOT NULL auto_increment,`userid` bigint(20) default NULL,`templatename` text,`templatedescription` text,`mailsubject` text,`mailbody` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same folder layout as supportcase_folders.
                strTemp = "CREATE TABLE `leads_folders` (`id` bigint(20) NOT NULL auto_increment,`parentid` bigint(20) default NULL,`foldername` varchar(255) default NULL,`query` text,`usecustomquery` bigint(20) default NULL,`userid` bigint(20) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' oppertunities_folders has the same folder layout again.
                strTemp = "CREATE TABLE `oppertunities_folders` (`id` bigint(20) NOT NULL auto_increment,`parentid` bigint(20) default NULL,`foldername` varchar(255) default NULL,`query` text,`usecustomquery` bigint(20) default NULL,`userid` bigint(20) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)
                ' kb is created here, after the folder tables, rather than near the start as in
                ' the SQL Server and Access blocks. With no foreign keys the position does not
                ' matter, but a failure before this statement leaves no kb table.
                strTemp = "CREATE TABLE `kb` (`id` bigint(20) NOT NULL auto_increment,`productid` bigint(20) default NULL,`kb_num` varchar(255) default NULL,`title` varchar(255) default NULL,`article` varchar(1000) default NULL,`url` varchar(1000) default NULL,`createdby` bigint(20) default NULL,`datecreated` varchar(50) default NULL,`deleted` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE `oppertunities_cusfieldlist` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`listvalue` varchar(255) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' fieldcode is varchar(50) here, as in the other MySQL cusfields tables.
                strTemp = "CREATE TABLE `oppertunities_cusfields` (`id` bigint(20) NOT NULL auto_increment,`fieldname` varchar(255) default NULL,`fieldcode` varchar(50) default NULL,`fieldtype` varchar(50) default NULL,`fieldformat` varchar(50) default NULL,`fieldsize` varchar(50) default NULL,`ordervalue` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' The owning column is oppid, as on SQL Server.
                strTemp = "CREATE TABLE `oppertunities_cusfieldval` (`id` bigint(20) NOT NULL auto_increment,`fieldid` bigint(20) default NULL,`itemvalue` text,`oppid` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' licensekey is text beside an auto_increment id.
                strTemp = "CREATE TABLE `dblic` (`id` bigint(20) NOT NULL auto_increment,`licensekey` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' operatortype, restvalue and andorvalue are text, so any string is accepted.
                strTemp = "CREATE TABLE `supportcase_folders_rest` (`id` bigint(20) NOT NULL auto_increment,`folderid` bigint(20) default NULL,`fieldname` varchar(255) default NULL,`operatortype` text,`restvalue` text,`andorvalue` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' leads_folders_rest has the same layout as supportcase_folders_rest.
                strTemp = "CREATE TABLE `leads_folders_rest` (`id` bigint(20) NOT NULL auto_increment,`folderid` bigint(20) default NULL,`fieldname` varchar(255) default NULL,`operatortype` text,`restvalue` text,`andorvalue` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' oppertunities_folders_rest has the same layout again.
                strTemp = "CREATE TABLE `oppertunities_folders_rest` (`id` bigint(20) NOT NULL auto_increment,`folderid` bigint(20) default NULL,`fieldname` varchar(255) default NULL,`operatortype` text,`restvalue` text,`andorvalue` text,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' The link columns match the SQL Server version.
                strTemp = "CREATE TABLE `supportcases_linked` (`id` bigint(20) NOT NULL auto_increment,`caseid` bigint(20) default NULL,`kbid` bigint(20) default NULL,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' report_query is varchar(1000) here, so a stored query longer than 1000
                ' characters fits on SQL Server and Access but not on MySQL.
                strTemp = "CREATE TABLE `reports` (`id` bigint(20) NOT NULL auto_increment ,`assignedto` bigint(20) default NULL ,`report_title` varchar(255) default NULL ,`report_query` varchar(1000) default NULL ,`report_type` varchar(255) default NULL ,`report_module` varchar(255) default NULL ,`report_option` varchar(255) default NULL ,`filterdate` bigint(20) default NULL ,`filterfrommonth` varchar(50) default NULL ,`filterfromyear` varchar(50) default NULL ,`filtertomonth` varchar(50) default NULL ,`filtertoyear` varchar(50) default NULL ,`filteractive` bigint(20) default NULL ,`fonttype` varchar(50) default NULL ,`fontsize` varchar(50) default NULL ,`totalrow` bigint(20) default NULL ,`deleted` bigint(20) default NULL ,`datecreated` varchar(50) default NULL ,`createdby` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)
                ' fieldwidth and fieldalign are strings, as in the other dialects.
                strTemp = "CREATE TABLE `reports_fields` (`id` bigint(20) NOT NULL auto_increment ,`reportid` bigint(20) default NULL ,`fieldname` varchar(255) default NULL ,`fieldheading` varchar(255) default NULL ,`fieldwidth` varchar(255) default NULL ,`fieldalign` varchar(255) default NULL ,`istotalfield` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)
                ' inctotal, incchart and chartplace are unrestricted bigints.
                strTemp = "CREATE TABLE `reports_sections` (`id` bigint(20) NOT NULL auto_increment ,`reportid` bigint(20) default NULL ,`sectionname` varchar(255) default NULL ,`sectionheading` varchar(255) default NULL ,`inctotal` bigint(20) default NULL ,`incchart` bigint(20) default NULL ,`chartplace` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' leads_linked has the same columns as on SQL Server.
                strTemp = "CREATE TABLE `leads_linked` (`id` bigint(20) NOT NULL auto_increment,`leadid` bigint(20) default NULL,`customerid` bigint(20) default NULL,`contactid` bigint(20) default NULL,`datecreated` varchar(50) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' tablename and fieldname store table and column names as plain strings.
                strTemp = "CREATE TABLE `dupfields_check` (`id` bigint(20) NOT NULL auto_increment,`tablename` varchar(255) default NULL,`fieldname` varchar(255) default NULL,`fieldheading` varchar(255) default NULL,`ischeck` bigint(20) default NULL,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

                ' startdate is varchar(255) text, and skipweekends an unrestricted bigint.
                strTemp = "CREATE TABLE `action_plan` (`id` bigint(20) NOT NULL auto_increment ,`name` varchar(255) default NULL ,`description` varchar(255) default NULL ,`isactive` bigint(20) default NULL ,`userid` bigint(20) default NULL ,`skipweekends` bigint(20) default NULL ,`startdate` varchar(255) default NULL ,`deleted` bigint(20) default NULL ,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)
                ' timedue comes before datedue, as in the SQL Server version of this table.
                strTemp = "CREATE TABLE `action_plan_items` (`id` bigint(20) NOT NULL auto_increment ,`planid` bigint(20) default NULL ,`typeid` bigint(20) default NULL ,`reference` varchar(255) default NULL ,`description` varchar(255) default NULL ,`assignedto` bigint(20) default NULL ,`timedue` varchar(255) default NULL ,`datedue` varchar(255) default NULL ,PRIMARY KEY  (`id`)) ENGINE=MyISAM;"
                serverCN.Execute(strTemp)

            Catch ex As Exception
                ' Any exception from an Execute in the MySQL block arrives here. The caller
                ' receives "Error: " plus the message, and the MySQL tables created before it
                ' remain, since MyISAM has no transactions to undo them.
                CreateDorvoTorDB = "Error: " & ex.Message
                ' Exiting here skips the Access block and the 40 percent update, so a failed MySQL
                ' run never reports progress beyond 10.
                Exit Function
            End Try
        End If
        ' Access branch, using Jet SQL. AutoIncrement primary key makes ID a counter key, text(n)
        ' is a text field of at most n characters with 255 the largest allowed, memo is long text,
        ' and OLEOBJECT holds binary data. There are no collation or storage clauses, and
        ' identifiers are written unquoted.
        If intMSAccess = 1 Then
            ' One Try covers every Access statement, so the first failure stops the block and the
            ' later tables are not created.
            Try
                ' Currency_Name is text(255), matching MySQL and exceeding SQL Server's 100
                ' characters.
                strTemp = "CREATE TABLE currency_types ( ID AutoIncrement primary key, Currency_Name text(255), IsActive number) "
                serverCN.Execute(strTemp)

                ' Country_Name is text(255) here as well, against 100 on SQL Server.
                strTemp = "CREATE TABLE countries ( ID AutoIncrement primary key, Country_Name text(255), IsActive number) "
                serverCN.Execute(strTemp)

                ' URL is memo here, so its length is not held to the 1000 characters of the other
                ' dialects.
                strTemp = "CREATE TABLE rssfeed (ID AutoIncrement primary key,Title text(255),URL memo ,DateCreated text(50) ,Deleted number)"
                serverCN.Execute(strTemp)

                ' The table is named KB in upper case. Access matches table names without regard
                ' to case, so statements naming kb still find it.
                strTemp = "CREATE TABLE KB (ID AutoIncrement primary key,ProductID number,KB_Num text(255),Title text(255),Article memo,URL memo ,DateCreated text(50) ,CreatedBy number,Deleted number)"
                serverCN.Execute(strTemp)

                ' Reference and Description are memo, while DateDue and TimeDue stay text(50)
                ' strings, as in the other dialects.
                strTemp = "CREATE TABLE activities (ID AutoIncrement primary key,TypeID number,UserID number,CustomerID number,ContactID number,Reference memo,Description memo,DateDue text(50),TimeDue text(50),Duration number,IsPrivate number,Completed number,Deleted number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' FileBlob is an OLEOBJECT column, the Access type used for binary data in every
                ' attachment table of this block.
                strTemp = "CREATE TABLE activities_attach (ID AutoIncrement primary key,ActivityID number,FileName text(255),FileSize text(50),FileBlob OLEOBJECT,Category text(255),Description text(255))"
                serverCN.Execute(strTemp)

                ' NotifyEMail is memo here, in line with MySQL's text.
                strTemp = "CREATE TABLE activities_notify (ID AutoIncrement primary key,ActivityID number,NotifyEMail memo)"
                serverCN.Execute(strTemp)

                ' Same columns as the other dialects: a 255-character name and an order number.
                strTemp = "CREATE TABLE activities_types (ID AutoIncrement primary key,TypeName text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' The column order matches SQL Server and MySQL, with DateCreated between
                ' OppertunityID and CustomerID.
                strTemp = "CREATE TABLE activities_linked (ID AutoIncrement primary key,ActivityID number,LeadID number,OppertunityID number,DateCreated text(50),CustomerID number,ContactID number)"
                serverCN.Execute(strTemp)

                ' AssignedTo comes before CustomerID, as in MySQL. EMail, Address and Notes are
                ' memo, and Phone, Mobile and Fax allow 255 characters.
                strTemp = "CREATE TABLE contacts (ID AutoIncrement primary key,UserID number,AssignedTo number,CustomerID number,ContactTitle text(255),FirstName text(255),LastName text(255),Phone text(255),Mobile text(255),Fax text(255),EMail memo,Company text(255),Address memo,ZIPCode text(255),State text(255),Notes memo,IsActive number,IsOutlookImport number,DateCreated text(50),pricontactid number ,ecocontactid number ,techcontactid number ,usercontactid number ,coacontactid number ,Deleted number)"
                serverCN.Execute(strTemp)

                ' contacts_linked has the same three link columns as the other dialects.
                strTemp = "CREATE TABLE contacts_linked (ID AutoIncrement primary key,CustomerID number,ContactID number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' Same attachment layout, with OLEOBJECT for the file.
                strTemp = "CREATE TABLE contacts_attach (ID AutoIncrement primary key,ContactID number,FileName text(255),FileSize text(50),FileBlob OLEOBJECT,Category text(255),Description text(255))"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE contacts_cusfieldlist (ID AutoIncrement primary key,FieldID number,ListValue text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' FieldCode is text(255) here, matching SQL Server rather than MySQL's 50.
                strTemp = "CREATE TABLE contacts_cusfields (ID AutoIncrement primary key,FieldName text(255),FieldCode text(255),FieldType text(50),FieldFormat text(50),FieldSize text(50),OrderValue number)"
                serverCN.Execute(strTemp)

                ' ItemValue is memo, so long custom values fit.
                strTemp = "CREATE TABLE contacts_cusfieldval (ID AutoIncrement primary key,FieldID number,ItemValue memo,ContactID number)"
                serverCN.Execute(strTemp)

                ' EMail and both addresses are memo. Deleted precedes the contact-id columns, as
                ' in MySQL.
                strTemp = "CREATE TABLE customers (ID AutoIncrement primary key,CatID number,AssignedTo number,CustomerNumber text(50),CustomerName text(255),Address memo,ZIPCode text(255),State text(255),Shipment_Address memo,Shipment_ZIPCode text(255),Shipment_State text(255),Town text(255),Country text(255),Phone text(255),Mobile text(255),Fax text(255),EMail memo,Business_Area text(255),Business_Size number,IsActive number,IsPartner number,IsOutlookImport number,Deleted number,pricontactid number ,ecocontactid number ,techcontactid number ,usercontactid number ,coacontactid number ,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' Same attachment layout, keyed by CustomerID.
                strTemp = "CREATE TABLE customers_attach (ID AutoIncrement primary key,CustomerID number,FileName text(255),FileSize text(50),FileBlob OLEOBJECT,Category text(255),Description text(255))"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE customers_cusfieldlist (ID AutoIncrement primary key,FieldID number,ListValue text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' The sizes match contacts_cusfields in this block.
                strTemp = "CREATE TABLE customers_cusfields (ID AutoIncrement primary key,FieldName text(255),FieldCode text(255),FieldType text(50),FieldFormat text(50),FieldSize text(50),OrderValue number)"
                serverCN.Execute(strTemp)

                ' ItemValue is memo and CustomerID a number.
                strTemp = "CREATE TABLE customers_cusfieldval (ID AutoIncrement primary key,FieldID number,ItemValue memo,CustomerID number)"
                serverCN.Execute(strTemp)

                ' CustomerID is a number here, as on SQL Server, rather than MySQL's varchar(50).
                strTemp = "CREATE TABLE customers_history (ID AutoIncrement primary key,CustomerID number,CustomerNumber text(50),CustomerName text(255),Address memo,Shipment_Address memo,Town text(255),Country text(255),Phone text(50),Mobile text(50),Fax text(50),EMail memo,Business_Area text(255),Business_Size number,IsActive number,Deleted number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' PriceID comes before ProductID here, the reverse of SQL Server and MySQL. This
                ' matters only to code that relies on column position.
                strTemp = "CREATE TABLE customers_products (ID AutoIncrement primary key,CustomerID number,PriceID number,ProductID number,DatePurchased text(50),DateExpired text(50),SerialNum memo,QuoteNum text(255),SalesPrice text(255),SalesCurrency text(255),Notes memo,Deleted number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' The same self-referencing parent and child pair as in the other dialects.
                strTemp = "CREATE TABLE customers_structure (ID AutoIncrement primary key,ParentID number,ChildID number,Description text(255),DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' customers_cat has the same two columns as in the other dialects.
                strTemp = "CREATE TABLE customers_cat (ID AutoIncrement primary key,CatName text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' OptionDescription and OptionValue are memo, as in MySQL.
                strTemp = "CREATE TABLE dboptions ( ID AutoIncrement primary key,OptionDescription memo,OptionValue memo)"
                serverCN.Execute(strTemp)

                ' stDate is text(50) here, unlike stDate on oppertunities, which is date in this
                ' block.
                strTemp = "CREATE TABLE leads (ID AutoIncrement primary key,AssignedTo number,Name text(255),Address memo,ZIPCode text(255),State text(255),Country text(255),Phone text(255),Fax text(255),Mobile text(255),Contact_Name text(255),EMail memo,Requirments memo,Notes memo,stWon number,stLost number,stSusp number,stDate text(50),stReason text(255),IsActive number,Deleted number,DateCreated text(50),pricontactid number ,ecocontactid number ,techcontactid number ,usercontactid number ,coacontactid number ,CreatedBy number)"
                serverCN.Execute(strTemp)

                ' SenderName is text(50), as in MySQL, and Subject is memo.
                strTemp = "CREATE TABLE mailmsg (ID AutoIncrement primary key,Sent number,DateSent text(50),SenderAddress text(255),SenderName text(50),Subject memo,BodyText memo,BodyHTML memo,ErrorDesc text(255))"
                serverCN.Execute(strTemp)

                ' TXTBody and HTMLBody are memo, and Subject stays at 255 characters.
                strTemp = "CREATE TABLE mailtmp (ID AutoIncrement primary key,TemplateName text(255),Subject text(255),TXTBody memo,HTMLBody memo,Deleted number)"
                serverCN.Execute(strTemp)

                ' Message is memo and ErrorNumber text(50).
                strTemp = "CREATE TABLE mslog (ID AutoIncrement primary key,LogDate text(50),ErrorLevel number,Message memo,ErrorNumber text(50),Username text(50),Deleted number)"
                serverCN.Execute(strTemp)

                ' CloseDate is text(50) while stDate is date, so only stDate must hold a value
                ' Access can read as a date. This pairing differs from both SQL Server and MySQL.
                strTemp = "CREATE TABLE oppertunities (ID AutoIncrement primary key,AssignedTo number,QualifiedBy number,Qualified number,StatusID number,PercentageOfClose text(255),CloseDate text(50),DealRanking number,DealValue text(50),DealCurrency text(50),Name text(255),Address memo,ZIPCode text(255),State text(255),Country text(255),Phone text(255),Fax text(255),Mobile text(255),ContactName text(255),EMail memo,Requirments memo,Notes memo,stWon number,stLost number,stSusp number,stDate date,stReason text(255),IsActive number,Deleted number,DateCreated text(50),pricontactid number ,ecocontactid number ,techcontactid number ,usercontactid number ,coacontactid number ,CreatedBy number)"
                serverCN.Execute(strTemp)

                ' FileSize is text(50) here.
                strTemp = "CREATE TABLE oppertunities_attach (ID AutoIncrement primary key,OppertunityID number,FileName text(255),FileSize text(50),FileBlob OLEOBJECT,Category text(255),Description text(255))"
                serverCN.Execute(strTemp)

                ' oppertunities_linked has the same link columns as in the other dialects.
                strTemp = "CREATE TABLE oppertunities_linked (ID AutoIncrement primary key,LeadID number,OppertunityID number,CustomerID number,ContactID number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' Discount is a number here, as in MySQL's bigint column, while SalesPrice and
                ' OrgPrice stay text(50).
                strTemp = "CREATE TABLE oppertunities_prices (ID AutoIncrement primary key,OppertunityID number,ProductID number,PriceID number,Quantity text(50),SalesPrice text(50),SalesCurrency text(50),OrgPrice text(50),Discount number,IsActive number,CreatedBy number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' oppertunities_status has the same two columns as in the other dialects.
                strTemp = "CREATE TABLE oppertunities_status (ID AutoIncrement primary key,StatusName text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' Named product_attach here too.
                strTemp = "CREATE TABLE product_attach (ID AutoIncrement primary key,ProductID number,FileName text(255),FileSize text(50),FileBlob OLEOBJECT,Category text(255),Description text(255))"
                serverCN.Execute(strTemp)

                ' Description, Notes and URL are memo.
                strTemp = "CREATE TABLE products (ID AutoIncrement primary key,Name text(255),Description memo,Notes memo,URL memo,Company text(255),Deleted number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' Description is memo here, and both prices are text(50).
                strTemp = "CREATE TABLE products_price (ID AutoIncrement primary key,ProductID number,Description memo,ItemPrice text(50),SalesPrice text(50),SalesCurrency text(255),DiscountAllowed number,IsActive number,DateCreated text(50),CreatedBy number)"
                serverCN.Execute(strTemp)

                ' There is no primary key and no AutoIncrement: ID is a plain number column, so
                ' callers supply it, and duplicate or missing IDs are accepted.
                strTemp = "CREATE TABLE securitycat (ID number,CategoryName text(255))"
                serverCN.Execute(strTemp)

                ' securityitems likewise has no key, so the inserting code alone decides ID and
                ' CatID.
                strTemp = "CREATE TABLE securityitems (ID number,CatID number,ItemName text(255))"
                serverCN.Execute(strTemp)

                ' securityper has a counter key, unlike the two security tables before it.
                strTemp = "CREATE TABLE securityper (ID AutoIncrement primary key,GroupID number,ItemID number,ItemPermission number)"
                serverCN.Execute(strTemp)

                ' supportcase_attach keeps the same attachment layout, keyed by CaseID.
                strTemp = "CREATE TABLE supportcase_attach (ID AutoIncrement primary key,CaseID number,FileName text(255),FileSize text(50),FileBlob OLEOBJECT,Category text(255),Description text(255))"
                serverCN.Execute(strTemp)

                ' Description is memo, as in MySQL's text.
                strTemp = "CREATE TABLE supportcase_changed (ID AutoIncrement primary key,CaseID number,Description memo,DateChanged text(50),ChangedBy number)"
                serverCN.Execute(strTemp)

                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE supportcase_cusfieldlist (ID AutoIncrement primary key,FieldID number,ListValue text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' FieldCode, FieldType, FieldFormat and FieldSize are text with no size given,
                ' unlike the text(255) and text(50) used for the matching columns in
                ' contacts_cusfields and customers_cusfields.
                strTemp = "CREATE TABLE supportcase_cusfields (ID AutoIncrement primary key,FieldName text(255),FieldCode text,FieldType text,FieldFormat text,FieldSize text,OrderValue number)"
                serverCN.Execute(strTemp)

                ' ItemValue is memo.
                strTemp = "CREATE TABLE supportcase_cusfieldval (ID AutoIncrement primary key,FieldID number,ItemValue memo,CaseID number)"
                serverCN.Execute(strTemp)

                ' Query is memo, and the rest matches the other folder tables.
                strTemp = "CREATE TABLE supportcase_folders (ID AutoIncrement primary key,ParentID number,FolderName text(255),Query memo,UseCustomQuery number,UserID number,OrderValue number)"
                serverCN.Execute(strTemp)

                ' The types are spelled NUMBER and MEMO in upper case. Jet SQL keywords ignore
                ' case, so this matches the lower-case spellings used elsewhere in the block.
                strTemp = "CREATE TABLE supportcase_notify (ID AutoIncrement primary key,CaseID NUMBER,NotifyEMail MEMO)"
                serverCN.Execute(strTemp)

                ' Description is memo here.
                strTemp = "CREATE TABLE supportcase_status (ID AutoIncrement primary key,StatusName text(255),Description memo,OrderValue number)"
                serverCN.Execute(strTemp)

                ' CaseNumber is text with no size, and Summary and the long descriptions are memo.
                strTemp = "CREATE TABLE supportcases (ID AutoIncrement primary key,ParentID number,CustomerID number,ContactID number,StatusID number,ProductID number,New number,CaseNumber text,Summary memo,Description memo,Workaround memo,StepToReproduce memo,Resolution memo,DateCreated text(50),CreatedBy number,FoundBy number,AssignedTo number,Deleted number)"
                serverCN.Execute(strTemp)

                ' ItemType is text with no size and ItemDescription is memo.
                strTemp = "CREATE TABLE todo_links (ID AutoIncrement primary key,ToDoID number,ItemType text,ItemDescription memo,ItemID number)"
                serverCN.Execute(strTemp)

                ' DateCreated is date here, while DateDue, TimeDue and DateCompleted stay
                ' text(50), so only DateCreated must hold a value Access can read as a date.
                strTemp = "CREATE TABLE todo_list (ID AutoIncrement primary key,Summary text(255),Description memo,IsPublic number,importanceid number,AssignedTo number,CreatedBy number,DateCreated date,DateDue text(50),TimeDue text(50),Completed number,DateCompleted text(50),CompletedBy number,Deleted number)"
                serverCN.Execute(strTemp)

                ' The column names are lower case, as in the SQL Server version. The counter key
                ' is named id.
                strTemp = "CREATE TABLE todo_importance ( id AutoIncrement primary key, importancename text(255), ordervalue number) "
                serverCN.Execute(strTemp)

                ' Description is memo.
                strTemp = "CREATE TABLE usergroups (ID AutoIncrement primary key,GroupName text(255),Description memo,IsActive number)"
                serverCN.Execute(strTemp)

                ' Usernames, FirstName and LastName are text with no size, while Passwords and
                ' EMail are memo.
                strTemp = "CREATE TABLE users (ID AutoIncrement primary key,UserGroupID number,Usernames text,Passwords memo,IsActive number,FirstName text,LastName text,Phone text(255),Mobile text(255),EMail memo,Company text(255),Address memo,ZIPCode text(255),State text(255),Notes memo,IsCustomer number,DateCreated text(50),Deleted number,DeletedBy number)"
                serverCN.Execute(strTemp)

                ' The setting columns appear in the same order as in the SQL Server and MySQL
                ' versions, so position-based inserts line up across dialects.
                strTemp = "CREATE TABLE users_options (ID AutoIncrement primary key,UserID number,TempDirPath memo,FlushTempDir number,FirstFormToShow text(255),OutlookRefresh number,OutlookRefreshInterval text(50),SupportRefresh number,SupportRefreshInterval text(50),listviewmdi number,listviewmax number,editviewmax number,editviewmdi number,send_mail number,customer_active number,customer_partner number,customer_country text(255),customer_cat number,contacts_active number,calendar_view text(255),activities_private number,activities_type number,todo_public number,todo_completed number,leads_active number,leads_country text(255),opps_active number,opps_country text(255),reports_public number,skin_type text(255))"
                serverCN.Execute(strTemp)

                ' All four content columns are memo.
                strTemp = "CREATE TABLE mailtemplate (ID AutoIncrement primary key,UserID number,TemplateName memo,TemplateDescription memo,MailSubject memo,MailBody memo)"
                serverCN.Execute(strTemp)

                ' leads_folders keeps the same folder layout, with Query as memo.
                strTemp = "CREATE TABLE leads_folders (ID AutoIncrement primary key,ParentID number,FolderName text(255),Query memo,UseCustomQuery number,UserID number,OrderValue number)"
                serverCN.Execute(strTemp)

                ' oppertunities_folders has the same folder layout.
                strTemp = "CREATE TABLE oppertunities_folders (ID AutoIncrement primary key,ParentID number,FolderName text(255),Query memo,UseCustomQuery number,UserID number,OrderValue number)"
                serverCN.Execute(strTemp)
                ' Same layout as the other cusfieldlist tables.
                strTemp = "CREATE TABLE oppertunities_cusfieldlist (ID AutoIncrement primary key,FieldID number,ListValue text(255),OrderValue number)"
                serverCN.Execute(strTemp)

                ' The sizes match contacts_cusfields in this block.
                strTemp = "CREATE TABLE oppertunities_cusfields (ID AutoIncrement primary key,FieldName text(255),FieldCode text(255),FieldType text(50),FieldFormat text(50),FieldSize text(50),OrderValue number)"
                serverCN.Execute(strTemp)

                ' The owning column is OppID here too.
                strTemp = "CREATE TABLE oppertunities_cusfieldval (ID AutoIncrement primary key,FieldID number,ItemValue memo,OppID number)"
                serverCN.Execute(strTemp)

                ' LicenseKey is memo.
                strTemp = "CREATE TABLE dblic (ID AutoIncrement primary key,LicenseKey memo)"
                serverCN.Execute(strTemp)


                ' OperatorType, RestValue and AndOrValue are memo, so any string is accepted.
                strTemp = "CREATE TABLE supportcase_folders_rest (ID AutoIncrement primary key,FolderID number,FieldName text(255),OperatorType memo,RestValue memo,AndOrValue memo)"
                serverCN.Execute(strTemp)

                ' leads_folders_rest has the same layout as supportcase_folders_rest.
                strTemp = "CREATE TABLE leads_folders_rest (ID AutoIncrement primary key,FolderID number,FieldName text(255),OperatorType memo,RestValue memo,AndOrValue memo)"
                serverCN.Execute(strTemp)

                ' oppertunities_folders_rest has the same layout again.
                strTemp = "CREATE TABLE oppertunities_folders_rest (ID AutoIncrement primary key,FolderID number,FieldName text(255),OperatorType memo,RestValue memo,AndOrValue memo)"
                serverCN.Execute(strTemp)

                ' The link columns match the other dialects.
                strTemp = "CREATE TABLE supportcases_linked (ID AutoIncrement primary key,CaseID number,KBID number,CustomerID number,ContactID number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' Report_Query is memo, so long stored queries fit here as on SQL Server.
                strTemp = "CREATE TABLE reports (ID AutoIncrement primary key ,AssignedTo number ,Report_Title text(255) ,Report_Query memo ,Report_Type text(255) ,Report_Module text(255) ,Report_Option text(255) ,FilterDate number,FilterFromMonth text(50) ,FilterFromYear text(50) ,FilterToMonth text(50) ,FilterToYear text(50) ,FilterActive number ,FontType text(50) ,FontSize text(50) ,TotalRow number ,Deleted number ,DateCreated text(50) ,CreatedBy number)"
                serverCN.Execute(strTemp)

                ' FieldWidth and FieldAlign are text(255) strings.
                strTemp = "CREATE TABLE reports_fields (ID AutoIncrement primary key ,ReportID number ,FieldName text(255) ,FieldHeading text(255) ,FieldWidth text(255) ,FieldAlign text(255) ,IsTotalField number)"
                serverCN.Execute(strTemp)

                ' The three section flags are plain numbers with no range set by the schema.
                strTemp = "CREATE TABLE reports_sections (ID AutoIncrement primary key ,ReportID number ,SectionName text(255) ,SectionHeading text(255) ,IncTotal number ,IncChart number ,ChartPlace number)"
                serverCN.Execute(strTemp)

                ' leads_linked has the same columns as in the other dialects.
                strTemp = "CREATE TABLE leads_linked (ID AutoIncrement primary key,LeadID number,CustomerID number,ContactID number,DateCreated text(50))"
                serverCN.Execute(strTemp)

                ' TableName and FieldName are stored as text(255).
                strTemp = "CREATE TABLE dupfields_check (ID AutoIncrement primary key,TableName text(255) ,FieldName text(255) ,FieldHeading text(255) ,IsCheck number)"
                serverCN.Execute(strTemp)

                ' StartDate is text(255), and SkipWeekends a number.
                strTemp = "CREATE TABLE action_plan (ID AutoIncrement primary key ,Name text(255) ,Description text(255) ,IsActive number ,UserID number ,SkipWeekends number ,StartDate text(255) ,Deleted number)"
                serverCN.Execute(strTemp)

                ' TimeDue comes before DateDue here as well.
                strTemp = "CREATE TABLE action_plan_items (ID AutoIncrement primary key ,PlanID number ,TypeID number ,Reference text(255) ,Description text(255) ,AssignedTo number ,TimeDue text(255) ,DateDue text(255))"
                serverCN.Execute(strTemp)

            Catch ex As Exception
                ' Any exception from an Access statement arrives here. The caller receives "Error:
                ' " plus the message, and the tables created before it stay in the database.
                CreateDorvoTorDB = "Error: " & ex.Message
                ' Exiting here keeps the progress at 10, so the 40 percent update below appears
                ' only when no block failed.
                Exit Function
            End Try
        End If
        ' Reached only when no Catch ran, since each one exits first; with every flag other than 1
        ' it follows the 10 percent update directly. The function then ends without assigning its
        ' result, so the caller receives Nothing.
        frmDatabaseProgress.UpdateProgress(40, "Database Tables Created")
    End Function
End Module
