<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseConnection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("MS Access", 2, 2)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("MS SQL", 1, 1)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("mySQL", 0, 0)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Select Database", 3, 3, New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabaseConnection))
        Me.grpMSAccess = New System.Windows.Forms.GroupBox
        Me.lblMSAccessNotes = New System.Windows.Forms.Label
        Me.txtMSAccessNotes = New System.Windows.Forms.TextBox
        Me.cmdMSAccessBrowse = New System.Windows.Forms.Button
        Me.txtMSAccessPath = New System.Windows.Forms.TextBox
        Me.lblMSAccessDescription = New System.Windows.Forms.Label
        Me.grpMSSQL = New System.Windows.Forms.GroupBox
        Me.lblMSSQLNotes = New System.Windows.Forms.Label
        Me.txtMSSQLNotes = New System.Windows.Forms.TextBox
        Me.lblMSSQLPass = New System.Windows.Forms.Label
        Me.txtMSSQLPass = New System.Windows.Forms.TextBox
        Me.txtMSSQLUser = New System.Windows.Forms.TextBox
        Me.lblMSSQLUser = New System.Windows.Forms.Label
        Me.lblMSSQLDBName = New System.Windows.Forms.Label
        Me.txtMSSQLDBName = New System.Windows.Forms.TextBox
        Me.txtMSSQLServerIP = New System.Windows.Forms.TextBox
        Me.lblMSSQLServerIP = New System.Windows.Forms.Label
        Me.grpmySQL = New System.Windows.Forms.GroupBox
        Me.lblMYSQLNotes = New System.Windows.Forms.Label
        Me.txtMYSQLNotes = New System.Windows.Forms.TextBox
        Me.lblmySQLPort = New System.Windows.Forms.Label
        Me.txtmySQLPort = New System.Windows.Forms.TextBox
        Me.lblmySQLPass = New System.Windows.Forms.Label
        Me.txtmySQLPass = New System.Windows.Forms.TextBox
        Me.txtmySQLUser = New System.Windows.Forms.TextBox
        Me.lblmySQLUser = New System.Windows.Forms.Label
        Me.lblmySQLDBName = New System.Windows.Forms.Label
        Me.txtmySQLDBName = New System.Windows.Forms.TextBox
        Me.txtmySQLServerIP = New System.Windows.Forms.TextBox
        Me.lblmySQLServerIP = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblRestartRequired = New System.Windows.Forms.Label
        Me.tvwDatabaseSelection = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdClose = New System.Windows.Forms.Button
        Me.grpMSAccess.SuspendLayout()
        Me.grpMSSQL.SuspendLayout()
        Me.grpmySQL.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpMSAccess
        '
        Me.grpMSAccess.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpMSAccess.Controls.Add(Me.lblMSAccessNotes)
        Me.grpMSAccess.Controls.Add(Me.txtMSAccessNotes)
        Me.grpMSAccess.Controls.Add(Me.cmdMSAccessBrowse)
        Me.grpMSAccess.Controls.Add(Me.txtMSAccessPath)
        Me.grpMSAccess.Controls.Add(Me.lblMSAccessDescription)
        Me.grpMSAccess.Location = New System.Drawing.Point(216, 12)
        Me.grpMSAccess.Name = "grpMSAccess"
        Me.grpMSAccess.Size = New System.Drawing.Size(426, 303)
        Me.grpMSAccess.TabIndex = 0
        Me.grpMSAccess.TabStop = False
        Me.grpMSAccess.Text = "MS Access Database"
        '
        'lblMSAccessNotes
        '
        Me.lblMSAccessNotes.AutoSize = True
        Me.lblMSAccessNotes.Location = New System.Drawing.Point(16, 132)
        Me.lblMSAccessNotes.Name = "lblMSAccessNotes"
        Me.lblMSAccessNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblMSAccessNotes.TabIndex = 6
        Me.lblMSAccessNotes.Text = "Notes:"
        '
        'txtMSAccessNotes
        '
        Me.txtMSAccessNotes.BackColor = System.Drawing.SystemColors.Control
        Me.txtMSAccessNotes.Location = New System.Drawing.Point(19, 148)
        Me.txtMSAccessNotes.Multiline = True
        Me.txtMSAccessNotes.Name = "txtMSAccessNotes"
        Me.txtMSAccessNotes.ReadOnly = True
        Me.txtMSAccessNotes.Size = New System.Drawing.Size(390, 137)
        Me.txtMSAccessNotes.TabIndex = 5
        Me.txtMSAccessNotes.Text = "- MS Access 2000, 2003 supported." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Full " & _
            "read / write access required on the database file." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdMSAccessBrowse
        '
        Me.cmdMSAccessBrowse.Location = New System.Drawing.Point(315, 62)
        Me.cmdMSAccessBrowse.Name = "cmdMSAccessBrowse"
        Me.cmdMSAccessBrowse.Size = New System.Drawing.Size(94, 23)
        Me.cmdMSAccessBrowse.TabIndex = 4
        Me.cmdMSAccessBrowse.Text = "Browse"
        Me.cmdMSAccessBrowse.UseVisualStyleBackColor = True
        '
        'txtMSAccessPath
        '
        Me.txtMSAccessPath.Location = New System.Drawing.Point(19, 64)
        Me.txtMSAccessPath.Name = "txtMSAccessPath"
        Me.txtMSAccessPath.Size = New System.Drawing.Size(290, 20)
        Me.txtMSAccessPath.TabIndex = 3
        '
        'lblMSAccessDescription
        '
        Me.lblMSAccessDescription.AutoSize = True
        Me.lblMSAccessDescription.Location = New System.Drawing.Point(16, 28)
        Me.lblMSAccessDescription.Name = "lblMSAccessDescription"
        Me.lblMSAccessDescription.Size = New System.Drawing.Size(363, 13)
        Me.lblMSAccessDescription.TabIndex = 0
        Me.lblMSAccessDescription.Text = "Browse and select the MS Access database you wish to use for DorvoTor."
        '
        'grpMSSQL
        '
        Me.grpMSSQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpMSSQL.Controls.Add(Me.lblMSSQLNotes)
        Me.grpMSSQL.Controls.Add(Me.txtMSSQLNotes)
        Me.grpMSSQL.Controls.Add(Me.lblMSSQLPass)
        Me.grpMSSQL.Controls.Add(Me.txtMSSQLPass)
        Me.grpMSSQL.Controls.Add(Me.txtMSSQLUser)
        Me.grpMSSQL.Controls.Add(Me.lblMSSQLUser)
        Me.grpMSSQL.Controls.Add(Me.lblMSSQLDBName)
        Me.grpMSSQL.Controls.Add(Me.txtMSSQLDBName)
        Me.grpMSSQL.Controls.Add(Me.txtMSSQLServerIP)
        Me.grpMSSQL.Controls.Add(Me.lblMSSQLServerIP)
        Me.grpMSSQL.Location = New System.Drawing.Point(216, 12)
        Me.grpMSSQL.Name = "grpMSSQL"
        Me.grpMSSQL.Size = New System.Drawing.Size(426, 303)
        Me.grpMSSQL.TabIndex = 1
        Me.grpMSSQL.TabStop = False
        Me.grpMSSQL.Text = "MS SQL Server Database"
        Me.grpMSSQL.Visible = False
        '
        'lblMSSQLNotes
        '
        Me.lblMSSQLNotes.AutoSize = True
        Me.lblMSSQLNotes.Location = New System.Drawing.Point(16, 168)
        Me.lblMSSQLNotes.Name = "lblMSSQLNotes"
        Me.lblMSSQLNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblMSSQLNotes.TabIndex = 22
        Me.lblMSSQLNotes.Text = "Notes:"
        '
        'txtMSSQLNotes
        '
        Me.txtMSSQLNotes.BackColor = System.Drawing.SystemColors.Control
        Me.txtMSSQLNotes.Location = New System.Drawing.Point(19, 184)
        Me.txtMSSQLNotes.Multiline = True
        Me.txtMSSQLNotes.Name = "txtMSSQLNotes"
        Me.txtMSSQLNotes.ReadOnly = True
        Me.txtMSSQLNotes.Size = New System.Drawing.Size(390, 101)
        Me.txtMSSQLNotes.TabIndex = 21
        Me.txtMSSQLNotes.Text = "- MS SQL 2000 and 2005 supported." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Ensure that the Jaldetia" & _
            "CRM Server has access to the SQL Server."
        '
        'lblMSSQLPass
        '
        Me.lblMSSQLPass.AutoSize = True
        Me.lblMSSQLPass.Location = New System.Drawing.Point(16, 122)
        Me.lblMSSQLPass.Name = "lblMSSQLPass"
        Me.lblMSSQLPass.Size = New System.Drawing.Size(53, 13)
        Me.lblMSSQLPass.TabIndex = 7
        Me.lblMSSQLPass.Text = "Password"
        '
        'txtMSSQLPass
        '
        Me.txtMSSQLPass.Location = New System.Drawing.Point(121, 119)
        Me.txtMSSQLPass.Name = "txtMSSQLPass"
        Me.txtMSSQLPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtMSSQLPass.Size = New System.Drawing.Size(117, 20)
        Me.txtMSSQLPass.TabIndex = 13
        '
        'txtMSSQLUser
        '
        Me.txtMSSQLUser.Location = New System.Drawing.Point(121, 93)
        Me.txtMSSQLUser.Name = "txtMSSQLUser"
        Me.txtMSSQLUser.Size = New System.Drawing.Size(117, 20)
        Me.txtMSSQLUser.TabIndex = 12
        '
        'lblMSSQLUser
        '
        Me.lblMSSQLUser.AutoSize = True
        Me.lblMSSQLUser.Location = New System.Drawing.Point(16, 96)
        Me.lblMSSQLUser.Name = "lblMSSQLUser"
        Me.lblMSSQLUser.Size = New System.Drawing.Size(55, 13)
        Me.lblMSSQLUser.TabIndex = 4
        Me.lblMSSQLUser.Text = "Username"
        '
        'lblMSSQLDBName
        '
        Me.lblMSSQLDBName.AutoSize = True
        Me.lblMSSQLDBName.Location = New System.Drawing.Point(16, 55)
        Me.lblMSSQLDBName.Name = "lblMSSQLDBName"
        Me.lblMSSQLDBName.Size = New System.Drawing.Size(84, 13)
        Me.lblMSSQLDBName.TabIndex = 3
        Me.lblMSSQLDBName.Text = "Database Name"
        '
        'txtMSSQLDBName
        '
        Me.txtMSSQLDBName.Location = New System.Drawing.Point(121, 52)
        Me.txtMSSQLDBName.Name = "txtMSSQLDBName"
        Me.txtMSSQLDBName.Size = New System.Drawing.Size(117, 20)
        Me.txtMSSQLDBName.TabIndex = 11
        '
        'txtMSSQLServerIP
        '
        Me.txtMSSQLServerIP.Location = New System.Drawing.Point(121, 26)
        Me.txtMSSQLServerIP.Name = "txtMSSQLServerIP"
        Me.txtMSSQLServerIP.Size = New System.Drawing.Size(117, 20)
        Me.txtMSSQLServerIP.TabIndex = 10
        '
        'lblMSSQLServerIP
        '
        Me.lblMSSQLServerIP.AutoSize = True
        Me.lblMSSQLServerIP.Location = New System.Drawing.Point(16, 29)
        Me.lblMSSQLServerIP.Name = "lblMSSQLServerIP"
        Me.lblMSSQLServerIP.Size = New System.Drawing.Size(51, 13)
        Me.lblMSSQLServerIP.TabIndex = 0
        Me.lblMSSQLServerIP.Text = "Server IP"
        '
        'grpmySQL
        '
        Me.grpmySQL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpmySQL.Controls.Add(Me.lblMYSQLNotes)
        Me.grpmySQL.Controls.Add(Me.txtMYSQLNotes)
        Me.grpmySQL.Controls.Add(Me.lblmySQLPort)
        Me.grpmySQL.Controls.Add(Me.txtmySQLPort)
        Me.grpmySQL.Controls.Add(Me.lblmySQLPass)
        Me.grpmySQL.Controls.Add(Me.txtmySQLPass)
        Me.grpmySQL.Controls.Add(Me.txtmySQLUser)
        Me.grpmySQL.Controls.Add(Me.lblmySQLUser)
        Me.grpmySQL.Controls.Add(Me.lblmySQLDBName)
        Me.grpmySQL.Controls.Add(Me.txtmySQLDBName)
        Me.grpmySQL.Controls.Add(Me.txtmySQLServerIP)
        Me.grpmySQL.Controls.Add(Me.lblmySQLServerIP)
        Me.grpmySQL.Location = New System.Drawing.Point(216, 12)
        Me.grpmySQL.Name = "grpmySQL"
        Me.grpmySQL.Size = New System.Drawing.Size(426, 303)
        Me.grpmySQL.TabIndex = 2
        Me.grpmySQL.TabStop = False
        Me.grpmySQL.Text = "mySQL Server Database"
        Me.grpmySQL.Visible = False
        '
        'lblMYSQLNotes
        '
        Me.lblMYSQLNotes.AutoSize = True
        Me.lblMYSQLNotes.Location = New System.Drawing.Point(16, 168)
        Me.lblMYSQLNotes.Name = "lblMYSQLNotes"
        Me.lblMYSQLNotes.Size = New System.Drawing.Size(38, 13)
        Me.lblMYSQLNotes.TabIndex = 20
        Me.lblMYSQLNotes.Text = "Notes:"
        '
        'txtMYSQLNotes
        '
        Me.txtMYSQLNotes.BackColor = System.Drawing.SystemColors.Control
        Me.txtMYSQLNotes.Location = New System.Drawing.Point(19, 184)
        Me.txtMYSQLNotes.Multiline = True
        Me.txtMYSQLNotes.Name = "txtMYSQLNotes"
        Me.txtMYSQLNotes.ReadOnly = True
        Me.txtMYSQLNotes.Size = New System.Drawing.Size(390, 101)
        Me.txtMYSQLNotes.TabIndex = 19
        Me.txtMYSQLNotes.Text = "- mySQL ODBC 3.51 Driver Required." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- mySQL 4.x and mySQL 5.x Sup" & _
            "ported."
        '
        'lblmySQLPort
        '
        Me.lblmySQLPort.AutoSize = True
        Me.lblmySQLPort.Location = New System.Drawing.Point(275, 29)
        Me.lblmySQLPort.Name = "lblmySQLPort"
        Me.lblmySQLPort.Size = New System.Drawing.Size(26, 13)
        Me.lblmySQLPort.TabIndex = 17
        Me.lblmySQLPort.Text = "Port"
        '
        'txtmySQLPort
        '
        Me.txtmySQLPort.Location = New System.Drawing.Point(350, 26)
        Me.txtmySQLPort.Name = "txtmySQLPort"
        Me.txtmySQLPort.Size = New System.Drawing.Size(59, 20)
        Me.txtmySQLPort.TabIndex = 0
        Me.txtmySQLPort.Text = "3306"
        '
        'lblmySQLPass
        '
        Me.lblmySQLPass.AutoSize = True
        Me.lblmySQLPass.Location = New System.Drawing.Point(16, 122)
        Me.lblmySQLPass.Name = "lblmySQLPass"
        Me.lblmySQLPass.Size = New System.Drawing.Size(53, 13)
        Me.lblmySQLPass.TabIndex = 15
        Me.lblmySQLPass.Text = "Password"
        '
        'txtmySQLPass
        '
        Me.txtmySQLPass.Location = New System.Drawing.Point(121, 119)
        Me.txtmySQLPass.Name = "txtmySQLPass"
        Me.txtmySQLPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtmySQLPass.Size = New System.Drawing.Size(117, 20)
        Me.txtmySQLPass.TabIndex = 8
        '
        'txtmySQLUser
        '
        Me.txtmySQLUser.Location = New System.Drawing.Point(121, 93)
        Me.txtmySQLUser.Name = "txtmySQLUser"
        Me.txtmySQLUser.Size = New System.Drawing.Size(117, 20)
        Me.txtmySQLUser.TabIndex = 7
        '
        'lblmySQLUser
        '
        Me.lblmySQLUser.AutoSize = True
        Me.lblmySQLUser.Location = New System.Drawing.Point(16, 96)
        Me.lblmySQLUser.Name = "lblmySQLUser"
        Me.lblmySQLUser.Size = New System.Drawing.Size(55, 13)
        Me.lblmySQLUser.TabIndex = 12
        Me.lblmySQLUser.Text = "Username"
        '
        'lblmySQLDBName
        '
        Me.lblmySQLDBName.AutoSize = True
        Me.lblmySQLDBName.Location = New System.Drawing.Point(16, 55)
        Me.lblmySQLDBName.Name = "lblmySQLDBName"
        Me.lblmySQLDBName.Size = New System.Drawing.Size(84, 13)
        Me.lblmySQLDBName.TabIndex = 11
        Me.lblmySQLDBName.Text = "Database Name"
        '
        'txtmySQLDBName
        '
        Me.txtmySQLDBName.Location = New System.Drawing.Point(121, 52)
        Me.txtmySQLDBName.Name = "txtmySQLDBName"
        Me.txtmySQLDBName.Size = New System.Drawing.Size(117, 20)
        Me.txtmySQLDBName.TabIndex = 6
        '
        'txtmySQLServerIP
        '
        Me.txtmySQLServerIP.Location = New System.Drawing.Point(121, 26)
        Me.txtmySQLServerIP.Name = "txtmySQLServerIP"
        Me.txtmySQLServerIP.Size = New System.Drawing.Size(117, 20)
        Me.txtmySQLServerIP.TabIndex = 5
        '
        'lblmySQLServerIP
        '
        Me.lblmySQLServerIP.AutoSize = True
        Me.lblmySQLServerIP.Location = New System.Drawing.Point(16, 29)
        Me.lblmySQLServerIP.Name = "lblmySQLServerIP"
        Me.lblmySQLServerIP.Size = New System.Drawing.Size(51, 13)
        Me.lblmySQLServerIP.TabIndex = 8
        Me.lblmySQLServerIP.Text = "Server IP"
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSave.Location = New System.Drawing.Point(448, 321)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(94, 23)
        Me.cmdSave.TabIndex = 14
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblRestartRequired
        '
        Me.lblRestartRequired.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblRestartRequired.AutoSize = True
        Me.lblRestartRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestartRequired.ForeColor = System.Drawing.Color.Red
        Me.lblRestartRequired.Location = New System.Drawing.Point(216, 326)
        Me.lblRestartRequired.Name = "lblRestartRequired"
        Me.lblRestartRequired.Size = New System.Drawing.Size(204, 13)
        Me.lblRestartRequired.TabIndex = 12
        Me.lblRestartRequired.Text = "*Server restart required after save."
        '
        'tvwDatabaseSelection
        '
        Me.tvwDatabaseSelection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvwDatabaseSelection.HideSelection = False
        Me.tvwDatabaseSelection.ImageKey = "images4.jpg"
        Me.tvwDatabaseSelection.ImageList = Me.ImageList1
        Me.tvwDatabaseSelection.ItemHeight = 20
        Me.tvwDatabaseSelection.Location = New System.Drawing.Point(12, 12)
        Me.tvwDatabaseSelection.Name = "tvwDatabaseSelection"
        TreeNode1.ImageIndex = 2
        TreeNode1.Name = "rootMSAccess"
        TreeNode1.SelectedImageIndex = 2
        TreeNode1.Tag = "Server Options"
        TreeNode1.Text = "MS Access"
        TreeNode2.ImageIndex = 1
        TreeNode2.Name = "rootMSSQL"
        TreeNode2.SelectedImageIndex = 1
        TreeNode2.Tag = "Server Send E-Mail"
        TreeNode2.Text = "MS SQL"
        TreeNode3.ImageIndex = 0
        TreeNode3.Name = "rootMYSQL"
        TreeNode3.SelectedImageIndex = 0
        TreeNode3.Tag = "Server Import E-Mail"
        TreeNode3.Text = "mySQL"
        TreeNode4.ImageIndex = 3
        TreeNode4.Name = "root"
        TreeNode4.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode4.SelectedImageIndex = 3
        TreeNode4.Text = "Select Database"
        Me.tvwDatabaseSelection.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode4})
        Me.tvwDatabaseSelection.SelectedImageIndex = 0
        Me.tvwDatabaseSelection.Size = New System.Drawing.Size(198, 332)
        Me.tvwDatabaseSelection.TabIndex = 16
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "images3.jpg")
        Me.ImageList1.Images.SetKeyName(1, "images4.jpg")
        Me.ImageList1.Images.SetKeyName(2, "images7.jpg")
        Me.ImageList1.Images.SetKeyName(3, "Server.gif")
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(548, 321)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmDatabaseConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 356)
        Me.Controls.Add(Me.grpMSSQL)
        Me.Controls.Add(Me.grpmySQL)
        Me.Controls.Add(Me.grpMSAccess)
        Me.Controls.Add(Me.tvwDatabaseSelection)
        Me.Controls.Add(Me.lblRestartRequired)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(658, 388)
        Me.Name = "frmDatabaseConnection"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Database Connection Setup"
        Me.grpMSAccess.ResumeLayout(False)
        Me.grpMSAccess.PerformLayout()
        Me.grpMSSQL.ResumeLayout(False)
        Me.grpMSSQL.PerformLayout()
        Me.grpmySQL.ResumeLayout(False)
        Me.grpmySQL.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpMSAccess As System.Windows.Forms.GroupBox
    Friend WithEvents cmdMSAccessBrowse As System.Windows.Forms.Button
    Friend WithEvents txtMSAccessPath As System.Windows.Forms.TextBox
    Friend WithEvents lblMSAccessDescription As System.Windows.Forms.Label
    Friend WithEvents grpMSSQL As System.Windows.Forms.GroupBox
    Friend WithEvents grpmySQL As System.Windows.Forms.GroupBox
    Friend WithEvents lblMSSQLPass As System.Windows.Forms.Label
    Friend WithEvents txtMSSQLPass As System.Windows.Forms.TextBox
    Friend WithEvents txtMSSQLUser As System.Windows.Forms.TextBox
    Friend WithEvents lblMSSQLUser As System.Windows.Forms.Label
    Friend WithEvents lblMSSQLDBName As System.Windows.Forms.Label
    Friend WithEvents txtMSSQLDBName As System.Windows.Forms.TextBox
    Friend WithEvents txtMSSQLServerIP As System.Windows.Forms.TextBox
    Friend WithEvents lblMSSQLServerIP As System.Windows.Forms.Label
    Friend WithEvents lblmySQLPort As System.Windows.Forms.Label
    Friend WithEvents txtmySQLPort As System.Windows.Forms.TextBox
    Friend WithEvents lblmySQLPass As System.Windows.Forms.Label
    Friend WithEvents txtmySQLPass As System.Windows.Forms.TextBox
    Friend WithEvents txtmySQLUser As System.Windows.Forms.TextBox
    Friend WithEvents lblmySQLUser As System.Windows.Forms.Label
    Friend WithEvents lblmySQLDBName As System.Windows.Forms.Label
    Friend WithEvents txtmySQLDBName As System.Windows.Forms.TextBox
    Friend WithEvents txtmySQLServerIP As System.Windows.Forms.TextBox
    Friend WithEvents lblmySQLServerIP As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblRestartRequired As System.Windows.Forms.Label
    Friend WithEvents tvwDatabaseSelection As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblMSAccessNotes As System.Windows.Forms.Label
    Friend WithEvents txtMSAccessNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblMYSQLNotes As System.Windows.Forms.Label
    Friend WithEvents txtMYSQLNotes As System.Windows.Forms.TextBox
    Friend WithEvents lblMSSQLNotes As System.Windows.Forms.Label
    Friend WithEvents txtMSSQLNotes As System.Windows.Forms.TextBox
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
