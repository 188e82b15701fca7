<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServerConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServerConfig))
        Me.cmdSMTPUpdate = New System.Windows.Forms.Button
        Me.grpSendMail = New System.Windows.Forms.GroupBox
        Me.grpSMTPServer = New System.Windows.Forms.GroupBox
        Me.chkSMTPPause = New System.Windows.Forms.CheckBox
        Me.lblSMTPNote = New System.Windows.Forms.Label
        Me.txtSMTPFromAccount = New System.Windows.Forms.TextBox
        Me.lblSMTPFromAccount = New System.Windows.Forms.Label
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox
        Me.txtSMTPUsername = New System.Windows.Forms.TextBox
        Me.lblSMTPPassword = New System.Windows.Forms.Label
        Me.lblSMTPUsername = New System.Windows.Forms.Label
        Me.txtSMTPServer = New System.Windows.Forms.TextBox
        Me.lblSMTPServer = New System.Windows.Forms.Label
        Me.chkSMTPEnabled = New System.Windows.Forms.CheckBox
        Me.grpCUSServices = New System.Windows.Forms.GroupBox
        Me.lblCusServiceIntegrationNote = New System.Windows.Forms.Label
        Me.grpServerOptions = New System.Windows.Forms.GroupBox
        Me.txtDBVersion = New System.Windows.Forms.TextBox
        Me.lblDBVersion = New System.Windows.Forms.Label
        Me.lblDateFormatExample = New System.Windows.Forms.Label
        Me.cboDateFormat = New System.Windows.Forms.ComboBox
        Me.lblDateFormat = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tvwServerConfig = New System.Windows.Forms.TreeView
        Me.grpSendMail.SuspendLayout()
        Me.grpSMTPServer.SuspendLayout()
        Me.grpCUSServices.SuspendLayout()
        Me.grpServerOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSMTPUpdate
        '
        resources.ApplyResources(Me.cmdSMTPUpdate, "cmdSMTPUpdate")
        Me.cmdSMTPUpdate.Name = "cmdSMTPUpdate"
        Me.cmdSMTPUpdate.UseVisualStyleBackColor = True
        '
        'grpSendMail
        '
        resources.ApplyResources(Me.grpSendMail, "grpSendMail")
        Me.grpSendMail.Controls.Add(Me.grpSMTPServer)
        Me.grpSendMail.Controls.Add(Me.chkSMTPEnabled)
        Me.grpSendMail.Controls.Add(Me.cmdSMTPUpdate)
        Me.grpSendMail.Name = "grpSendMail"
        Me.grpSendMail.TabStop = False
        '
        'grpSMTPServer
        '
        resources.ApplyResources(Me.grpSMTPServer, "grpSMTPServer")
        Me.grpSMTPServer.Controls.Add(Me.chkSMTPPause)
        Me.grpSMTPServer.Controls.Add(Me.lblSMTPNote)
        Me.grpSMTPServer.Controls.Add(Me.txtSMTPFromAccount)
        Me.grpSMTPServer.Controls.Add(Me.lblSMTPFromAccount)
        Me.grpSMTPServer.Controls.Add(Me.txtSMTPPassword)
        Me.grpSMTPServer.Controls.Add(Me.txtSMTPUsername)
        Me.grpSMTPServer.Controls.Add(Me.lblSMTPPassword)
        Me.grpSMTPServer.Controls.Add(Me.lblSMTPUsername)
        Me.grpSMTPServer.Controls.Add(Me.txtSMTPServer)
        Me.grpSMTPServer.Controls.Add(Me.lblSMTPServer)
        Me.grpSMTPServer.Name = "grpSMTPServer"
        Me.grpSMTPServer.TabStop = False
        '
        'chkSMTPPause
        '
        resources.ApplyResources(Me.chkSMTPPause, "chkSMTPPause")
        Me.chkSMTPPause.Name = "chkSMTPPause"
        Me.chkSMTPPause.UseVisualStyleBackColor = True
        '
        'lblSMTPNote
        '
        resources.ApplyResources(Me.lblSMTPNote, "lblSMTPNote")
        Me.lblSMTPNote.Name = "lblSMTPNote"
        '
        'txtSMTPFromAccount
        '
        resources.ApplyResources(Me.txtSMTPFromAccount, "txtSMTPFromAccount")
        Me.txtSMTPFromAccount.Name = "txtSMTPFromAccount"
        '
        'lblSMTPFromAccount
        '
        resources.ApplyResources(Me.lblSMTPFromAccount, "lblSMTPFromAccount")
        Me.lblSMTPFromAccount.Name = "lblSMTPFromAccount"
        '
        'txtSMTPPassword
        '
        resources.ApplyResources(Me.txtSMTPPassword, "txtSMTPPassword")
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        '
        'txtSMTPUsername
        '
        resources.ApplyResources(Me.txtSMTPUsername, "txtSMTPUsername")
        Me.txtSMTPUsername.Name = "txtSMTPUsername"
        '
        'lblSMTPPassword
        '
        resources.ApplyResources(Me.lblSMTPPassword, "lblSMTPPassword")
        Me.lblSMTPPassword.Name = "lblSMTPPassword"
        '
        'lblSMTPUsername
        '
        resources.ApplyResources(Me.lblSMTPUsername, "lblSMTPUsername")
        Me.lblSMTPUsername.Name = "lblSMTPUsername"
        '
        'txtSMTPServer
        '
        resources.ApplyResources(Me.txtSMTPServer, "txtSMTPServer")
        Me.txtSMTPServer.Name = "txtSMTPServer"
        '
        'lblSMTPServer
        '
        resources.ApplyResources(Me.lblSMTPServer, "lblSMTPServer")
        Me.lblSMTPServer.Name = "lblSMTPServer"
        '
        'chkSMTPEnabled
        '
        resources.ApplyResources(Me.chkSMTPEnabled, "chkSMTPEnabled")
        Me.chkSMTPEnabled.Name = "chkSMTPEnabled"
        Me.chkSMTPEnabled.UseVisualStyleBackColor = True
        '
        'grpCUSServices
        '
        resources.ApplyResources(Me.grpCUSServices, "grpCUSServices")
        Me.grpCUSServices.Controls.Add(Me.lblCusServiceIntegrationNote)
        Me.grpCUSServices.Name = "grpCUSServices"
        Me.grpCUSServices.TabStop = False
        '
        'lblCusServiceIntegrationNote
        '
        resources.ApplyResources(Me.lblCusServiceIntegrationNote, "lblCusServiceIntegrationNote")
        Me.lblCusServiceIntegrationNote.Name = "lblCusServiceIntegrationNote"
        '
        'grpServerOptions
        '
        resources.ApplyResources(Me.grpServerOptions, "grpServerOptions")
        Me.grpServerOptions.Controls.Add(Me.txtDBVersion)
        Me.grpServerOptions.Controls.Add(Me.lblDBVersion)
        Me.grpServerOptions.Controls.Add(Me.lblDateFormatExample)
        Me.grpServerOptions.Controls.Add(Me.cboDateFormat)
        Me.grpServerOptions.Controls.Add(Me.lblDateFormat)
        Me.grpServerOptions.Name = "grpServerOptions"
        Me.grpServerOptions.TabStop = False
        '
        'txtDBVersion
        '
        resources.ApplyResources(Me.txtDBVersion, "txtDBVersion")
        Me.txtDBVersion.Name = "txtDBVersion"
        Me.txtDBVersion.ReadOnly = True
        '
        'lblDBVersion
        '
        resources.ApplyResources(Me.lblDBVersion, "lblDBVersion")
        Me.lblDBVersion.Name = "lblDBVersion"
        '
        'lblDateFormatExample
        '
        resources.ApplyResources(Me.lblDateFormatExample, "lblDateFormatExample")
        Me.lblDateFormatExample.Name = "lblDateFormatExample"
        '
        'cboDateFormat
        '
        resources.ApplyResources(Me.cboDateFormat, "cboDateFormat")
        Me.cboDateFormat.FormattingEnabled = True
        Me.cboDateFormat.Items.AddRange(New Object() {resources.GetString("cboDateFormat.Items")})
        Me.cboDateFormat.Name = "cboDateFormat"
        '
        'lblDateFormat
        '
        resources.ApplyResources(Me.lblDateFormat, "lblDateFormat")
        Me.lblDateFormat.Name = "lblDateFormat"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Server-Email.gif")
        Me.ImageList1.Images.SetKeyName(1, "Server.gif")
        Me.ImageList1.Images.SetKeyName(2, "Server-Configuration.gif")
        Me.ImageList1.Images.SetKeyName(3, "Server-Download.gif")
        Me.ImageList1.Images.SetKeyName(4, "Server-Refresh.gif")
        '
        'tvwServerConfig
        '
        resources.ApplyResources(Me.tvwServerConfig, "tvwServerConfig")
        Me.tvwServerConfig.ImageList = Me.ImageList1
        Me.tvwServerConfig.ItemHeight = 20
        Me.tvwServerConfig.Name = "tvwServerConfig"
        Me.tvwServerConfig.Nodes.AddRange(New System.Windows.Forms.TreeNode() {CType(resources.GetObject("tvwServerConfig.Nodes"), System.Windows.Forms.TreeNode)})
        '
        'frmServerConfig
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpCUSServices)
        Me.Controls.Add(Me.grpServerOptions)
        Me.Controls.Add(Me.grpSendMail)
        Me.Controls.Add(Me.tvwServerConfig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServerConfig"
        Me.grpSendMail.ResumeLayout(False)
        Me.grpSendMail.PerformLayout()
        Me.grpSMTPServer.ResumeLayout(False)
        Me.grpSMTPServer.PerformLayout()
        Me.grpCUSServices.ResumeLayout(False)
        Me.grpCUSServices.PerformLayout()
        Me.grpServerOptions.ResumeLayout(False)
        Me.grpServerOptions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdSMTPUpdate As System.Windows.Forms.Button
    Friend WithEvents grpSendMail As System.Windows.Forms.GroupBox
    Friend WithEvents grpCUSServices As System.Windows.Forms.GroupBox
    Friend WithEvents grpServerOptions As System.Windows.Forms.GroupBox
    Friend WithEvents lblDateFormat As System.Windows.Forms.Label
    Friend WithEvents cboDateFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblDateFormatExample As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents tvwServerConfig As System.Windows.Forms.TreeView
    Friend WithEvents grpSMTPServer As System.Windows.Forms.GroupBox
    Friend WithEvents chkSMTPEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPServer As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtSMTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPPassword As System.Windows.Forms.Label
    Friend WithEvents lblSMTPUsername As System.Windows.Forms.Label
    Friend WithEvents txtSMTPFromAccount As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPFromAccount As System.Windows.Forms.Label
    Friend WithEvents chkSMTPPause As System.Windows.Forms.CheckBox
    Friend WithEvents lblSMTPNote As System.Windows.Forms.Label
    Friend WithEvents txtDBVersion As System.Windows.Forms.TextBox
    Friend WithEvents lblDBVersion As System.Windows.Forms.Label
    Friend WithEvents lblCusServiceIntegrationNote As System.Windows.Forms.Label
End Class
