Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Serialization.Formatters
Imports WelraNex
Imports Infragistics.Win
''' <summary>
''' Main MDI window of the client. It holds one remoting proxy per server object, the connection
''' settings, the MDI and default-value options, and the signed-in user's id, and it opens child
''' forms from the toolbar. Init must succeed before any proxy field is used. intCurrentUserID is 0
''' until a user signs in through frmLogin, and several toolbar keys and ItemPermission check for
''' that 0.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' These proxy fields stay Nothing until Init assigns them. Every remote call, such as
    ''' Common.ClientDisconnect in FormClosing or Users.RequestUserSecurity in ItemPermission, goes
    ''' through the object stored here, so calling those members before a successful Init raises
    ''' NullReferenceException.
    ''' </summary>
    Public Common As Common
    Public Users As Users
    Public Activities As Activities
    Public Accounts As Accounts
    Public Contacts As Contacts
    Public Sales As Sales
    Public Knowledgebase As Knowledgebase
    Public Products As Products
    Public CustomerService As CustomerService
    Public ToDo As ToDo
    Public AdminCustom As AdminCustom
    Public EMail As EMail
    Public Reports As Reports
    'Global Strings
    Public strServerIP As String
    Public strServerPort As String
    ''' <summary>
    ''' SetChannel builds Channel and its two formatter providers, and Init registers it. The props
    ''' table is shared and reused: each SetChannel call overwrites its "port" and "name" entries
    ''' rather than adding new ones.
    ''' </summary>
    Public Channel As TcpChannel
    Public serverProv As BinaryServerFormatterSinkProvider
    Public clientProv As BinaryClientFormatterSinkProvider
    Public props As System.Collections.IDictionary = New System.Collections.Hashtable
    ''' <summary>
    ''' Init sets intInitSuccess to 1 only after every proxy is assigned and non-Nothing. It sets 0
    ''' on any exception or on the first Nothing proxy, so any other value means Init has not
    ''' finished.
    ''' </summary>
    Public intInitSuccess As Integer
    ''' <summary>
    ''' A value of 0 means nobody is signed in. ItemPermission returns 0 for it, and Log Out resets
    ''' the field to 0.
    ''' </summary>
    Public intCurrentUserID As Integer
    Public strTempFilePath As String
    Public intTempFilePathFlush As Integer
    ''' <summary>
    ''' The ListView flags control the list forms opened from the toolbar, and the EditView flags
    ''' control frmImportCSV. A value of 1 makes the form an MDI child (the MDI flags) or maximizes
    ''' it (the MAX flags); any other value leaves that setting unchanged.
    ''' </summary>
    Public intListViewMDI As Integer
    Public intEditViewMDI As Integer
    Public intListViewMAX As Integer
    Public intEditViewMAX As Integer
    'Default Fields
    Public strFirstForm As String
    Public intDEFSendMail As Integer
    Public intDEFACCActive As Integer
    Public intDEFACCPartner As Integer
    Public strDEFACCCountry As String
    Public intDEFACCCatID As Integer
    Public intDEFCONActive As Integer
    Public strDEFCALView As String
    Public intDEFACTPrivate As Integer
    Public intDEFACTTypeID As Integer
    Public intDEFTODOPublic As Integer
    Public intDEFTODOCompleted As Integer
    Public intDEFLEDActive As Integer
    Public strDEFLEDCountry As String
    Public intDEFOPPActive As Integer
    Public strDEFOPPCountry As String
    Public intDEFREPPublic As Integer
    'Utility Variables
    Public dtsSecurity As DataSet

    ''' <summary>
    ''' Application.Exit raises FormClosing on this form with CloseReason.ApplicationExitCall, so
    ''' the closing handler disconnects from the server but does not call Exit a second time.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' LayoutMdi rearranges the MDI child forms. The parameter
        ' specifies one of four possible arrangements.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    ''' <summary>
    ''' MdiChildren returns an array copy of the children, so closing forms inside the loop does not
    ''' disturb the enumeration.
    ''' </summary>
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Close all child forms of the parent.
        Dim ChildForm As Form
        For Each ChildForm In Me.MdiChildren
            ChildForm.Close()
        Next

    End Sub

    ''' <summary>
    ''' Runs on every close of the main window, including the Exit menu, the "Exit" toolbar tool and
    ''' the window's close box. It drops the cached security DataSet so ItemPermission would fetch
    ''' it again, then tells the server to disconnect.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any failure of ClientDisconnect, including a Nothing Common when Init never
            ' succeeded, is swallowed here so the window can still close.
            Cursor.Current = Cursors.WaitCursor
            dtsSecurity = Nothing
            Common.ClientDisconnect()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
        End Try
        ' Closing the other windows once: Application.Exit closes this window too, and on Mono it
        ' raises this event again instead of returning.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Load fires before Shown, so classCulture.Main runs before the login form is displayed.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        classCulture.Main()
    End Sub
    ''' <summary>
    ''' Connects to the server in two stages. The first stage builds and registers the TCP channel,
    ''' and any error there returns early with intInitSuccess set to 0. The second stage creates one
    ''' proxy per server object. A failure in either stage shows a MsgBox prefixed with the stage
    ''' name.
    ''' </summary>
    Public Sub Init()
        Try
            Cursor.Current = Cursors.WaitCursor
            ' SetChannel swallows its own errors and can leave Channel as Nothing. RegisterChannel
            ' then throws, the catch below reports the error, and Init returns. Calling Init a
            ' second time in one process also throws here, because a channel with the same name is
            ' already registered.
            SetChannel()
            ChannelServices.RegisterChannel(Channel, False)
            Cursor.Current = Cursors.Default
        Catch Ex As Exception
            intInitSuccess = 0
            MsgBox("Register Channel: " & Ex.Message)
            Cursor.Current = Cursors.Default
            Return
        End Try
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Activator.GetObject only builds a client proxy for the URL and sends no message. A
            ' wrong address or a stopped server therefore shows up at the first remote call, not
            ' in this block. The URL path after the port must match the name under which the
            ' server publishes each object.
            Common = CType(Activator.GetObject(GetType(Common), "tcp://" & strServerIP & ":" & strServerPort & "/Common"), Common)
            Users = CType(Activator.GetObject(GetType(Users), "tcp://" & strServerIP & ":" & strServerPort & "/Users"), Users)
            Activities = CType(Activator.GetObject(GetType(Activities), "tcp://" & strServerIP & ":" & strServerPort & "/Activities"), Activities)
            Accounts = CType(Activator.GetObject(GetType(Accounts), "tcp://" & strServerIP & ":" & strServerPort & "/Accounts"), Accounts)
            Contacts = CType(Activator.GetObject(GetType(Contacts), "tcp://" & strServerIP & ":" & strServerPort & "/Contacts"), Contacts)
            Sales = CType(Activator.GetObject(GetType(Sales), "tcp://" & strServerIP & ":" & strServerPort & "/Sales"), Sales)
            Knowledgebase = CType(Activator.GetObject(GetType(Knowledgebase), "tcp://" & strServerIP & ":" & strServerPort & "/Knowledgebase"), Knowledgebase)
            Products = CType(Activator.GetObject(GetType(Products), "tcp://" & strServerIP & ":" & strServerPort & "/Products"), Products)
            CustomerService = CType(Activator.GetObject(GetType(CustomerService), "tcp://" & strServerIP & ":" & strServerPort & "/CustomerService"), CustomerService)
            ToDo = CType(Activator.GetObject(GetType(ToDo), "tcp://" & strServerIP & ":" & strServerPort & "/ToDo"), ToDo)
            AdminCustom = CType(Activator.GetObject(GetType(AdminCustom), "tcp://" & strServerIP & ":" & strServerPort & "/AdminCustom"), AdminCustom)
            EMail = CType(Activator.GetObject(GetType(EMail), "tcp://" & strServerIP & ":" & strServerPort & "/EMail"), EMail)
            Reports = CType(Activator.GetObject(GetType(Reports), "tcp://" & strServerIP & ":" & strServerPort & "/Reports"), Reports)
            ' The checks run in the same order as the assignments above. The first Nothing proxy
            ' shows the message, sets failure and returns. Proxies assigned before it keep their
            ' values, so a failed Init can leave some fields non-Nothing.
            If Common Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Users Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Activities Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Accounts Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Contacts Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Sales Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Knowledgebase Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Products Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If CustomerService Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If ToDo Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If AdminCustom Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If EMail Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            If Reports Is Nothing Then
                MsgBox("DorvoTor Server is nothing")
                intInitSuccess = 0
                Cursor.Current = Cursors.Default
                Return
            End If
            ' Success is recorded only after all thirteen proxies have passed their Nothing check.
            intInitSuccess = 1
            Cursor.Current = Cursors.Default
        Catch Ex As Exception
            intInitSuccess = 0
            MsgBox("Activator: " & Ex.Message)
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Creates the binary client and server formatter providers and the TcpChannel. It does not
    ''' register the channel; Init does that right after this call.
    ''' </summary>
    Public Sub SetChannel()
        Try
            Cursor.Current = Cursors.WaitCursor
            serverProv = New BinaryServerFormatterSinkProvider()
            clientProv = New BinaryClientFormatterSinkProvider()
            ' TypeFilterLevel.Low limits which types the server-side formatter will deserialize
            ' for callbacks coming into this client's channel.
            serverProv.TypeFilterLevel = TypeFilterLevel.Low
            ' Port 0 lets the channel listen on any free port the system chooses, so several
            ' clients on one machine do not collide.
            props.Item("port") = 0
            ' The channel name is fixed, which is why a second registration in the same process
            ' fails in Init.
            props.Item("name") = "ZaltaLor"
            Channel = New TcpChannel(props, clientProv, serverProv)
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The login form opens only once the main window is visible, and it runs as an MDI child
    ''' inside this window.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        frmLogin.MdiParent = Me
        frmLogin.Show()
    End Sub
    ''' <summary>
    ''' Returns the permission value stored for intItemID in the signed-in user's security table, or
    ''' 0. It loads the table from the server once and caches it in dtsSecurity; FormClosing clears
    ''' the cache.
    ''' </summary>
    Function ItemPermission(ByVal intItemID As Integer) As Integer
        ' With nobody signed in, the function returns 0 without contacting the server.
        If intCurrentUserID = 0 Then
            ItemPermission = 0
            Exit Function
        End If
        'GET SECURITY IF NULL
        Try
            ' Only the first call, or the first call after FormClosing clears dtsSecurity, makes
            ' the remote request. Later calls reuse the same DataSet whatever the current user id
            ' is.
            If dtsSecurity Is Nothing Then
                dtsSecurity = Users.RequestUserSecurity(intCurrentUserID)
            End If
            Cursor.Current = Cursors.WaitCursor
            Dim SecurityRow As DataRow
            ' The loop is a linear scan, and the first row whose itemid equals intItemID wins. For
            ' example, with rows (itemid 3, permission 2) and (itemid 7, permission 1),
            ' ItemPermission(7) sets 0 on the first row and returns 1 on the second. An empty
            ' table returns the default 0. If no "usersecurity" table exists, the indexer gives
            ' Nothing, and the exception is caught below, which also yields 0.
            For Each SecurityRow In dtsSecurity.Tables("usersecurity").Rows
                If SecurityRow("itemid") = intItemID Then
                    ItemPermission = SecurityRow("itempermission")
                    Exit Function
                Else
                    ItemPermission = 0
                End If
            Next
            SecurityRow = Nothing
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ItemPermission = 0
        End Try
    End Function
    ''' <summary>
    ''' Dispatches toolbar clicks by the tool's Key string, and unknown keys do nothing. Most cases
    ''' use the same pattern on a form's default instance: make it an MDI child if intListViewMDI is
    ''' 1, maximize it if intListViewMAX is 1, then Show and Focus it. Show on a form already open
    ''' just brings it forward.
    ''' </summary>
    Friend Sub UltraToolbarsManager2_ToolClick(ByVal sender As System.Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager2.ToolClick
        Cursor.Current = Cursors.WaitCursor
        Dim strKey As String = e.Tool.Key()
        Select Case strKey
            Case "Getting Started"
                ' Only "Getting Started", "Search", "User Options" and "User Options1" check for a
                ' signed-in user here. Each one jumps to the label at the end so the cursor is
                ' still reset.
                If intCurrentUserID = 0 Then
                    Cursor.Current = Cursors.Default
                    GoTo JaldetiaExit
                End If
                frmStartup.MdiParent = Me
                frmStartup.Show()
                frmStartup.Focus()
            Case "Search"
                If intCurrentUserID = 0 Then
                    Cursor.Current = Cursors.Default
                    GoTo JaldetiaExit
                End If
                frmSearch.MdiParent = Me
                frmSearch.Show()
                frmSearch.Focus()
            Case "Import CSV File"
                ' Import CSV follows the EditView flags instead of the ListView flags used by the
                ' list forms.
                If intEditViewMDI = 1 Then
                    frmImportCSV.MdiParent = Me
                End If
                If intEditViewMAX = 1 Then
                    frmImportCSV.WindowState = FormWindowState.Maximized
                End If
                frmImportCSV.Show()
                frmImportCSV.Focus()
            Case "Exit"
                Application.Exit()
            Case "Log Out"
                ' Log Out does nothing when nobody is signed in.
                If intCurrentUserID = 0 Then
                    Exit Sub
                End If
                ' The closing loop reassigns Frm on each pass, so the Form created by New is never
                ' shown.
                Dim Frm As New Form
                For Each Frm In Me.MdiChildren
                    Frm.Close()
                Next
                ' Clearing the user id makes ItemPermission and the guarded toolbar keys treat the
                ' session as signed out. dtsSecurity is not cleared here.
                intCurrentUserID = 0
                strFirstForm = ""
                ' Before frmLogin is shown again, its lblServerSetup control is disabled and the
                ' password box is emptied, and the form is made an MDI child again because the
                ' loop above closed it along with the other children.
                frmLogin.lblServerSetup.Enabled = False
                frmLogin.txtPassword.Text = ""
                frmLogin.MdiParent = Me
                frmLogin.Show()
            Case "Calendar"
                If intListViewMDI = 1 Then
                    frmActivitiesCalendar.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmActivitiesCalendar.WindowState = FormWindowState.Maximized
                End If
                frmActivitiesCalendar.Show()
                frmActivitiesCalendar.Focus()
            Case "Activities"
                If intListViewMDI = 1 Then
                    frmActivities.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmActivities.WindowState = FormWindowState.Maximized
                End If
                frmActivities.Show()
                frmActivities.Focus()
            Case "To Do"
                If intListViewMDI = 1 Then
                    frmToDo.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmToDo.WindowState = FormWindowState.Maximized
                End If
                frmToDo.Show()
                frmToDo.Focus()
            Case "Accounts"
                If intListViewMDI = 1 Then
                    frmAccounts.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAccounts.WindowState = FormWindowState.Maximized
                End If
                frmAccounts.Show()
                frmAccounts.Focus()
            Case "Contacts"
                If intListViewMDI = 1 Then
                    frmContacts.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmContacts.WindowState = FormWindowState.Maximized
                End If
                frmContacts.Show()
                frmContacts.Focus()
            Case "Sales"
                If intListViewMDI = 1 Then
                    frmSalesView.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmSalesView.WindowState = FormWindowState.Maximized
                End If
                frmSalesView.Show()
                frmSalesView.Focus()
            Case "Cases"
                If intListViewMDI = 1 Then
                    frmSupportCases.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmSupportCases.WindowState = FormWindowState.Maximized
                End If
                frmSupportCases.Show()
                frmSupportCases.Focus()
            Case "Dashboard"
                If intListViewMDI = 1 Then
                    frmDashboard.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmDashboard.WindowState = FormWindowState.Maximized
                End If
                frmDashboard.Show()
                frmDashboard.Focus()
            Case "Reports"
                If intListViewMDI = 1 Then
                    frmReports.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmReports.WindowState = FormWindowState.Maximized
                End If
                frmReports.Show()
                frmReports.Focus()
            Case "Users"
                If intListViewMDI = 1 Then
                    frmUsers.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmUsers.WindowState = FormWindowState.Maximized
                End If
                frmUsers.Show()
                frmUsers.Focus()
            Case "User Groups"
                If intListViewMDI = 1 Then
                    frmUserGroups.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmUserGroups.WindowState = FormWindowState.Maximized
                End If
                frmUserGroups.Show()
                frmUserGroups.Focus()
            Case "User Options"
                If intCurrentUserID = 0 Then
                    Cursor.Current = Cursors.Default
                    GoTo JaldetiaExit
                End If
                ' LoadUsersOptionsForEdit receives the signed-in user's id; the guard above
                ' ensures it is never 0.
                LoadUsersOptionsForEdit(intCurrentUserID)
            Case "Setup Countries"
                If intListViewMDI = 1 Then
                    frmAdminCountries.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminCountries.WindowState = FormWindowState.Maximized
                End If
                frmAdminCountries.Show()
                frmAdminCountries.Focus()
            Case "Setup Currency"
                If intListViewMDI = 1 Then
                    frmAdminCurrency.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminCurrency.WindowState = FormWindowState.Maximized
                End If
                frmAdminCurrency.Show()
                frmAdminCurrency.Focus()
            Case "Custom Fields"
                If intListViewMDI = 1 Then
                    frmAdminCustomFields.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminCustomFields.WindowState = FormWindowState.Maximized
                End If
                frmAdminCustomFields.Show()
                frmAdminCustomFields.Focus()
            Case "Duplicate Fields"
                If intListViewMDI = 1 Then
                    frmAdminDuplicateFields.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminDuplicateFields.WindowState = FormWindowState.Maximized
                End If
                frmAdminDuplicateFields.Show()
                frmAdminDuplicateFields.Focus()
            Case "E-Mail Templates"
                If intListViewMDI = 1 Then
                    frmAdminEmailTemplates.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminEmailTemplates.WindowState = FormWindowState.Maximized
                End If
                frmAdminEmailTemplates.Show()
                frmAdminEmailTemplates.Focus()
            Case "Setup Folders"
                If intListViewMDI = 1 Then
                    frmAdminFolders.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminFolders.WindowState = FormWindowState.Maximized
                End If
                frmAdminFolders.Show()
                frmAdminFolders.Focus()
            Case "Setup List Values"
                If intListViewMDI = 1 Then
                    frmAdminListValues.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminListValues.WindowState = FormWindowState.Maximized
                End If
                frmAdminListValues.Show()
                frmAdminListValues.Focus()
            Case "Help"
                ' Help has no action yet, so it jumps straight to the cursor reset.
                GoTo JaldetiaExit
            Case "Products"
                If intListViewMDI = 1 Then
                    frmProducts.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmProducts.WindowState = FormWindowState.Maximized
                End If
                frmProducts.Show()
                frmProducts.Focus()
            Case "KB"
                If intListViewMDI = 1 Then
                    frmKnowledgebase.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmKnowledgebase.WindowState = FormWindowState.Maximized
                End If
                frmKnowledgebase.Show()
                frmKnowledgebase.Focus()
            Case "Black"
                ' Each skin key changes the Office2007 color scheme locally right away, then
                ' stores the name on the server for intCurrentUserID. This call is not guarded, so
                ' it runs with id 0 when nobody is signed in.
                Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Black
                Users.UpdateUserOptionsSkin(intCurrentUserID, "Black")
            Case "Blue"
                Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Blue
                Users.UpdateUserOptionsSkin(intCurrentUserID, "Blue")
            Case "Silver"
                Infragistics.Win.Office2007ColorTable.ColorScheme = Infragistics.Win.Office2007ColorScheme.Silver
                Users.UpdateUserOptionsSkin(intCurrentUserID, "Silver")
            Case "User Options1"
                If intCurrentUserID = 0 Then
                    Cursor.Current = Cursors.Default
                    GoTo JaldetiaExit
                End If
                LoadUsersOptionsForEdit(intCurrentUserID)
            Case "E-Mail Templates1"
                ' This template form is shown without applying the MDI or maximize flags, so it
                ' always opens as a separate top-level window.
                frmEMailSendTemplates.Show()
            ' "Action Plans1" and "Action Plans" open the same form with identical settings, so
            ' two toolbar tools lead to one window.
            Case "Action Plans1"
                If intListViewMDI = 1 Then
                    frmAdminActionPlans.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminActionPlans.WindowState = FormWindowState.Maximized
                End If
                frmAdminActionPlans.Show()
                frmAdminActionPlans.Focus()
            Case "Action Plans"
                If intListViewMDI = 1 Then
                    frmAdminActionPlans.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmAdminActionPlans.WindowState = FormWindowState.Maximized
                End If
                frmAdminActionPlans.Show()
                frmAdminActionPlans.Focus()
            Case "Outlook Integration"
                If intListViewMDI = 1 Then
                    frmOutlookIntegration.MdiParent = Me
                End If
                If intListViewMAX = 1 Then
                    frmOutlookIntegration.WindowState = FormWindowState.Maximized
                End If
                frmOutlookIntegration.Show()
                frmOutlookIntegration.Focus()
        End Select
' Every path reaches this label, either through a GoTo or by falling out of the Select, except
' "Exit" and the early Exit Sub in "Log Out". That way the wait cursor set at the top is reset.
JaldetiaExit:
        Cursor.Current = Cursors.Default
    End Sub
End Class
