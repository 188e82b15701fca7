<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminUserOptions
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
        Me.grpGeneral = New System.Windows.Forms.GroupBox
        Me.lblDefaultPage = New System.Windows.Forms.Label
        Me.cboDefaultPage = New System.Windows.Forms.ComboBox
        Me.lblDefaultSkin = New System.Windows.Forms.Label
        Me.cboDefaultSkin = New System.Windows.Forms.ComboBox
        Me.lblAttachPath = New System.Windows.Forms.Label
        Me.txtAttachPath = New System.Windows.Forms.TextBox
        Me.chkAttachFlush = New System.Windows.Forms.CheckBox
        Me.lblSendMail = New System.Windows.Forms.Label
        Me.optSENDJaldetiaServer = New System.Windows.Forms.RadioButton
        Me.optSENDOutlook = New System.Windows.Forms.RadioButton
        Me.grpDefaults = New System.Windows.Forms.GroupBox
        Me.lblACC = New System.Windows.Forms.Label
        Me.chkACCActive = New System.Windows.Forms.CheckBox
        Me.chkACCPartner = New System.Windows.Forms.CheckBox
        Me.cboACCCountry = New System.Windows.Forms.ComboBox
        Me.cboACCCategory = New System.Windows.Forms.ComboBox
        Me.lblCON = New System.Windows.Forms.Label
        Me.chkCONActive = New System.Windows.Forms.CheckBox
        Me.lblACT = New System.Windows.Forms.Label
        Me.chkACTPrivate = New System.Windows.Forms.CheckBox
        Me.cboACTType = New System.Windows.Forms.ComboBox
        Me.lblCAL = New System.Windows.Forms.Label
        Me.cboCALView = New System.Windows.Forms.ComboBox
        Me.lblTODO = New System.Windows.Forms.Label
        Me.chkTODOPublic = New System.Windows.Forms.CheckBox
        Me.chkTODOCompleted = New System.Windows.Forms.CheckBox
        Me.lblLEAD = New System.Windows.Forms.Label
        Me.chkLEADActive = New System.Windows.Forms.CheckBox
        Me.cboLEADCountry = New System.Windows.Forms.ComboBox
        Me.lblOPP = New System.Windows.Forms.Label
        Me.chkOPPActive = New System.Windows.Forms.CheckBox
        Me.cboOPPCountry = New System.Windows.Forms.ComboBox
        Me.lblREP = New System.Windows.Forms.Label
        Me.chkREPPublic = New System.Windows.Forms.CheckBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.grpGeneral.SuspendLayout()
        Me.grpDefaults.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpGeneral
        '
        Me.grpGeneral.Controls.Add(Me.optSENDOutlook)
        Me.grpGeneral.Controls.Add(Me.optSENDJaldetiaServer)
        Me.grpGeneral.Controls.Add(Me.lblSendMail)
        Me.grpGeneral.Controls.Add(Me.chkAttachFlush)
        Me.grpGeneral.Controls.Add(Me.txtAttachPath)
        Me.grpGeneral.Controls.Add(Me.lblAttachPath)
        Me.grpGeneral.Controls.Add(Me.cboDefaultSkin)
        Me.grpGeneral.Controls.Add(Me.lblDefaultSkin)
        Me.grpGeneral.Controls.Add(Me.cboDefaultPage)
        Me.grpGeneral.Controls.Add(Me.lblDefaultPage)
        Me.grpGeneral.Location = New System.Drawing.Point(12, 12)
        Me.grpGeneral.Name = "grpGeneral"
        Me.grpGeneral.Size = New System.Drawing.Size(596, 130)
        Me.grpGeneral.TabIndex = 0
        Me.grpGeneral.Text = "General"
        '
        'lblDefaultPage
        '
        Me.lblDefaultPage.AutoSize = True
        Me.lblDefaultPage.Location = New System.Drawing.Point(12, 24)
        Me.lblDefaultPage.Name = "lblDefaultPage"
        Me.lblDefaultPage.TabIndex = 0
        Me.lblDefaultPage.Text = "Start Page:"
        '
        'cboDefaultPage
        '
        Me.cboDefaultPage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultPage.FormattingEnabled = True
        Me.cboDefaultPage.Items.AddRange(New Object() {"Getting Started", "Calendar", "Activities", "To Do", "Accounts", "Contacts", "Sales", "Cases", "KB", "Products", "Dashboard", "Reports"})
        Me.cboDefaultPage.Location = New System.Drawing.Point(130, 21)
        Me.cboDefaultPage.Name = "cboDefaultPage"
        Me.cboDefaultPage.Size = New System.Drawing.Size(180, 21)
        Me.cboDefaultPage.TabIndex = 1
        '
        'lblDefaultSkin
        '
        Me.lblDefaultSkin.AutoSize = True
        Me.lblDefaultSkin.Location = New System.Drawing.Point(330, 24)
        Me.lblDefaultSkin.Name = "lblDefaultSkin"
        Me.lblDefaultSkin.TabIndex = 2
        Me.lblDefaultSkin.Text = "Skin:"
        '
        'cboDefaultSkin
        '
        Me.cboDefaultSkin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDefaultSkin.FormattingEnabled = True
        Me.cboDefaultSkin.Items.AddRange(New Object() {"Blue", "Black", "Silver"})
        Me.cboDefaultSkin.Location = New System.Drawing.Point(400, 21)
        Me.cboDefaultSkin.Name = "cboDefaultSkin"
        Me.cboDefaultSkin.Size = New System.Drawing.Size(120, 21)
        Me.cboDefaultSkin.TabIndex = 3
        '
        'lblAttachPath
        '
        Me.lblAttachPath.AutoSize = True
        Me.lblAttachPath.Location = New System.Drawing.Point(12, 54)
        Me.lblAttachPath.Name = "lblAttachPath"
        Me.lblAttachPath.TabIndex = 4
        Me.lblAttachPath.Text = "Attachments Path:"
        '
        'txtAttachPath
        '
        Me.txtAttachPath.Location = New System.Drawing.Point(130, 51)
        Me.txtAttachPath.Name = "txtAttachPath"
        Me.txtAttachPath.Size = New System.Drawing.Size(300, 20)
        Me.txtAttachPath.TabIndex = 5
        '
        'chkAttachFlush
        '
        Me.chkAttachFlush.AutoSize = True
        Me.chkAttachFlush.UseVisualStyleBackColor = True
        Me.chkAttachFlush.Location = New System.Drawing.Point(440, 53)
        Me.chkAttachFlush.Name = "chkAttachFlush"
        Me.chkAttachFlush.TabIndex = 6
        Me.chkAttachFlush.Text = "Empty on exit"
        '
        'lblSendMail
        '
        Me.lblSendMail.AutoSize = True
        Me.lblSendMail.Location = New System.Drawing.Point(12, 84)
        Me.lblSendMail.Name = "lblSendMail"
        Me.lblSendMail.TabIndex = 7
        Me.lblSendMail.Text = "Send E-Mail With:"
        '
        'optSENDJaldetiaServer
        '
        Me.optSENDJaldetiaServer.AutoSize = True
        Me.optSENDJaldetiaServer.UseVisualStyleBackColor = True
        Me.optSENDJaldetiaServer.Location = New System.Drawing.Point(130, 82)
        Me.optSENDJaldetiaServer.Name = "optSENDJaldetiaServer"
        Me.optSENDJaldetiaServer.TabIndex = 8
        Me.optSENDJaldetiaServer.Text = "DorvoTor Server"
        '
        'optSENDOutlook
        '
        Me.optSENDOutlook.AutoSize = True
        Me.optSENDOutlook.UseVisualStyleBackColor = True
        Me.optSENDOutlook.Location = New System.Drawing.Point(280, 82)
        Me.optSENDOutlook.Name = "optSENDOutlook"
        Me.optSENDOutlook.TabIndex = 9
        Me.optSENDOutlook.Text = "Outlook"
        '
        'grpDefaults
        '
        Me.grpDefaults.Controls.Add(Me.chkREPPublic)
        Me.grpDefaults.Controls.Add(Me.lblREP)
        Me.grpDefaults.Controls.Add(Me.cboOPPCountry)
        Me.grpDefaults.Controls.Add(Me.chkOPPActive)
        Me.grpDefaults.Controls.Add(Me.lblOPP)
        Me.grpDefaults.Controls.Add(Me.cboLEADCountry)
        Me.grpDefaults.Controls.Add(Me.chkLEADActive)
        Me.grpDefaults.Controls.Add(Me.lblLEAD)
        Me.grpDefaults.Controls.Add(Me.chkTODOCompleted)
        Me.grpDefaults.Controls.Add(Me.chkTODOPublic)
        Me.grpDefaults.Controls.Add(Me.lblTODO)
        Me.grpDefaults.Controls.Add(Me.cboCALView)
        Me.grpDefaults.Controls.Add(Me.lblCAL)
        Me.grpDefaults.Controls.Add(Me.cboACTType)
        Me.grpDefaults.Controls.Add(Me.chkACTPrivate)
        Me.grpDefaults.Controls.Add(Me.lblACT)
        Me.grpDefaults.Controls.Add(Me.chkCONActive)
        Me.grpDefaults.Controls.Add(Me.lblCON)
        Me.grpDefaults.Controls.Add(Me.cboACCCategory)
        Me.grpDefaults.Controls.Add(Me.cboACCCountry)
        Me.grpDefaults.Controls.Add(Me.chkACCPartner)
        Me.grpDefaults.Controls.Add(Me.chkACCActive)
        Me.grpDefaults.Controls.Add(Me.lblACC)
        Me.grpDefaults.Location = New System.Drawing.Point(12, 150)
        Me.grpDefaults.Name = "grpDefaults"
        Me.grpDefaults.Size = New System.Drawing.Size(596, 300)
        Me.grpDefaults.TabIndex = 1
        Me.grpDefaults.Text = "New Records"
        '
        'lblACC
        '
        Me.lblACC.AutoSize = True
        Me.lblACC.Location = New System.Drawing.Point(12, 26)
        Me.lblACC.Name = "lblACC"
        Me.lblACC.TabIndex = 0
        Me.lblACC.Text = "Accounts:"
        '
        'chkACCActive
        '
        Me.chkACCActive.AutoSize = True
        Me.chkACCActive.UseVisualStyleBackColor = True
        Me.chkACCActive.Location = New System.Drawing.Point(100, 24)
        Me.chkACCActive.Name = "chkACCActive"
        Me.chkACCActive.TabIndex = 1
        Me.chkACCActive.Text = "Active"
        '
        'chkACCPartner
        '
        Me.chkACCPartner.AutoSize = True
        Me.chkACCPartner.UseVisualStyleBackColor = True
        Me.chkACCPartner.Location = New System.Drawing.Point(170, 24)
        Me.chkACCPartner.Name = "chkACCPartner"
        Me.chkACCPartner.TabIndex = 2
        Me.chkACCPartner.Text = "Partner"
        '
        'cboACCCountry
        '
        Me.cboACCCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboACCCountry.FormattingEnabled = True
        Me.cboACCCountry.Location = New System.Drawing.Point(250, 22)
        Me.cboACCCountry.Name = "cboACCCountry"
        Me.cboACCCountry.Size = New System.Drawing.Size(150, 21)
        Me.cboACCCountry.TabIndex = 3
        '
        'cboACCCategory
        '
        Me.cboACCCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboACCCategory.FormattingEnabled = True
        Me.cboACCCategory.Location = New System.Drawing.Point(410, 22)
        Me.cboACCCategory.Name = "cboACCCategory"
        Me.cboACCCategory.Size = New System.Drawing.Size(170, 21)
        Me.cboACCCategory.TabIndex = 4
        '
        'lblCON
        '
        Me.lblCON.AutoSize = True
        Me.lblCON.Location = New System.Drawing.Point(12, 56)
        Me.lblCON.Name = "lblCON"
        Me.lblCON.TabIndex = 5
        Me.lblCON.Text = "Contacts:"
        '
        'chkCONActive
        '
        Me.chkCONActive.AutoSize = True
        Me.chkCONActive.UseVisualStyleBackColor = True
        Me.chkCONActive.Location = New System.Drawing.Point(100, 54)
        Me.chkCONActive.Name = "chkCONActive"
        Me.chkCONActive.TabIndex = 6
        Me.chkCONActive.Text = "Active"
        '
        'lblACT
        '
        Me.lblACT.AutoSize = True
        Me.lblACT.Location = New System.Drawing.Point(12, 86)
        Me.lblACT.Name = "lblACT"
        Me.lblACT.TabIndex = 7
        Me.lblACT.Text = "Activities:"
        '
        'chkACTPrivate
        '
        Me.chkACTPrivate.AutoSize = True
        Me.chkACTPrivate.UseVisualStyleBackColor = True
        Me.chkACTPrivate.Location = New System.Drawing.Point(100, 84)
        Me.chkACTPrivate.Name = "chkACTPrivate"
        Me.chkACTPrivate.TabIndex = 8
        Me.chkACTPrivate.Text = "Private"
        '
        'cboACTType
        '
        Me.cboACTType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboACTType.FormattingEnabled = True
        Me.cboACTType.Location = New System.Drawing.Point(250, 82)
        Me.cboACTType.Name = "cboACTType"
        Me.cboACTType.Size = New System.Drawing.Size(150, 21)
        Me.cboACTType.TabIndex = 9
        '
        'lblCAL
        '
        Me.lblCAL.AutoSize = True
        Me.lblCAL.Location = New System.Drawing.Point(12, 116)
        Me.lblCAL.Name = "lblCAL"
        Me.lblCAL.TabIndex = 10
        Me.lblCAL.Text = "Calendar:"
        '
        'cboCALView
        '
        Me.cboCALView.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCALView.FormattingEnabled = True
        Me.cboCALView.Items.AddRange(New Object() {"Day View", "5 Week View", "7 Week View", "Month View"})
        Me.cboCALView.Location = New System.Drawing.Point(250, 112)
        Me.cboCALView.Name = "cboCALView"
        Me.cboCALView.Size = New System.Drawing.Size(150, 21)
        Me.cboCALView.TabIndex = 11
        '
        'lblTODO
        '
        Me.lblTODO.AutoSize = True
        Me.lblTODO.Location = New System.Drawing.Point(12, 146)
        Me.lblTODO.Name = "lblTODO"
        Me.lblTODO.TabIndex = 12
        Me.lblTODO.Text = "To Do:"
        '
        'chkTODOPublic
        '
        Me.chkTODOPublic.AutoSize = True
        Me.chkTODOPublic.UseVisualStyleBackColor = True
        Me.chkTODOPublic.Location = New System.Drawing.Point(100, 144)
        Me.chkTODOPublic.Name = "chkTODOPublic"
        Me.chkTODOPublic.TabIndex = 13
        Me.chkTODOPublic.Text = "Public"
        '
        'chkTODOCompleted
        '
        Me.chkTODOCompleted.AutoSize = True
        Me.chkTODOCompleted.UseVisualStyleBackColor = True
        Me.chkTODOCompleted.Location = New System.Drawing.Point(170, 144)
        Me.chkTODOCompleted.Name = "chkTODOCompleted"
        Me.chkTODOCompleted.TabIndex = 14
        Me.chkTODOCompleted.Text = "Completed"
        '
        'lblLEAD
        '
        Me.lblLEAD.AutoSize = True
        Me.lblLEAD.Location = New System.Drawing.Point(12, 176)
        Me.lblLEAD.Name = "lblLEAD"
        Me.lblLEAD.TabIndex = 15
        Me.lblLEAD.Text = "Leads:"
        '
        'chkLEADActive
        '
        Me.chkLEADActive.AutoSize = True
        Me.chkLEADActive.UseVisualStyleBackColor = True
        Me.chkLEADActive.Location = New System.Drawing.Point(100, 174)
        Me.chkLEADActive.Name = "chkLEADActive"
        Me.chkLEADActive.TabIndex = 16
        Me.chkLEADActive.Text = "Active"
        '
        'cboLEADCountry
        '
        Me.cboLEADCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboLEADCountry.FormattingEnabled = True
        Me.cboLEADCountry.Location = New System.Drawing.Point(250, 172)
        Me.cboLEADCountry.Name = "cboLEADCountry"
        Me.cboLEADCountry.Size = New System.Drawing.Size(150, 21)
        Me.cboLEADCountry.TabIndex = 17
        '
        'lblOPP
        '
        Me.lblOPP.AutoSize = True
        Me.lblOPP.Location = New System.Drawing.Point(12, 206)
        Me.lblOPP.Name = "lblOPP"
        Me.lblOPP.TabIndex = 18
        Me.lblOPP.Text = "Opportunities:"
        '
        'chkOPPActive
        '
        Me.chkOPPActive.AutoSize = True
        Me.chkOPPActive.UseVisualStyleBackColor = True
        Me.chkOPPActive.Location = New System.Drawing.Point(100, 204)
        Me.chkOPPActive.Name = "chkOPPActive"
        Me.chkOPPActive.TabIndex = 19
        Me.chkOPPActive.Text = "Active"
        '
        'cboOPPCountry
        '
        Me.cboOPPCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboOPPCountry.FormattingEnabled = True
        Me.cboOPPCountry.Location = New System.Drawing.Point(250, 202)
        Me.cboOPPCountry.Name = "cboOPPCountry"
        Me.cboOPPCountry.Size = New System.Drawing.Size(150, 21)
        Me.cboOPPCountry.TabIndex = 20
        '
        'lblREP
        '
        Me.lblREP.AutoSize = True
        Me.lblREP.Location = New System.Drawing.Point(12, 236)
        Me.lblREP.Name = "lblREP"
        Me.lblREP.TabIndex = 21
        Me.lblREP.Text = "Reports:"
        '
        'chkREPPublic
        '
        Me.chkREPPublic.AutoSize = True
        Me.chkREPPublic.UseVisualStyleBackColor = True
        Me.chkREPPublic.Location = New System.Drawing.Point(100, 234)
        Me.chkREPPublic.Name = "chkREPPublic"
        Me.chkREPPublic.TabIndex = 22
        Me.chkREPPublic.Text = "Public"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 460)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 26)
        Me.lblStatus.TabIndex = 2
        '
        'cmdUpdate
        '
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Location = New System.Drawing.Point(440, 484)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(80, 24)
        Me.cmdUpdate.TabIndex = 3
        Me.cmdUpdate.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(528, 484)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "&Close"
        '
        'frmAdminUserOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 520)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.grpDefaults)
        Me.Controls.Add(Me.grpGeneral)
        Me.Name = "frmAdminUserOptions"
        Me.Text = "User Options"
        Me.grpDefaults.ResumeLayout(False)
        Me.grpDefaults.PerformLayout()
        Me.grpGeneral.ResumeLayout(False)
        Me.grpGeneral.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpGeneral As System.Windows.Forms.GroupBox
    Friend WithEvents lblDefaultPage As System.Windows.Forms.Label
    Friend WithEvents cboDefaultPage As System.Windows.Forms.ComboBox
    Friend WithEvents lblDefaultSkin As System.Windows.Forms.Label
    Friend WithEvents cboDefaultSkin As System.Windows.Forms.ComboBox
    Friend WithEvents lblAttachPath As System.Windows.Forms.Label
    Friend WithEvents txtAttachPath As System.Windows.Forms.TextBox
    Friend WithEvents chkAttachFlush As System.Windows.Forms.CheckBox
    Friend WithEvents lblSendMail As System.Windows.Forms.Label
    Friend WithEvents optSENDJaldetiaServer As System.Windows.Forms.RadioButton
    Friend WithEvents optSENDOutlook As System.Windows.Forms.RadioButton
    Friend WithEvents grpDefaults As System.Windows.Forms.GroupBox
    Friend WithEvents lblACC As System.Windows.Forms.Label
    Friend WithEvents chkACCActive As System.Windows.Forms.CheckBox
    Friend WithEvents chkACCPartner As System.Windows.Forms.CheckBox
    Friend WithEvents cboACCCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cboACCCategory As System.Windows.Forms.ComboBox
    Friend WithEvents lblCON As System.Windows.Forms.Label
    Friend WithEvents chkCONActive As System.Windows.Forms.CheckBox
    Friend WithEvents lblACT As System.Windows.Forms.Label
    Friend WithEvents chkACTPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents cboACTType As System.Windows.Forms.ComboBox
    Friend WithEvents lblCAL As System.Windows.Forms.Label
    Friend WithEvents cboCALView As System.Windows.Forms.ComboBox
    Friend WithEvents lblTODO As System.Windows.Forms.Label
    Friend WithEvents chkTODOPublic As System.Windows.Forms.CheckBox
    Friend WithEvents chkTODOCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents lblLEAD As System.Windows.Forms.Label
    Friend WithEvents chkLEADActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboLEADCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblOPP As System.Windows.Forms.Label
    Friend WithEvents chkOPPActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboOPPCountry As System.Windows.Forms.ComboBox
    Friend WithEvents lblREP As System.Windows.Forms.Label
    Friend WithEvents chkREPPublic As System.Windows.Forms.CheckBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
