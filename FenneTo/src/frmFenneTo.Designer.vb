<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFenneTo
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
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuServer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuServerConsole = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGettingStarted = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideConsole = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatabaseConnection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCreateDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpgradeDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUninstallServer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuServerConfig = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuServerLog = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuServerEMailQueue = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrSMTPEMail = New System.Windows.Forms.Timer(Me.components)
        Me.nicConsole = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuServer, Me.mnuDatabase, Me.mnuSettings, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(1000, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuServer
        '
        Me.mnuServer.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuServerConsole, Me.mnuGettingStarted, Me.mnuHideConsole, Me.mnuExit})
        Me.mnuServer.Name = "mnuServer"
        Me.mnuServer.Text = "&Server"
        '
        'mnuServerConsole
        '
        Me.mnuServerConsole.Name = "mnuServerConsole"
        Me.mnuServerConsole.Text = "Server &Console"
        '
        'mnuGettingStarted
        '
        Me.mnuGettingStarted.Name = "mnuGettingStarted"
        Me.mnuGettingStarted.Text = "&Getting Started"
        '
        'mnuHideConsole
        '
        Me.mnuHideConsole.Name = "mnuHideConsole"
        Me.mnuHideConsole.Text = "&Hide Console"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "E&xit"
        '
        'mnuDatabase
        '
        Me.mnuDatabase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatabaseConnection, Me.mnuCreateDatabase, Me.mnuUpgradeDatabase, Me.mnuUninstallServer})
        Me.mnuDatabase.Name = "mnuDatabase"
        Me.mnuDatabase.Text = "&Database"
        '
        'mnuDatabaseConnection
        '
        Me.mnuDatabaseConnection.Name = "mnuDatabaseConnection"
        Me.mnuDatabaseConnection.Text = "Database C&onnection"
        '
        'mnuCreateDatabase
        '
        Me.mnuCreateDatabase.Name = "mnuCreateDatabase"
        Me.mnuCreateDatabase.Text = "&Create Database"
        '
        'mnuUpgradeDatabase
        '
        Me.mnuUpgradeDatabase.Name = "mnuUpgradeDatabase"
        Me.mnuUpgradeDatabase.Text = "&Upgrade Database"
        '
        'mnuUninstallServer
        '
        Me.mnuUninstallServer.Name = "mnuUninstallServer"
        Me.mnuUninstallServer.Text = "U&ninstall Server"
        '
        'mnuSettings
        '
        Me.mnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuServerConfig, Me.mnuServerLog, Me.mnuServerEMailQueue})
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "S&ettings"
        '
        'mnuServerConfig
        '
        Me.mnuServerConfig.Name = "mnuServerConfig"
        Me.mnuServerConfig.Text = "Server &Configuration"
        '
        'mnuServerLog
        '
        Me.mnuServerLog.Name = "mnuServerLog"
        Me.mnuServerLog.Text = "Server &Log"
        '
        'mnuServerEMailQueue
        '
        Me.mnuServerEMailQueue.Name = "mnuServerEMailQueue"
        Me.mnuServerEMailQueue.Text = "&E-Mail Queue"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Text = "&About / License"
        '
        'tmrSMTPEMail
        '
        Me.tmrSMTPEMail.Interval = 10000
        '
        'nicConsole
        '
        Me.nicConsole.Text = "DorvoTor Server"
        '
        'frmFenneTo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 720)
        Me.Controls.Add(Me.mnuMain)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmFenneTo"
        Me.Text = "DorvoTor Server"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuServerConsole As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGettingStarted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHideConsole As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabaseConnection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCreateDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpgradeDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUninstallServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuServerConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuServerLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuServerEMailQueue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrSMTPEMail As System.Windows.Forms.Timer
    Friend WithEvents nicConsole As System.Windows.Forms.NotifyIcon
End Class
