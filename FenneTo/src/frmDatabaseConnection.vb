' Lets the user choose Access, SQL Server or MySQL, fill in that engine's settings and save them
' as an encrypted connection string. On load, LoadConnectionFile calls LoadDatFile, then splits
' the shared strServerConnectionString on ";" to refill the textboxes and show the matching group.
' The tree view and the parsed provider both go through ShowDBConfig, so at most one settings
' group is visible. cmdSave_Click builds the string from whichever group is visible, saves it with
' the shared server IP and port, and reloads the file.
Imports FenneTo.modCommon

Public Class frmDatabaseConnection
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The first argument equal to 1 wins, in the order Access, SQL Server, MySQL. If none is 1,
    ''' the groups keep their current visibility.
    ''' </summary>
    Private Sub ShowDBConfig(ByVal intMSAccess As Integer, ByVal intMSSQL As Integer, ByVal intmySQL As Integer)
        If intMSAccess = 1 Then
            Me.grpMSAccess.Visible = True
            Me.grpMSSQL.Visible = False
            Me.grpmySQL.Visible = False
        ElseIf intMSSQL = 1 Then
            Me.grpMSAccess.Visible = False
            Me.grpMSSQL.Visible = True
            Me.grpmySQL.Visible = False
        ElseIf intmySQL = 1 Then
            Me.grpMSAccess.Visible = False
            Me.grpMSSQL.Visible = False
            Me.grpmySQL.Visible = True
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim strConnectionString As String

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Blank shared server values are replaced with defaults before saving, so the file never
        ' holds an empty IP or port. These replaced values also stay in the shared variables.
        If strServerIP = "" Then
            strServerIP = "localhost"
        End If
        If strServerPort = "" Then
            strServerPort = "8110"
        End If
        ' Each branch depends on ShowDBConfig leaving only one group visible. If no group is
        ' visible, nothing is saved, but the file is still reloaded and the form still closes.
        If Me.grpMSAccess.Visible = True Then
            strConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & txtMSAccessPath.Text
            SaveDatFile(Encrypt(strConnectionString), strServerIP, strServerPort)
        End If

        If Me.grpmySQL.Visible = True Then
            strConnectionString = "DRIVER={MySQL ODBC 3.51 Driver};SERVER=" & txtmySQLServerIP.Text & ";Port=" & txtmySQLPort.Text & ";Option=2051;DATABASE=" & txtmySQLDBName.Text & ";UID=" & txtmySQLUser.Text & ";PWD=" & txtmySQLPass.Text & ";"
            SaveDatFile(Encrypt(strConnectionString), strServerIP, strServerPort)
        End If

        If Me.grpMSSQL.Visible = True Then
            strConnectionString = "Provider=SQLOLEDB.1" & ";USER ID=" & txtMSSQLUser.Text & ";PASSWORD=" & txtMSSQLPass.Text & ";INITIAL CATALOG=" & txtMSSQLDBName.Text & ";DATA SOURCE=" & txtMSSQLServerIP.Text & ";"
            SaveDatFile(Encrypt(strConnectionString), strServerIP, strServerPort)
        End If

        ' Rereads the file just written, so the shared values match what was saved.
        LoadDatFile()

        System.Windows.Forms.Cursor.Current = Cursors.Default

        MsgBox("The DorvoTor Server must be restarted after changing the database connection." & vbCrLf & vbCrLf & "This is required to ensure that the correct database connection is used.", MsgBoxStyle.Exclamation, "Restart DorvoTor Server.")

        Me.Close()
    End Sub

    Private Sub cmdMSAccessBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMSAccessBrowse.Click
        Dim strFilePath As String
        Try
            With OpenFileDialog1
                .Filter = "Microsoft Access Database Files (*.mdb)|*.mdb|All files|*.*"
                .FileName = ""
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    'GET FILENAME HERE.
                    strFilePath = .FileName()
                    txtMSAccessPath.Text = strFilePath
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub frmDatabaseConnection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Me.tvwDatabaseSelection.ExpandAll()

        ' If no connection string is saved, the form stays as laid out in the designer.
        LoadConnectionFile()
        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    Private Sub LoadConnectionFile()
        Dim strConnectionString As String
        'READ DAT FILE
        LoadDatFile()
        strConnectionString = strServerConnectionString
        If strConnectionString = "" Then
            Exit Sub
        End If
        Dim strSplitConnection() As String
        Dim strSplitMSAccess() As String
        Dim strSplitMSSQL() As String
        Dim strSplitmySQL() As String
        'TRANSLATE AND INSERT INTO TEXTBOXES
        strSplitConnection = Split(strConnectionString, ";", , CompareMethod.Binary)

        Select Case strSplitConnection(0)
            Case "Provider=Microsoft.Jet.OLEDB.4.0"
                ShowDBConfig(1, 0, 0)
                strSplitMSAccess = Split(strSplitConnection(1), "=", , CompareMethod.Binary)
                txtMSAccessPath.Text = strSplitMSAccess(1)
            Case "Provider=SQLOLEDB.1"
                ShowDBConfig(0, 1, 0)
                ' A limit of 2 keeps any "=" inside a value. For example, "PASSWORD=a=b" splits
                ' into "PASSWORD" and "a=b", so the password shown is "a=b".
                strSplitMSSQL = Split(strSplitConnection(1), "=", 2, CompareMethod.Binary)
                txtMSSQLUser.Text = strSplitMSSQL(1)
                strSplitMSSQL = Split(strSplitConnection(2), "=", 2, CompareMethod.Binary)
                txtMSSQLPass.Text = strSplitMSSQL(1)
                strSplitMSSQL = Split(strSplitConnection(3), "=", 2, CompareMethod.Binary)
                txtMSSQLDBName.Text = strSplitMSSQL(1)
                strSplitMSSQL = Split(strSplitConnection(4), "=", 2, CompareMethod.Binary)
                txtMSSQLServerIP.Text = strSplitMSSQL(1)
            Case "DRIVER={MySQL ODBC 3.51 Driver}"
                ShowDBConfig(0, 0, 1)
                ' Indices 1 to 6 follow the order SERVER, Port, Option, DATABASE, UID, PWD used
                ' when saving. Only the password split uses a limit of 2, so only it keeps an
                ' embedded "=".
                strSplitmySQL = Split(strSplitConnection(1), "=", , CompareMethod.Binary)
                txtmySQLServerIP.Text = strSplitmySQL(1)
                strSplitmySQL = Split(strSplitConnection(2), "=", , CompareMethod.Binary)
                txtmySQLPort.Text = strSplitmySQL(1)
                strSplitmySQL = Split(strSplitConnection(3), "=", , CompareMethod.Binary)
                strSplitmySQL = Split(strSplitConnection(4), "=", , CompareMethod.Binary)
                txtmySQLDBName.Text = strSplitmySQL(1)
                strSplitmySQL = Split(strSplitConnection(5), "=", , CompareMethod.Binary)
                txtmySQLUser.Text = strSplitmySQL(1)
                strSplitmySQL = Split(strSplitConnection(6), "=", 2, CompareMethod.Binary)
                txtmySQLPass.Text = strSplitmySQL(1)
        End Select
        strConnectionString = ""

    End Sub

    Private Sub tvwDatabaseSelection_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwDatabaseSelection.AfterSelect
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim item As String
        item = e.Node.Text

        Select Case item
            Case "MS Access"
                ShowDBConfig(1, 0, 0)
            Case "MS SQL"
                ShowDBConfig(0, 1, 0)
            Case "mySQL"
                ShowDBConfig(0, 0, 1)
            ' Any node with other text, such as a parent node, falls back to the Access settings.
            Case Else
                ShowDBConfig(1, 0, 0)
        End Select
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
