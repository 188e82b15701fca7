' Connects a desktop form to the local Outlook profile through the Outlook object model and the
' Redemption Safe* wrappers. It fills WinForms tree and list controls and copies contacts into
' frmMain's contact store. InitializeOutlook must run first, because it stores the MAPI namespace
' and user name that every other method reads; without it, their own Try blocks turn the missing
' namespace into a silent no-op. Tree nodes carry a folder EntryID in Tag and list rows carry an
' item EntryID in their second column, and the load, preview, open, move and import methods take
' those strings back as input. Per-field Try blocks let one unreadable property blank a single
' cell or value instead of aborting the whole pass.
Imports Redemption

''' <summary>
''' Holds one Outlook session per instance in the fields below, filled by InitializeOutlook and read
''' by every method. On an instance that was never initialized, objOutlookNameSpace is Nothing and
''' each call ends in its Catch block.
''' </summary>
Class modOutlookIntegration

#Region " Declarations "
    ''' <summary>
    ''' Created in InitializeOutlook, where it is used only to obtain the MAPI namespace.
    ''' </summary>
    Dim objOutlookApplication As Outlook.Application
    ''' <summary>
    ''' Every lookup goes through this namespace: GetFolderFromID, GetItemFromID and
    ''' GetDefaultFolder all resolve EntryIDs or folder constants against it.
    ''' </summary>
    Dim objOutlookNameSpace As Outlook.NameSpace
    Dim objOutlookFolders As Outlook.Folders
    ''' <summary>
    ''' Profile user name, read once through Redemption in InitializeOutlook. ListOutlookMailFolders
    ''' uses it for the root node caption, and "Unknown" or an empty value gives a generic caption.
    ''' </summary>
    Dim strUsername As String
#End Region

#Region " Functions "
    ''' <summary>
    ''' Resets the list to Details view and rebuilds its columns for one folder kind. Every layout
    ''' starts with a 20-pixel icon column and a zero-width EntryID column, so the second column of
    ''' each row is the hidden EntryID. LoadFolderInfo adds subitems in the order of these headings,
    ''' so adding, removing or reordering a heading here means changing the matching rows there.
    ''' </summary>
    Sub LoadOutlookHeadings(ByVal strType As String, ByVal objListview As ListView)
        Select Case strType
            Case "Mail"
                ' Clear removes both rows and columns, so each call starts from an empty control
                ' and columns never pile up across folder switches.
                objListview.Clear()
                objListview.View = View.Details

                objListview.Columns.Add(" ", 20, HorizontalAlignment.Left)
                ' Width 0 hides the EntryID while keeping it in each row as SubItems(1), where it
                ' can be read back to open, preview or move the item.
                objListview.Columns.Add("EntryID", 0, HorizontalAlignment.Left)
                objListview.Columns.Add("From", 150, HorizontalAlignment.Left)
                objListview.Columns.Add("Subject", 300, HorizontalAlignment.Left)
                objListview.Columns.Add("Received", 100, HorizontalAlignment.Left)
            Case "Contacts"
                objListview.Clear()
                objListview.View = View.Details

                objListview.Columns.Add(" ", 20, HorizontalAlignment.Left)
                objListview.Columns.Add("EntryID", 0, HorizontalAlignment.Left)
                objListview.Columns.Add("Full Name", 300, HorizontalAlignment.Left)
                objListview.Columns.Add("Company", 200, HorizontalAlignment.Left)
                objListview.Columns.Add("E-Mail", 200, HorizontalAlignment.Left)
                objListview.Columns.Add("Business Phone", 100, HorizontalAlignment.Left)
                objListview.Columns.Add("Business Fax", 100, HorizontalAlignment.Left)
            Case "Calendar"
                objListview.Clear()
                objListview.View = View.Details

                objListview.Columns.Add(" ", 20, HorizontalAlignment.Left)
                objListview.Columns.Add("EntryID", 0, HorizontalAlignment.Left)
                objListview.Columns.Add("Subject", 400, HorizontalAlignment.Left)
                objListview.Columns.Add("Created", 100, HorizontalAlignment.Left)
            Case "Tasks"
                objListview.Clear()
                objListview.View = View.Details

                objListview.Columns.Add(" ", 20, HorizontalAlignment.Left)
                objListview.Columns.Add("EntryID", 0, HorizontalAlignment.Left)
                objListview.Columns.Add("Subject", 400, HorizontalAlignment.Left)
                objListview.Columns.Add("Due Date", 100, HorizontalAlignment.Left)
            ' Any strType other than the four handled names lands here. This layout has an extra
            ' Read column, which shifts From, Subject and Received one position right compared
            ' with the Mail layout.
            Case Else '// Default
                objListview.Clear()
                objListview.View = View.Details

                objListview.Columns.Add(" ", 20, HorizontalAlignment.Left)
                objListview.Columns.Add("EntryID", 0, HorizontalAlignment.Left)
                objListview.Columns.Add("Read", 20, HorizontalAlignment.Left)
                objListview.Columns.Add("From", 150, HorizontalAlignment.Left)
                objListview.Columns.Add("Subject", 300, HorizontalAlignment.Left)
                objListview.Columns.Add("Received", 100, HorizontalAlignment.Left)
        End Select
    End Sub

    ''' <summary>
    ''' Connects to Outlook and caches the MAPI namespace and the profile user name in fields.
    ''' Returns True only if every step succeeds. Any exception, such as Outlook or Redemption not
    ''' being registered, returns False with the cursor restored, and the fields may then be only
    ''' partly set.
    ''' </summary>
    Function InitializeOutlook() As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor

            ' New Outlook.Application attaches to or starts Outlook; everything else in the class
            ' depends on the namespace taken from it on the next line.
            objOutlookApplication = New Outlook.Application
            objOutlookNameSpace = objOutlookApplication.GetNamespace("MAPI")

            ' Redemption's SafeCurrentUser is late bound through CreateObject, so Name is resolved
            ' at run time. Only the string is kept, so the session object is cleaned up and
            ' dropped straight after.
            Dim objRDOSession = CreateObject("Redemption.SafeCurrentUser")
            strUsername = objRDOSession.Name
            objRDOSession.Cleanup()
            objRDOSession = Nothing

            InitializeOutlook = True
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            InitializeOutlook = False
            Cursor.Current = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the tree as a single root node with one child per default folder of the current
    ''' store. Folder kinds come from the values of Redemption's rdoDefaultFolders enum, a few of
    ''' which are skipped. Each remaining value is resolved with GetDefaultFolder, and the child's
    ''' Tag receives the folder EntryID that LoadOutlookMailSubFolders and LoadFolderInfo later take
    ''' as strEntryID.
    ''' </summary>
    Sub ListOutlookMailFolders(ByVal objTreeView As TreeView)
        Dim intCount As Integer
        Dim objMAPIFolderEnum As Array

        Try
            Cursor.Current = Cursors.WaitCursor

            ' GetValues returns every defined member of the enum as an array indexed from 0, which
            ' the While loop walks one element per pass.
            objMAPIFolderEnum = System.Enum.GetValues(GetType(Redemption.rdoDefaultFolders))
            intCount = 0

            ' The outer Catch also calls EndUpdate, so a failure partway through does not leave
            ' the tree frozen after BeginUpdate.
            objTreeView.Nodes.Clear()
            objTreeView.BeginUpdate()

            ' The root caption falls back to a generic name when no user name was read; a
            ' strUsername of "Sales", for example, gives "Mailbox - Sales". Nothing also counts as
            ' empty here, because VB string comparison treats Nothing as "".
            If strUsername = "Unknown" Or strUsername = "" Then
                objTreeView.Nodes.Add("Personal Folders")
            Else
                objTreeView.Nodes.Add("Mailbox - " & strUsername)
            End If

            ' Image indexes refer to whatever ImageList the tree has been given. The root uses 9,
            ' and the children below pick theirs from the folder name.
            objTreeView.Nodes.Item(0).ImageIndex = 9
            objTreeView.Nodes.Item(0).SelectedImageIndex = 9

            ' GetLength(0) is the number of enum members. intCount is the position in that array
            ' and is advanced at the bottom of the loop on every path, skipped folders included.
            While intCount < objMAPIFolderEnum.GetLength(0)
                Dim objDefaultFolder As Outlook.MAPIFolder = Nothing
                Dim rdoDefaultFolder As Redemption.rdoDefaultFolders = objMAPIFolderEnum.GetValue(intCount)

                ' Sent, outbox, conflict, sync and failure folders never get a node; every other
                ' enum member is tried.
                Select Case rdoDefaultFolder
                    Case rdoDefaultFolders.olFolderSentMail, rdoDefaultFolders.olFolderOutbox, rdoDefaultFolders.olFolderConflicts, rdoDefaultFolders.olFolderSyncIssues
                        '// Ignore Folders
                    Case rdoDefaultFolders.olFolderLocalFailures, rdoDefaultFolders.olFolderServerFailures
                        '// Ignore Folders
                    Case Else
                        ' Each folder is resolved in its own Try. A folder kind the store lacks
                        ' throws here and is left out, while the loop goes on to the next enum
                        ' value.
                        Try
                            rdoDefaultFolder = objMAPIFolderEnum.GetValue(intCount)

                            ' The Redemption enum value is passed straight to Outlook's
                            ' GetDefaultFolder, so its numeric value is what selects the folder.
                            objDefaultFolder = objOutlookNameSpace.GetDefaultFolder(rdoDefaultFolder)
                            If objDefaultFolder.DefaultItemType <> Outlook.OlItemType.olMailItem And objDefaultFolder.DefaultItemType <> Outlook.OlItemType.olContactItem Then
                            End If

                            ' The node text is the folder's display name and the Tag is its
                            ' EntryID, which lets later calls fetch the folder again with
                            ' GetFolderFromID.
                            Dim nodDefaultFolder As TreeNode = objTreeView.Nodes.Item(0).Nodes.Add(objDefaultFolder.Name)
                            nodDefaultFolder.Tag = objDefaultFolder.EntryID

                            ' Icons are chosen by exact English display name. A folder whose name
                            ' differs, such as a renamed or localised one, gets the generic icon
                            ' 1.
                            Select Case objDefaultFolder.Name
                                Case "Inbox"
                                    nodDefaultFolder.ImageIndex = 6
                                    nodDefaultFolder.SelectedImageIndex = 6
                                Case "Outbox"
                                    nodDefaultFolder.ImageIndex = 11
                                    nodDefaultFolder.SelectedImageIndex = 11
                                Case "Drafts"
                                    nodDefaultFolder.ImageIndex = 3
                                    nodDefaultFolder.SelectedImageIndex = 3
                                Case "Deleted Items"
                                    nodDefaultFolder.ImageIndex = 2
                                    nodDefaultFolder.SelectedImageIndex = 2
                                Case "Junk E-mail"
                                    nodDefaultFolder.ImageIndex = 7
                                    nodDefaultFolder.SelectedImageIndex = 7
                                Case "Sent Items"
                                    nodDefaultFolder.ImageIndex = 13
                                    nodDefaultFolder.SelectedImageIndex = 13
                                Case Else
                                    nodDefaultFolder.ImageIndex = 1
                                    nodDefaultFolder.SelectedImageIndex = 1
                            End Select
                        Catch ex As Exception

                        End Try
                End Select
                ' Interlocked.Increment advances intCount by one, moving the loop to the next enum
                ' member; the value Math.Min computes is discarded.
                Math.Min(Threading.Interlocked.Increment(intCount), intCount - 1)
            End While

            objTreeView.EndUpdate()
            ' ExpandAll shows the root's children at once. Subfolders are not loaded yet, so only
            ' one level appears below the root.
            objTreeView.ExpandAll()
            intCount = 0
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            objTreeView.EndUpdate()
            objTreeView.ExpandAll()
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads the direct subfolders of the folder named by strEntryID as children of
    ''' objSelectedNode, at most once per node. A node that already has children returns at once, so
    ''' a second selection costs nothing but never picks up folders created since. Each child gets
    ''' the generic icon 1 and its own EntryID in Tag, so it can be expanded the same way.
    ''' </summary>
    Sub LoadOutlookMailSubFolders(ByVal strEntryID As String, ByVal objTreeview As TreeView, ByVal objSelectedNode As TreeNode, ByVal objProgressbar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar)
        Dim objOutlookFolders As Outlook.MAPIFolder = Nothing
        Dim intCount As Integer = 0

        ' This check makes the load lazy: a node filled once keeps its children, while a folder
        ' with no subfolders stays childless and is queried again each time.
        If objSelectedNode.Nodes.Count > 0 Then
            '// Do nothing
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor

            objSelectedNode.Nodes.Clear()

            ' An EntryID that does not resolve throws here, and the Catch just restores the
            ' cursor, leaving the node empty.
            objOutlookFolders = objOutlookNameSpace.GetFolderFromID(strEntryID)

            objProgressbar.Minimum = 0
            ' Maximum equals the subfolder count and intCount reaches that value on the last pass,
            ' so the bar ends full. With no subfolders, Minimum and Maximum are both 0 and the
            ' loop body never runs.
            objProgressbar.Maximum = objOutlookFolders.Folders.Count

            ' The collection is evaluated once when the loop starts, so reusing objOutlookFolders
            ' as the loop variable, and reassigning it inside, does not change what is enumerated.
            For Each objOutlookFolders In objOutlookFolders.Folders
                Dim nodMyTreeNode As TreeNode

                ' Each subfolder is fetched again by its EntryID through the namespace before its
                ' name and EntryID are read.
                objOutlookFolders = objOutlookNameSpace.GetFolderFromID(objOutlookFolders.EntryID)

                nodMyTreeNode = objSelectedNode.Nodes.Add(objOutlookFolders.Name)
                nodMyTreeNode.Tag = objOutlookFolders.EntryID
                nodMyTreeNode.ImageIndex = 1
                nodMyTreeNode.SelectedImageIndex = 1
                nodMyTreeNode = Nothing

                intCount = intCount + 1
                objProgressbar.Value = intCount
                objProgressbar.Refresh()
            Next

            objOutlookFolders = Nothing
            intCount = 0
            Cursor.Current = Cursors.Default
        Catch ex As System.Exception
            objOutlookFolders = Nothing
            intCount = 0
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills objListview with one row per item in the folder named by strEntryID, using the column
    ''' layout LoadOutlookHeadings sets for that folder's name. Each row holds an icon, the hidden
    ''' EntryID and then the fields of its layout, read through the matching Redemption Safe*
    ''' wrapper where one is used. Missing fields become a single space so later columns stay in
    ''' place.
    ''' </summary>
    Sub LoadFolderInfo(ByVal strEntryID As String, ByVal objListview As ListView, ByVal objProgressbar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar)
        Dim objOutlookFolders As Outlook.MAPIFolder = Nothing
        Dim intCount As Integer = 0
        Dim objOutlookItem As Object = Nothing
        Dim objOutlookListViewItem As ListViewItem

        Try
            Cursor.Current = Cursors.WaitCursor

            objOutlookFolders = objOutlookNameSpace.GetFolderFromID(strEntryID)

            ' The layout is picked from the folder's display name, so only folders named exactly
            ' Calendar, Contacts or Tasks get those layouts. Any other folder, including a renamed
            ' calendar, gets the Mail columns. The same names decide the row format in the loop
            ' below, which keeps headings and rows in step.
            Select Case objOutlookFolders.Name
                Case "Calendar"
                    ' Headings are written to frmOutlookIntegration.lvwItems while rows go to
                    ' objListview, so the two must be the same control for the columns to match
                    ' the rows.
                    Call LoadOutlookHeadings("Calendar", frmOutlookIntegration.lvwItems)
                Case "Contacts"
                    Call LoadOutlookHeadings("Contacts", frmOutlookIntegration.lvwItems)
                Case "Tasks"
                    Call LoadOutlookHeadings("Tasks", frmOutlookIntegration.lvwItems)
                Case Else
                    Call LoadOutlookHeadings("Mail", frmOutlookIntegration.lvwItems)
            End Select

            objProgressbar.Minimum = 0
            objProgressbar.Maximum = objOutlookFolders.Items.Count

            ' Above 1000 items the user is asked first. Any answer but Yes returns before the list
            ' is cleared, so the rows of the previously shown folder stay on screen.
            If objOutlookFolders.Items.Count > 1000 Then
                If MsgBox("The folders contains " & objOutlookFolders.Items.Count & " items and may take long to load." & vbNewLine & _
                          "Would you like to proceed?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Proceed...") <> MsgBoxResult.Yes Then
                    objOutlookFolders = Nothing
                    objOutlookItem = Nothing
                    intCount = 0
                    Exit Sub
                End If
            End If

            objListview.Items.Clear()
            ' Removing the sorter keeps rows in folder order and stops the list re-sorting on each
            ' Add. BeginUpdate and hiding the control avoid a repaint per row, and both are undone
            ' on the success and the failure path.
            objListview.ListViewItemSorter = Nothing
            objListview.BeginUpdate()
            objListview.Visible = False

            ' The four wrappers are created once per call and re-pointed at each item through
            ' their Item property, rather than being created per item.
            Dim objMail = CreateObject("Redemption.SafeMailItem")
            Dim objMeeting = CreateObject("Redemption.SafeMeetingItem")
            Dim objContact = CreateObject("Redemption.SafeContactItem")
            Dim objTask = CreateObject("Redemption.SafeTaskItem")

            ' Every item takes one of four paths. The Calendar, Contacts and Tasks cases each jump
            ' to GetNextItem, so the mail code after the Select runs only for other folders.
            For Each objOutlookItem In objOutlookFolders.Items
                Select Case objOutlookFolders.Name
                    Case "Calendar"
                        ' Setting Item binds the wrapper to this item, so Subject and CreationTime
                        ' below are read from it.
                        objMeeting.Item = objOutlookItem

                        objOutlookListViewItem = objListview.Items.Add("")
                        ' Row text stays empty and the EntryID goes into the first subitem, which
                        ' the zero-width EntryID column hides.
                        objOutlookListViewItem.SubItems.Add(objOutlookItem.EntryID)
                        objOutlookListViewItem.ImageIndex = 15

                        Try
                            ' Each field has its own Try, so an item lacking one value still
                            ' yields a full row with a space in that cell. Without it, the
                            ' exception would reach the outer Catch and end the whole load.
                            objOutlookListViewItem.SubItems.Add(objMeeting.Subject.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        Try
                            objOutlookListViewItem.SubItems.Add(objMeeting.CreationTime.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        '// Next item
                        GoTo GetNextItem
                    Case "Contacts"
                        objContact.Item = objOutlookItem

                        objOutlookListViewItem = objListview.Items.Add("")
                        objOutlookListViewItem.SubItems.Add(objOutlookItem.EntryID)
                        objOutlookListViewItem.ImageIndex = 14

                        Try
                            objOutlookListViewItem.SubItems.Add(objContact.FullName.ToString)
                        Catch ex As Exception
                            ' A contact without a readable full name is shown as "Unknown /
                            ' Group", which keeps its row in the list.
                            objOutlookListViewItem.SubItems.Add("Unknown / Group")
                        End Try

                        Try
                            objOutlookListViewItem.SubItems.Add(objContact.CompanyName.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        Try
                            objOutlookListViewItem.SubItems.Add(objContact.Email1Address.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        Try
                            objOutlookListViewItem.SubItems.Add(objContact.BusinessTelephoneNumber.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        Try
                            objOutlookListViewItem.SubItems.Add(objContact.BusinessFaxNumber.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        '// Next item
                        GoTo GetNextItem
                    Case "Tasks"
                        objTask.Item = objOutlookItem

                        objOutlookListViewItem = objListview.Items.Add("")
                        objOutlookListViewItem.SubItems.Add(objOutlookItem.EntryID)
                        objOutlookListViewItem.ImageIndex = 16

                        Try
                            objOutlookListViewItem.SubItems.Add(objTask.Subject.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        Try
                            objOutlookListViewItem.SubItems.Add(objTask.DueDate.ToString)
                        Catch ex As Exception
                            objOutlookListViewItem.SubItems.Add(" ")
                        End Try

                        '// Next item
                        GoTo GetNextItem
                End Select

                ' Reached only when the folder name matched none of the three cases above. These
                ' cells fill the Mail layout's From, Subject and Received columns, in that order.
                objMail.Item = objOutlookItem

                objOutlookListViewItem = objListview.Items.Add("")
                objOutlookListViewItem.SubItems.Add(objOutlookItem.EntryID)

                ' UnRead is late bound, so an item that lacks it throws into the outer Catch,
                ' ending the load with the rows added so far still shown. Unread items get icon 4,
                ' read ones icon 10.
                If objOutlookItem.UnRead = True Then
                    objOutlookListViewItem.ImageIndex = 4
                Else
                    objOutlookListViewItem.ImageIndex = 10
                End If

                Try
                    ' The sender falls back in two steps, display name, then address, then a
                    ' space, so the From cell always gets a value.
                    objOutlookListViewItem.SubItems.Add(objMail.SenderName.ToString)
                Catch ex As Exception
                    Try
                        objOutlookListViewItem.SubItems.Add(objMail.SenderEmailAddress.ToString)
                    Catch ex1 As Exception
                        objOutlookListViewItem.SubItems.Add(" ")
                    End Try
                End Try

                Try
                    ' Subject and ReceivedTime are read late bound from the Outlook item itself,
                    ' not the wrapper; the Try around each turns a missing value into a space.
                    objOutlookListViewItem.SubItems.Add(objOutlookItem.Subject.ToString)
                Catch ex As Exception
                    objOutlookListViewItem.SubItems.Add(" ")
                End Try

                Try
                    objOutlookListViewItem.SubItems.Add(objOutlookItem.ReceivedTime.ToString)
                Catch ex As Exception
                    objOutlookListViewItem.SubItems.Add(" ")
                End Try

GetNextItem:
                intCount = intCount + 1
                objProgressbar.Value = intCount
                objProgressbar.Refresh()
            Next

            objListview.EndUpdate()
            objListview.Visible = True

            objOutlookFolders = Nothing
            objOutlookItem = Nothing
            intCount = 0

            objMail = Nothing
            objMeeting = Nothing
            objContact = Nothing
            objTask = Nothing

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' The failure path restores painting and visibility and keeps whatever rows were added
            ' before the error.
            objListview.EndUpdate()
            objListview.Visible = True

            objOutlookFolders = Nothing
            objOutlookItem = Nothing
            intCount = 0
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the item with the given EntryID in Outlook's own window through Display. An empty or
    ''' stale EntryID throws at GetItemFromID and the Catch ignores it, so nothing opens and no
    ''' message is shown.
    ''' </summary>
    Sub OpenOutlookItem(ByVal strEntryID As String)
        Dim objOutlookFolder As Redemption.MAPIFolder = Nothing
        Dim objOutlookItem As Object

        Try
            objOutlookItem = objOutlookNameSpace.GetItemFromID(strEntryID)
            objOutlookItem.Display()

            objOutlookFolder = Nothing
            objOutlookItem = Nothing
        Catch ex As Exception
            objOutlookFolder = Nothing
            objOutlookItem = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills a set of preview controls for one mail item found by EntryID. The Outlook object
    ''' supplies the subject and sent time, while sender, recipient, Cc and body are read through a
    ''' Redemption SafeMailItem wrapper. The subject label's Tag keeps the EntryID, so the label
    ''' carries the identity of the previewed item.
    ''' </summary>
    Sub PreviewOutlookItem(ByVal strEntryID As String, ByVal objSubject As Label, ByVal objFrom As Label, ByVal objStatus As Infragistics.Win.Misc.UltraLabel, ByVal objTo As Label, ByVal objCC As Label, ByVal objBody As TextBox)
        Dim objOutlookFolder As Outlook.MAPIFolder = Nothing
        Dim objOutlookEmail As Outlook.MailItem
        Dim objOutlookMail = CreateObject("Redemption.SafeMailItem")

        Try
            Cursor.Current = Cursors.WaitCursor

            ' The result is assigned to a MailItem variable, so an item of another kind, such as a
            ' contact or appointment, fails here and the Catch leaves every control as it was.
            objOutlookEmail = objOutlookNameSpace.GetItemFromID(strEntryID)

            objOutlookMail.Item = objOutlookEmail

            objSubject.Text = objOutlookEmail.Subject.ToString
            objSubject.Tag = strEntryID

            Try
                ' From shows the display name followed by the address in square brackets, while
                ' Tag holds only the address. If a read throws, the Catch falls back to the bare
                ' address; a failure there reaches the outer Catch and leaves the remaining labels
                ' unchanged.
                objFrom.Text = objOutlookMail.SenderName.ToString & " [ " & objOutlookMail.SenderEmailAddress.ToString & " ]"
                objFrom.Tag = objOutlookMail.SenderEmailAddress.ToString
            Catch ex As Exception
                objFrom.Text = objOutlookMail.SenderEmailAddress.ToString
                objFrom.Tag = objOutlookMail.SenderEmailAddress.ToString
            End Try

            ' SentOn is a date turned into text by concatenation, so its format follows the
            ' current culture.
            objStatus.Text = "Sent on " & objOutlookEmail.SentOn

            Try
                ' ReceivedByName and CC each get their own Try, so a missing value leaves just the
                ' prefix, such as "To: ", instead of stopping the preview.
                objTo.Text = "To: " & objOutlookMail.ReceivedByName.ToString
            Catch ex As Exception
                objTo.Text = "To: "
            End Try

            Try
                objCC.Text = "Cc: " & objOutlookMail.CC.ToString
            Catch ex As Exception
                objCC.Text = "Cc: "
            End Try

            '// Memo box
            objBody.Text = objOutlookMail.Body.ToString

            objOutlookFolder = Nothing
            objOutlookEmail = Nothing
            objOutlookMail = Nothing

            Cursor.Current = Cursors.Default
        Catch ex As Exception
            objOutlookFolder = Nothing
            objOutlookEmail = Nothing
            objOutlookMail = Nothing
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Moves the mail item to the target folder, both given by EntryID. Empty IDs return before any
    ''' Outlook call. A lookup failure, or an item that is not a MailItem, throws inside the Try and
    ''' nothing is moved, with no message shown.
    ''' </summary>
    Sub MoveMailItemToFolder(ByVal strMailEntryID As String, ByVal strFolderEntryID As String)
        If strMailEntryID = "" Or strFolderEntryID = "" Then
            Exit Sub
        End If

        Dim objOutlookFolder As Outlook.MAPIFolder = Nothing
        Dim objOutlookMail As Outlook.MailItem
        Dim objMail = CreateObject("Redemption.SafeMailItem")

        Try
            objOutlookFolder = objOutlookNameSpace.GetFolderFromID(strFolderEntryID)
            objOutlookMail = objOutlookNameSpace.GetItemFromID(strMailEntryID)

            ' Outlook's Move performs the transfer; no list row or tree node is updated here.
            objOutlookMail.Move(objOutlookFolder)

            objOutlookFolder = Nothing
            objOutlookMail = Nothing
            objMail = Nothing
        Catch ex As Exception
            objOutlookFolder = Nothing
            objOutlookMail = Nothing
            objMail = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Copies Outlook contacts into frmMain's contact store: either the single item given by
    ''' strSingleContactID or, when that is empty, every item in the folder given by
    ''' strOutlookFolderEnrtyID. Both branches run the same per-contact steps: read fields with
    ''' blank defaults, skip entries without a first name, ask about duplicates, look up account,
    ''' lead and opportunity links by e-mail, then call frmMain.Contacts.AddContact.
    ''' </summary>
    Sub ImportContacts(ByVal strOutlookFolderEnrtyID As String, ByVal strSingleContactID As String, ByVal objProgressbar As Infragistics.Win.UltraWinProgressBar.UltraProgressBar)
        Dim objOutlookFolders As Outlook.MAPIFolder = Nothing
        Dim intCount As Integer = 0
        Dim objOutlookItem As Object
        Dim objOutlookContact = CreateObject("Redemption.SafeContactItem")
        Dim strAddress As String
        Dim strCompany As String
        Dim strCountry As String
        Dim strEmail As String
        Dim strFax As String
        Dim strFirstName As String
        Dim strLastName As String
        Dim strMobile As String
        Dim strPhone As String
        Dim strPostalCode As String
        Dim strState As String
        Dim strTitle As String
        Dim strContactMatched As String
        Dim intAccountID As Integer
        Dim intLeadID As Integer
        Dim intOppID As Integer
        Dim intCheckAddContact As Integer
        Dim intContinue As Integer

        ' String comparison with > "" is True for any non-empty ID; an empty string or Nothing
        ' selects the whole-folder branch.
        If strSingleContactID > "" Then
            Try
                objProgressbar.Minimum = 0
                ' Single mode has exactly one step, so a Maximum of 1 lets the bar show full after
                ' that item.
                objProgressbar.Maximum = 1

                Cursor.Current = Cursors.WaitCursor

                objOutlookItem = objOutlookNameSpace.GetItemFromID(strSingleContactID)
                objOutlookContact.Item = objOutlookItem

                Try
                    ' Every field read has its own Try defaulting to "", so a property the item
                    ' lacks blanks only that value instead of skipping the contact.
                    strTitle = objOutlookContact.Title.ToString
                Catch ex As Exception
                    strTitle = ""
                End Try

                Try
                    strFirstName = objOutlookContact.FirstName.ToString
                Catch ex As Exception
                    strFirstName = ""
                End Try

                Try
                    strLastName = objOutlookContact.LastName.ToString
                Catch ex As Exception
                    strLastName = ""
                End Try

                Try
                    strPhone = objOutlookContact.BusinessTelephoneNumber.ToString
                Catch ex As Exception
                    strPhone = ""
                End Try

                Try
                    strFax = objOutlookContact.BusinessFaxNumber.ToString
                Catch ex As Exception
                    strFax = ""
                End Try

                Try
                    strMobile = objOutlookContact.MobileTelephoneNumber.ToString
                Catch ex As Exception
                    strMobile = ""
                End Try

                Try
                    strEmail = objOutlookContact.Email1Address.ToString
                Catch ex As Exception
                    strEmail = ""
                End Try

                Try
                    strCompany = objOutlookContact.CompanyName.ToString
                Catch ex As Exception
                    strCompany = ""
                End Try

                Try
                    ' Street, city and country are joined into one three-line text. If any of the
                    ' three reads throws, the whole address is blank rather than partial.
                    strAddress = objOutlookContact.BusinessAddress.ToString & vbNewLine & _
                                 objOutlookContact.BusinessAddressCity.ToString & vbNewLine & _
                                 objOutlookContact.BusinessAddressCountry.ToString
                Catch ex As Exception
                    strAddress = ""
                End Try

                Try
                    strPostalCode = objOutlookContact.BusinessAddressPostalCode.ToString
                Catch ex As Exception
                    strPostalCode = ""
                End Try

                Try
                    strState = objOutlookContact.BusinessAddressState.ToString
                Catch ex As Exception
                    strState = ""
                End Try

                Try
                    ' Country is always an empty string here; the country name reaches AddContact
                    ' only as the last line of strAddress.
                    strCountry = ""
                Catch ex As Exception
                    strCountry = ""
                End Try

                ' A contact with no readable first name is skipped entirely, with no duplicate
                ' check and no save, though the progress bar still advances.
                If strFirstName > "" Then
                    ' The link IDs start at 0 and stay 0 whenever no e-mail is present or a lookup
                    ' fails.
                    intOppID = 0
                    intLeadID = 0
                    intAccountID = 0
                    intContinue = 1

                    '// Check for duplicate contacts
                    strContactMatched = frmMain.Contacts.CheckContactsDuplicateData(strFirstName, strLastName, strEmail, strAddress, _
                                                                                    strPhone, strFax, strMobile, strCompany)

                    '// If contact is matched beign member asked whether or not to add the duplicate contact
                    If strContactMatched > "" Then
                        ' CheckContactsDuplicateData returns text naming the matching fields,
                        ' empty when none match. On a match the user sees those fields and the
                        ' contact's name, and only No cancels the save for this contact.
                        If MsgBox("Duplicate values have been found in the following field(s): " & vbNewLine & vbNewLine & _
                                  strContactMatched & vbNewLine & vbNewLine & _
                                  "Contact: " & strFirstName & ", " & strLastName & vbNewLine & vbNewLine & _
                                  "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                  "Duplicate Values") = MsgBoxResult.No Then
                            intContinue = 0
                        End If
                    End If

                    If intContinue = 1 Then
                        '// Get link data
                        If strEmail > "" Then
                            Try
                                Dim strIDTypes As String
                                Dim strTypeArray() As String

                                ' Each lookup returns text that is split on ":", with its first
                                ' part converted by CInt; "12:abc", for example, sets intAccountID
                                ' to 12. An empty or non-numeric first part makes CInt throw and
                                ' the ID stays 0. A result without a colon still sets the ID
                                ' before clearing element 1 throws.
                                strIDTypes = frmMain.Accounts.SearchForAccountID(strEmail)
                                strTypeArray = Split(strIDTypes, ":")

                                intAccountID = CInt(strTypeArray(0))

                                strIDTypes = ""
                                strTypeArray(0) = ""
                                strTypeArray(1) = ""
                            Catch ex As Exception
                            End Try

                            Try
                                Dim strIDTypes As String
                                Dim strTypeArray() As String

                                ' The lead and opportunity lookups follow the same pattern in
                                ' their own Try blocks, so a failure in one leaves the others
                                ' unaffected.
                                strIDTypes = frmMain.Sales.SearchForLeadID(strEmail)
                                strTypeArray = Split(strIDTypes, ":")

                                intLeadID = CInt(strTypeArray(0))

                                strIDTypes = ""
                                strTypeArray(0) = ""
                                strTypeArray(1) = ""
                            Catch ex As Exception
                            End Try

                            Try
                                Dim strIDTypes As String
                                Dim strTypeArray() As String

                                strIDTypes = frmMain.Sales.SearchForOppID(strEmail)
                                strTypeArray = Split(strIDTypes, ":")

                                intOppID = CInt(strTypeArray(0))

                                strIDTypes = ""
                                strTypeArray(0) = ""
                                strTypeArray(1) = ""
                            Catch ex As Exception
                            End Try
                        End If

                        ' The current user's ID is passed twice, and the numeric arguments 0, 1,
                        ' 1, 0 and 0 are the same for every imported contact.
                        intCheckAddContact = frmMain.Contacts.AddContact(0, frmMain.intCurrentUserID, strTitle, strFirstName, strLastName, strPhone, strFax, _
                                                                         strMobile, strEmail, strCompany, strAddress, strCountry, 1, 1, 0, intAccountID, _
                                                                         intOppID, strPostalCode, 0, frmMain.intCurrentUserID, strState, intLeadID)

                        If intCheckAddContact <> 0 Then
                            '// Error occurred...
                        End If
                    End If
                End If

                ' intCount reaches 1 to match Maximum, then is reset to 0 before leaving.
                intCount = intCount + 1
                objProgressbar.Value = intCount
                objProgressbar.Refresh()

                objOutlookItem = Nothing
                intCount = 0

                Cursor.Current = Cursors.Default
            Catch ex As Exception
                objOutlookItem = Nothing
                intCount = 0
                Cursor.Current = Cursors.Default
            End Try
        Else
            Try
                Cursor.Current = Cursors.WaitCursor

                ' An EntryID that does not resolve throws here, and the outer Catch restores the
                ' cursor without importing anything.
                objOutlookFolders = objOutlookNameSpace.GetFolderFromID(strOutlookFolderEnrtyID)

                objProgressbar.Minimum = 0
                objProgressbar.Maximum = objOutlookFolders.Items.Count

                ' Same 1000-item prompt as in LoadFolderInfo; declining returns before any contact
                ' is read or saved.
                If objOutlookFolders.Items.Count > 1000 Then
                    If MsgBox("The folders contains " & objOutlookFolders.Items.Count & " items and may take long to import into DorvoTor." & vbNewLine & _
                              "Would you like to proceed?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Proceed...") <> MsgBoxResult.Yes Then
                        objOutlookFolders = Nothing
                        objOutlookItem = Nothing
                        intCount = 0
                        Exit Sub
                    End If
                End If

                ' The SafeContactItem wrapper is created once per call and re-pointed at each
                ' item. Any item whose FirstName read throws ends up with an empty first name and
                ' is skipped at the check below.
                For Each objOutlookItem In objOutlookFolders.Items
                    objOutlookContact.Item = objOutlookItem

                    Try
                        strTitle = objOutlookContact.Title.ToString
                    Catch ex As Exception
                        strTitle = ""
                    End Try

                    Try
                        strFirstName = objOutlookContact.FirstName.ToString
                    Catch ex As Exception
                        strFirstName = ""
                    End Try

                    Try
                        strLastName = objOutlookContact.LastName.ToString
                    Catch ex As Exception
                        strLastName = ""
                    End Try

                    Try
                        strPhone = objOutlookContact.BusinessTelephoneNumber.ToString
                    Catch ex As Exception
                        strPhone = ""
                    End Try

                    Try
                        strFax = objOutlookContact.BusinessFaxNumber.ToString
                    Catch ex As Exception
                        strFax = ""
                    End Try

                    Try
                        strMobile = objOutlookContact.MobileTelephoneNumber.ToString
                    Catch ex As Exception
                        strMobile = ""
                    End Try

                    Try
                        strEmail = objOutlookContact.Email1Address.ToString
                    Catch ex As Exception
                        strEmail = ""
                    End Try

                    Try
                        strCompany = objOutlookContact.CompanyName.ToString
                    Catch ex As Exception
                        strCompany = ""
                    End Try

                    Try
                        strAddress = objOutlookContact.BusinessAddress.ToString & vbNewLine & _
                                     objOutlookContact.BusinessAddressCity.ToString & vbNewLine & _
                                     objOutlookContact.BusinessAddressCountry.ToString
                    Catch ex As Exception
                        strAddress = ""
                    End Try

                    Try
                        strPostalCode = objOutlookContact.BusinessAddressPostalCode.ToString
                    Catch ex As Exception
                        strPostalCode = ""
                    End Try

                    Try
                        strState = objOutlookContact.BusinessAddressState.ToString
                    Catch ex As Exception
                        strState = ""
                    End Try

                    Try
                        strCountry = ""
                    Catch ex As Exception
                        strCountry = ""
                    End Try

                    ' Same rules as the single-contact branch: no first name means no save, and
                    ' the duplicate prompt can cancel just this contact while the loop continues.
                    If strFirstName > "" Then
                        ' Resetting the link IDs for each contact stops an account, lead or
                        ' opportunity found for the previous contact from attaching to this one
                        ' when its lookups fail or it has no e-mail.
                        intOppID = 0
                        intLeadID = 0
                        intAccountID = 0
                        intContinue = 1

                        '// Check for duplicate contacts
                        strContactMatched = frmMain.Contacts.CheckContactsDuplicateData(strFirstName, strLastName, strEmail, strAddress, _
                                                                                        strPhone, strFax, strMobile, strCompany)

                        '// If contact is matched beign member asked whether or not to add the duplicate contact
                        If strContactMatched > "" Then
                            If MsgBox("Duplicate values have been found in the following field(s): " & vbNewLine & vbNewLine & _
                                      strContactMatched & vbNewLine & vbNewLine & _
                                      "Contact: " & strFirstName & ", " & strLastName & vbNewLine & vbNewLine & _
                                      "Would you like to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, _
                                      "Duplicate Values") = MsgBoxResult.No Then
                                intContinue = 0
                            End If
                        End If

                        If intContinue = 1 Then
                            '// Get link data
                            If strEmail > "" Then
                                ' Same ":"-split lookups as in the single branch; each failure
                                ' leaves only its own ID at 0.
                                Try
                                    Dim strIDTypes As String
                                    Dim strTypeArray() As String

                                    strIDTypes = frmMain.Accounts.SearchForAccountID(strEmail)
                                    strTypeArray = Split(strIDTypes, ":")

                                    intAccountID = CInt(strTypeArray(0))

                                    strIDTypes = ""
                                    strTypeArray(0) = ""
                                    strTypeArray(1) = ""
                                Catch ex As Exception
                                End Try

                                Try
                                    Dim strIDTypes As String
                                    Dim strTypeArray() As String

                                    strIDTypes = frmMain.Sales.SearchForLeadID(strEmail)
                                    strTypeArray = Split(strIDTypes, ":")

                                    intLeadID = CInt(strTypeArray(0))

                                    strIDTypes = ""
                                    strTypeArray(0) = ""
                                    strTypeArray(1) = ""
                                Catch ex As Exception
                                End Try

                                Try
                                    Dim strIDTypes As String
                                    Dim strTypeArray() As String

                                    strIDTypes = frmMain.Sales.SearchForOppID(strEmail)
                                    strTypeArray = Split(strIDTypes, ":")

                                    intOppID = CInt(strTypeArray(0))

                                    strIDTypes = ""
                                    strTypeArray(0) = ""
                                    strTypeArray(1) = ""
                                Catch ex As Exception
                                End Try
                            End If

                            ' Each accepted contact is saved at once, so cancelling a later prompt
                            ' does not undo contacts already added. An exception here reaches the
                            ' outer Catch and stops the rest of the folder.
                            intCheckAddContact = frmMain.Contacts.AddContact(0, frmMain.intCurrentUserID, strTitle, strFirstName, strLastName, strPhone, strFax, _
                                                                             strMobile, strEmail, strCompany, strAddress, strCountry, 1, 1, 0, intAccountID, _
                                                                             intOppID, strPostalCode, 0, frmMain.intCurrentUserID, strState, intLeadID)

                            If intCheckAddContact <> 0 Then
                                '// Error occurred...
                            End If
                        End If
                    End If

                    ' Counted for every item, saved or skipped, so the bar reaches Items.Count
                    ' after the last one.
                    intCount = intCount + 1
                    objProgressbar.Value = intCount
                    objProgressbar.Refresh()
                Next

                objOutlookFolders = Nothing
                objOutlookItem = Nothing
                intCount = 0
                objOutlookContact = Nothing
                Cursor.Current = Cursors.Default
            Catch ex As Exception
                ' On failure, contacts already saved stay saved; only the cursor and the locals
                ' are reset.
                objOutlookFolders = Nothing
                objOutlookItem = Nothing
                intCount = 0
                Cursor.Current = Cursors.Default
            End Try
        End If
    End Sub
#End Region

End Class
