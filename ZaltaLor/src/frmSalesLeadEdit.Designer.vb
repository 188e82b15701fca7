Partial Class frmSalesLeadEdit
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab11 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab12 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab13 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab14 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTab1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
        Dim RibbonGroup1 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send E-Mail")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Promote To Opp")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Set Action Plan")
        Dim RibbonGroup2 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Spell Check", "Spell Check")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim RibbonGroup3 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Reports", "Reports")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activity Report")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send E-Mail")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Promote To Opp")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Requirement")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Address")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Note")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activity Report")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Requirement")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Address")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Note")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Set Action Plan")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesLeadEdit))
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblPriView = New System.Windows.Forms.LinkLabel
        Me.lblConPrimary = New System.Windows.Forms.LinkLabel
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblCreateNewContact = New System.Windows.Forms.LinkLabel
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtContactName = New System.Windows.Forms.TextBox
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblEMail = New System.Windows.Forms.Label
        Me.lblContactName = New System.Windows.Forms.Label
        Me.lblMobile = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblEcoView = New System.Windows.Forms.LinkLabel
        Me.txtEcoContactName = New System.Windows.Forms.TextBox
        Me.lblConEconomic = New System.Windows.Forms.LinkLabel
        Me.txtEcoMobile = New System.Windows.Forms.TextBox
        Me.lblEcoPhone = New System.Windows.Forms.Label
        Me.lblEcoEmail = New System.Windows.Forms.Label
        Me.lblEcoFax = New System.Windows.Forms.Label
        Me.lblEcoMobile = New System.Windows.Forms.Label
        Me.txtEcoEMail = New System.Windows.Forms.TextBox
        Me.txtEcoFax = New System.Windows.Forms.TextBox
        Me.txtEcoPhone = New System.Windows.Forms.TextBox
        Me.lblEcoContactName = New System.Windows.Forms.Label
        Me.UltraTabPageControl11 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblTechView = New System.Windows.Forms.LinkLabel
        Me.txtTechContactName = New System.Windows.Forms.TextBox
        Me.lblConTechnical = New System.Windows.Forms.LinkLabel
        Me.txtTechMobile = New System.Windows.Forms.TextBox
        Me.lblTechPhone = New System.Windows.Forms.Label
        Me.lblTechEMail = New System.Windows.Forms.Label
        Me.lblTechFax = New System.Windows.Forms.Label
        Me.lblTechMobile = New System.Windows.Forms.Label
        Me.txtTechEMail = New System.Windows.Forms.TextBox
        Me.txtTechFax = New System.Windows.Forms.TextBox
        Me.txtTechPhone = New System.Windows.Forms.TextBox
        Me.lblTechContactName = New System.Windows.Forms.Label
        Me.UltraTabPageControl12 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblUserView = New System.Windows.Forms.LinkLabel
        Me.txtUserContactName = New System.Windows.Forms.TextBox
        Me.lblConUser = New System.Windows.Forms.LinkLabel
        Me.txtUserMobile = New System.Windows.Forms.TextBox
        Me.lblUserPhone = New System.Windows.Forms.Label
        Me.lblUserEMail = New System.Windows.Forms.Label
        Me.lblUserFax = New System.Windows.Forms.Label
        Me.lblUserMobile = New System.Windows.Forms.Label
        Me.txtUserEMail = New System.Windows.Forms.TextBox
        Me.txtUserFax = New System.Windows.Forms.TextBox
        Me.txtUserPhone = New System.Windows.Forms.TextBox
        Me.lblUserContactName = New System.Windows.Forms.Label
        Me.UltraTabPageControl13 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblCoaView = New System.Windows.Forms.LinkLabel
        Me.txtCoaContactName = New System.Windows.Forms.TextBox
        Me.lblConCoach = New System.Windows.Forms.LinkLabel
        Me.txtCoaMobile = New System.Windows.Forms.TextBox
        Me.lblCoaPhone = New System.Windows.Forms.Label
        Me.lblCoaEMail = New System.Windows.Forms.Label
        Me.lblCoaFax = New System.Windows.Forms.Label
        Me.lblCoaMobile = New System.Windows.Forms.Label
        Me.txtCoaEMail = New System.Windows.Forms.TextBox
        Me.txtCoaFax = New System.Windows.Forms.TextBox
        Me.txtCoaPhone = New System.Windows.Forms.TextBox
        Me.lblCoaContactName = New System.Windows.Forms.Label
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.tabKeyContacts = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage2 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.txtZIPCode = New System.Windows.Forms.TextBox
        Me.cboAssign = New System.Windows.Forms.ComboBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblZIPCode = New System.Windows.Forms.Label
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblLeadReq = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.lblLeadName = New System.Windows.Forms.Label
        Me.txtLeadReq = New System.Windows.Forms.TextBox
        Me.txtLeadName = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblClearStatus = New System.Windows.Forms.LinkLabel
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.lblStatusReason = New System.Windows.Forms.Label
        Me.optSusp = New System.Windows.Forms.RadioButton
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.optWon = New System.Windows.Forms.RadioButton
        Me.optLost = New System.Windows.Forms.RadioButton
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdLinkAct = New System.Windows.Forms.Button
        Me.lvwActivities = New System.Windows.Forms.ListView
        Me.cmdViewAct = New System.Windows.Forms.Button
        Me.cmdDeleteAct = New System.Windows.Forms.Button
        Me.cmdAddAct = New System.Windows.Forms.Button
        Me.cmdEditAct = New System.Windows.Forms.Button
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtLeadNotes = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdViewContact = New System.Windows.Forms.Button
        Me.lvwContacts = New System.Windows.Forms.ListView
        Me.cmdAddContact = New System.Windows.Forms.Button
        Me.cmdLinkContact = New System.Windows.Forms.Button
        Me.cmdEditContact = New System.Windows.Forms.Button
        Me.cmdDeleteContact = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblStatusMain = New Infragistics.Win.Misc.UltraLabel
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmSalesLeadEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl9.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        Me.UltraTabPageControl11.SuspendLayout()
        Me.UltraTabPageControl12.SuspendLayout()
        Me.UltraTabPageControl13.SuspendLayout()
        Me.UltraTabPageControl1.SuspendLayout()
        CType(Me.tabKeyContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabKeyContacts.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSalesLeadEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.lblPriView)
        Me.UltraTabPageControl9.Controls.Add(Me.lblConPrimary)
        Me.UltraTabPageControl9.Controls.Add(Me.lblPhone)
        Me.UltraTabPageControl9.Controls.Add(Me.lblCreateNewContact)
        Me.UltraTabPageControl9.Controls.Add(Me.lblFax)
        Me.UltraTabPageControl9.Controls.Add(Me.txtContactName)
        Me.UltraTabPageControl9.Controls.Add(Me.txtEMail)
        Me.UltraTabPageControl9.Controls.Add(Me.txtMobile)
        Me.UltraTabPageControl9.Controls.Add(Me.txtPhone)
        Me.UltraTabPageControl9.Controls.Add(Me.lblEMail)
        Me.UltraTabPageControl9.Controls.Add(Me.lblContactName)
        Me.UltraTabPageControl9.Controls.Add(Me.lblMobile)
        Me.UltraTabPageControl9.Controls.Add(Me.txtFax)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(793, 135)
        '
        'lblPriView
        '
        Me.lblPriView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPriView.AutoSize = True
        Me.lblPriView.BackColor = System.Drawing.Color.Transparent
        Me.lblPriView.Location = New System.Drawing.Point(711, 18)
        Me.lblPriView.Name = "lblPriView"
        Me.lblPriView.Size = New System.Drawing.Size(70, 13)
        Me.lblPriView.TabIndex = 11
        Me.lblPriView.TabStop = True
        Me.lblPriView.Text = "View Contact"
        '
        'lblConPrimary
        '
        Me.lblConPrimary.AutoSize = True
        Me.lblConPrimary.BackColor = System.Drawing.Color.Transparent
        Me.lblConPrimary.Location = New System.Drawing.Point(90, 18)
        Me.lblConPrimary.Name = "lblConPrimary"
        Me.lblConPrimary.Size = New System.Drawing.Size(63, 13)
        Me.lblConPrimary.TabIndex = 9
        Me.lblConPrimary.TabStop = True
        Me.lblConPrimary.Text = "Set Contact"
        '
        'lblPhone
        '
        Me.lblPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPhone.AutoSize = True
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(584, 48)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblPhone.TabIndex = 4
        Me.lblPhone.Text = "Phone"
        '
        'lblCreateNewContact
        '
        Me.lblCreateNewContact.AutoSize = True
        Me.lblCreateNewContact.BackColor = System.Drawing.Color.Transparent
        Me.lblCreateNewContact.Location = New System.Drawing.Point(159, 18)
        Me.lblCreateNewContact.Name = "lblCreateNewContact"
        Me.lblCreateNewContact.Size = New System.Drawing.Size(103, 13)
        Me.lblCreateNewContact.TabIndex = 10
        Me.lblCreateNewContact.TabStop = True
        Me.lblCreateNewContact.Text = "Create New Contact"
        '
        'lblFax
        '
        Me.lblFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFax.AutoSize = True
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.Location = New System.Drawing.Point(584, 74)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(24, 13)
        Me.lblFax.TabIndex = 6
        Me.lblFax.Text = "Fax"
        '
        'txtContactName
        '
        Me.txtContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactName.Location = New System.Drawing.Point(93, 45)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(476, 20)
        Me.txtContactName.TabIndex = 12
        '
        'txtEMail
        '
        Me.txtEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEMail.Location = New System.Drawing.Point(93, 71)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(476, 20)
        Me.txtEMail.TabIndex = 13
        '
        'txtMobile
        '
        Me.txtMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMobile.Location = New System.Drawing.Point(646, 97)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(135, 20)
        Me.txtMobile.TabIndex = 16
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(646, 45)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(135, 20)
        Me.txtPhone.TabIndex = 14
        '
        'lblEMail
        '
        Me.lblEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEMail.AutoSize = True
        Me.lblEMail.BackColor = System.Drawing.Color.Transparent
        Me.lblEMail.Location = New System.Drawing.Point(3, 74)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(36, 13)
        Me.lblEMail.TabIndex = 2
        Me.lblEMail.Text = "E-Mail"
        '
        'lblContactName
        '
        Me.lblContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblContactName.AutoSize = True
        Me.lblContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblContactName.Location = New System.Drawing.Point(3, 48)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(75, 13)
        Me.lblContactName.TabIndex = 0
        Me.lblContactName.Text = "Contact Name"
        '
        'lblMobile
        '
        Me.lblMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Location = New System.Drawing.Point(584, 100)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblMobile.TabIndex = 8
        Me.lblMobile.Text = "Mobile"
        '
        'txtFax
        '
        Me.txtFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFax.Location = New System.Drawing.Point(646, 71)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(135, 20)
        Me.txtFax.TabIndex = 15
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.lblEcoView)
        Me.UltraTabPageControl10.Controls.Add(Me.txtEcoContactName)
        Me.UltraTabPageControl10.Controls.Add(Me.lblConEconomic)
        Me.UltraTabPageControl10.Controls.Add(Me.txtEcoMobile)
        Me.UltraTabPageControl10.Controls.Add(Me.lblEcoPhone)
        Me.UltraTabPageControl10.Controls.Add(Me.lblEcoEmail)
        Me.UltraTabPageControl10.Controls.Add(Me.lblEcoFax)
        Me.UltraTabPageControl10.Controls.Add(Me.lblEcoMobile)
        Me.UltraTabPageControl10.Controls.Add(Me.txtEcoEMail)
        Me.UltraTabPageControl10.Controls.Add(Me.txtEcoFax)
        Me.UltraTabPageControl10.Controls.Add(Me.txtEcoPhone)
        Me.UltraTabPageControl10.Controls.Add(Me.lblEcoContactName)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(793, 135)
        '
        'lblEcoView
        '
        Me.lblEcoView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEcoView.AutoSize = True
        Me.lblEcoView.BackColor = System.Drawing.Color.Transparent
        Me.lblEcoView.Location = New System.Drawing.Point(711, 18)
        Me.lblEcoView.Name = "lblEcoView"
        Me.lblEcoView.Size = New System.Drawing.Size(70, 13)
        Me.lblEcoView.TabIndex = 18
        Me.lblEcoView.TabStop = True
        Me.lblEcoView.Text = "View Contact"
        '
        'txtEcoContactName
        '
        Me.txtEcoContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEcoContactName.Location = New System.Drawing.Point(93, 45)
        Me.txtEcoContactName.Name = "txtEcoContactName"
        Me.txtEcoContactName.ReadOnly = True
        Me.txtEcoContactName.Size = New System.Drawing.Size(476, 20)
        Me.txtEcoContactName.TabIndex = 19
        '
        'lblConEconomic
        '
        Me.lblConEconomic.AutoSize = True
        Me.lblConEconomic.BackColor = System.Drawing.Color.Transparent
        Me.lblConEconomic.Location = New System.Drawing.Point(90, 18)
        Me.lblConEconomic.Name = "lblConEconomic"
        Me.lblConEconomic.Size = New System.Drawing.Size(63, 13)
        Me.lblConEconomic.TabIndex = 17
        Me.lblConEconomic.TabStop = True
        Me.lblConEconomic.Text = "Set Contact"
        '
        'txtEcoMobile
        '
        Me.txtEcoMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEcoMobile.Location = New System.Drawing.Point(646, 97)
        Me.txtEcoMobile.Name = "txtEcoMobile"
        Me.txtEcoMobile.ReadOnly = True
        Me.txtEcoMobile.Size = New System.Drawing.Size(135, 20)
        Me.txtEcoMobile.TabIndex = 23
        '
        'lblEcoPhone
        '
        Me.lblEcoPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEcoPhone.AutoSize = True
        Me.lblEcoPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblEcoPhone.Location = New System.Drawing.Point(584, 48)
        Me.lblEcoPhone.Name = "lblEcoPhone"
        Me.lblEcoPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblEcoPhone.TabIndex = 55
        Me.lblEcoPhone.Text = "Phone"
        '
        'lblEcoEmail
        '
        Me.lblEcoEmail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEcoEmail.AutoSize = True
        Me.lblEcoEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEcoEmail.Location = New System.Drawing.Point(3, 74)
        Me.lblEcoEmail.Name = "lblEcoEmail"
        Me.lblEcoEmail.Size = New System.Drawing.Size(36, 13)
        Me.lblEcoEmail.TabIndex = 53
        Me.lblEcoEmail.Text = "E-Mail"
        '
        'lblEcoFax
        '
        Me.lblEcoFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEcoFax.AutoSize = True
        Me.lblEcoFax.BackColor = System.Drawing.Color.Transparent
        Me.lblEcoFax.Location = New System.Drawing.Point(584, 74)
        Me.lblEcoFax.Name = "lblEcoFax"
        Me.lblEcoFax.Size = New System.Drawing.Size(24, 13)
        Me.lblEcoFax.TabIndex = 57
        Me.lblEcoFax.Text = "Fax"
        '
        'lblEcoMobile
        '
        Me.lblEcoMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEcoMobile.AutoSize = True
        Me.lblEcoMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblEcoMobile.Location = New System.Drawing.Point(584, 100)
        Me.lblEcoMobile.Name = "lblEcoMobile"
        Me.lblEcoMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblEcoMobile.TabIndex = 59
        Me.lblEcoMobile.Text = "Mobile"
        '
        'txtEcoEMail
        '
        Me.txtEcoEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEcoEMail.Location = New System.Drawing.Point(93, 71)
        Me.txtEcoEMail.Name = "txtEcoEMail"
        Me.txtEcoEMail.ReadOnly = True
        Me.txtEcoEMail.Size = New System.Drawing.Size(476, 20)
        Me.txtEcoEMail.TabIndex = 20
        '
        'txtEcoFax
        '
        Me.txtEcoFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEcoFax.Location = New System.Drawing.Point(646, 71)
        Me.txtEcoFax.Name = "txtEcoFax"
        Me.txtEcoFax.ReadOnly = True
        Me.txtEcoFax.Size = New System.Drawing.Size(135, 20)
        Me.txtEcoFax.TabIndex = 22
        '
        'txtEcoPhone
        '
        Me.txtEcoPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEcoPhone.Location = New System.Drawing.Point(646, 45)
        Me.txtEcoPhone.Name = "txtEcoPhone"
        Me.txtEcoPhone.ReadOnly = True
        Me.txtEcoPhone.Size = New System.Drawing.Size(135, 20)
        Me.txtEcoPhone.TabIndex = 21
        '
        'lblEcoContactName
        '
        Me.lblEcoContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEcoContactName.AutoSize = True
        Me.lblEcoContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblEcoContactName.Location = New System.Drawing.Point(3, 48)
        Me.lblEcoContactName.Name = "lblEcoContactName"
        Me.lblEcoContactName.Size = New System.Drawing.Size(75, 13)
        Me.lblEcoContactName.TabIndex = 51
        Me.lblEcoContactName.Text = "Contact Name"
        '
        'UltraTabPageControl11
        '
        Me.UltraTabPageControl11.Controls.Add(Me.lblTechView)
        Me.UltraTabPageControl11.Controls.Add(Me.txtTechContactName)
        Me.UltraTabPageControl11.Controls.Add(Me.lblConTechnical)
        Me.UltraTabPageControl11.Controls.Add(Me.txtTechMobile)
        Me.UltraTabPageControl11.Controls.Add(Me.lblTechPhone)
        Me.UltraTabPageControl11.Controls.Add(Me.lblTechEMail)
        Me.UltraTabPageControl11.Controls.Add(Me.lblTechFax)
        Me.UltraTabPageControl11.Controls.Add(Me.lblTechMobile)
        Me.UltraTabPageControl11.Controls.Add(Me.txtTechEMail)
        Me.UltraTabPageControl11.Controls.Add(Me.txtTechFax)
        Me.UltraTabPageControl11.Controls.Add(Me.txtTechPhone)
        Me.UltraTabPageControl11.Controls.Add(Me.lblTechContactName)
        Me.UltraTabPageControl11.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl11.Name = "UltraTabPageControl11"
        Me.UltraTabPageControl11.Size = New System.Drawing.Size(793, 135)
        '
        'lblTechView
        '
        Me.lblTechView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTechView.AutoSize = True
        Me.lblTechView.BackColor = System.Drawing.Color.Transparent
        Me.lblTechView.Location = New System.Drawing.Point(711, 18)
        Me.lblTechView.Name = "lblTechView"
        Me.lblTechView.Size = New System.Drawing.Size(70, 13)
        Me.lblTechView.TabIndex = 25
        Me.lblTechView.TabStop = True
        Me.lblTechView.Text = "View Contact"
        '
        'txtTechContactName
        '
        Me.txtTechContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechContactName.Location = New System.Drawing.Point(93, 45)
        Me.txtTechContactName.Name = "txtTechContactName"
        Me.txtTechContactName.ReadOnly = True
        Me.txtTechContactName.Size = New System.Drawing.Size(476, 20)
        Me.txtTechContactName.TabIndex = 26
        '
        'lblConTechnical
        '
        Me.lblConTechnical.AutoSize = True
        Me.lblConTechnical.BackColor = System.Drawing.Color.Transparent
        Me.lblConTechnical.Location = New System.Drawing.Point(90, 18)
        Me.lblConTechnical.Name = "lblConTechnical"
        Me.lblConTechnical.Size = New System.Drawing.Size(63, 13)
        Me.lblConTechnical.TabIndex = 24
        Me.lblConTechnical.TabStop = True
        Me.lblConTechnical.Text = "Set Contact"
        '
        'txtTechMobile
        '
        Me.txtTechMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechMobile.Location = New System.Drawing.Point(646, 97)
        Me.txtTechMobile.Name = "txtTechMobile"
        Me.txtTechMobile.ReadOnly = True
        Me.txtTechMobile.Size = New System.Drawing.Size(135, 20)
        Me.txtTechMobile.TabIndex = 30
        '
        'lblTechPhone
        '
        Me.lblTechPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTechPhone.AutoSize = True
        Me.lblTechPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblTechPhone.Location = New System.Drawing.Point(584, 48)
        Me.lblTechPhone.Name = "lblTechPhone"
        Me.lblTechPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblTechPhone.TabIndex = 65
        Me.lblTechPhone.Text = "Phone"
        '
        'lblTechEMail
        '
        Me.lblTechEMail.AutoSize = True
        Me.lblTechEMail.BackColor = System.Drawing.Color.Transparent
        Me.lblTechEMail.Location = New System.Drawing.Point(3, 74)
        Me.lblTechEMail.Name = "lblTechEMail"
        Me.lblTechEMail.Size = New System.Drawing.Size(36, 13)
        Me.lblTechEMail.TabIndex = 63
        Me.lblTechEMail.Text = "E-Mail"
        '
        'lblTechFax
        '
        Me.lblTechFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTechFax.AutoSize = True
        Me.lblTechFax.BackColor = System.Drawing.Color.Transparent
        Me.lblTechFax.Location = New System.Drawing.Point(584, 74)
        Me.lblTechFax.Name = "lblTechFax"
        Me.lblTechFax.Size = New System.Drawing.Size(24, 13)
        Me.lblTechFax.TabIndex = 67
        Me.lblTechFax.Text = "Fax"
        '
        'lblTechMobile
        '
        Me.lblTechMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTechMobile.AutoSize = True
        Me.lblTechMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblTechMobile.Location = New System.Drawing.Point(584, 100)
        Me.lblTechMobile.Name = "lblTechMobile"
        Me.lblTechMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblTechMobile.TabIndex = 69
        Me.lblTechMobile.Text = "Mobile"
        '
        'txtTechEMail
        '
        Me.txtTechEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechEMail.Location = New System.Drawing.Point(93, 71)
        Me.txtTechEMail.Name = "txtTechEMail"
        Me.txtTechEMail.ReadOnly = True
        Me.txtTechEMail.Size = New System.Drawing.Size(476, 20)
        Me.txtTechEMail.TabIndex = 27
        '
        'txtTechFax
        '
        Me.txtTechFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechFax.Location = New System.Drawing.Point(646, 71)
        Me.txtTechFax.Name = "txtTechFax"
        Me.txtTechFax.ReadOnly = True
        Me.txtTechFax.Size = New System.Drawing.Size(135, 20)
        Me.txtTechFax.TabIndex = 29
        '
        'txtTechPhone
        '
        Me.txtTechPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTechPhone.Location = New System.Drawing.Point(646, 45)
        Me.txtTechPhone.Name = "txtTechPhone"
        Me.txtTechPhone.ReadOnly = True
        Me.txtTechPhone.Size = New System.Drawing.Size(135, 20)
        Me.txtTechPhone.TabIndex = 28
        '
        'lblTechContactName
        '
        Me.lblTechContactName.AutoSize = True
        Me.lblTechContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblTechContactName.Location = New System.Drawing.Point(3, 48)
        Me.lblTechContactName.Name = "lblTechContactName"
        Me.lblTechContactName.Size = New System.Drawing.Size(75, 13)
        Me.lblTechContactName.TabIndex = 61
        Me.lblTechContactName.Text = "Contact Name"
        '
        'UltraTabPageControl12
        '
        Me.UltraTabPageControl12.Controls.Add(Me.lblUserView)
        Me.UltraTabPageControl12.Controls.Add(Me.txtUserContactName)
        Me.UltraTabPageControl12.Controls.Add(Me.lblConUser)
        Me.UltraTabPageControl12.Controls.Add(Me.txtUserMobile)
        Me.UltraTabPageControl12.Controls.Add(Me.lblUserPhone)
        Me.UltraTabPageControl12.Controls.Add(Me.lblUserEMail)
        Me.UltraTabPageControl12.Controls.Add(Me.lblUserFax)
        Me.UltraTabPageControl12.Controls.Add(Me.lblUserMobile)
        Me.UltraTabPageControl12.Controls.Add(Me.txtUserEMail)
        Me.UltraTabPageControl12.Controls.Add(Me.txtUserFax)
        Me.UltraTabPageControl12.Controls.Add(Me.txtUserPhone)
        Me.UltraTabPageControl12.Controls.Add(Me.lblUserContactName)
        Me.UltraTabPageControl12.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl12.Name = "UltraTabPageControl12"
        Me.UltraTabPageControl12.Size = New System.Drawing.Size(793, 135)
        '
        'lblUserView
        '
        Me.lblUserView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserView.AutoSize = True
        Me.lblUserView.BackColor = System.Drawing.Color.Transparent
        Me.lblUserView.Location = New System.Drawing.Point(711, 18)
        Me.lblUserView.Name = "lblUserView"
        Me.lblUserView.Size = New System.Drawing.Size(70, 13)
        Me.lblUserView.TabIndex = 32
        Me.lblUserView.TabStop = True
        Me.lblUserView.Text = "View Contact"
        '
        'txtUserContactName
        '
        Me.txtUserContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserContactName.Location = New System.Drawing.Point(93, 45)
        Me.txtUserContactName.Name = "txtUserContactName"
        Me.txtUserContactName.ReadOnly = True
        Me.txtUserContactName.Size = New System.Drawing.Size(476, 20)
        Me.txtUserContactName.TabIndex = 33
        '
        'lblConUser
        '
        Me.lblConUser.AutoSize = True
        Me.lblConUser.BackColor = System.Drawing.Color.Transparent
        Me.lblConUser.Location = New System.Drawing.Point(90, 18)
        Me.lblConUser.Name = "lblConUser"
        Me.lblConUser.Size = New System.Drawing.Size(63, 13)
        Me.lblConUser.TabIndex = 31
        Me.lblConUser.TabStop = True
        Me.lblConUser.Text = "Set Contact"
        '
        'txtUserMobile
        '
        Me.txtUserMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserMobile.Location = New System.Drawing.Point(646, 97)
        Me.txtUserMobile.Name = "txtUserMobile"
        Me.txtUserMobile.ReadOnly = True
        Me.txtUserMobile.Size = New System.Drawing.Size(135, 20)
        Me.txtUserMobile.TabIndex = 37
        '
        'lblUserPhone
        '
        Me.lblUserPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserPhone.AutoSize = True
        Me.lblUserPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPhone.Location = New System.Drawing.Point(584, 48)
        Me.lblUserPhone.Name = "lblUserPhone"
        Me.lblUserPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblUserPhone.TabIndex = 95
        Me.lblUserPhone.Text = "Phone"
        '
        'lblUserEMail
        '
        Me.lblUserEMail.AutoSize = True
        Me.lblUserEMail.BackColor = System.Drawing.Color.Transparent
        Me.lblUserEMail.Location = New System.Drawing.Point(3, 74)
        Me.lblUserEMail.Name = "lblUserEMail"
        Me.lblUserEMail.Size = New System.Drawing.Size(36, 13)
        Me.lblUserEMail.TabIndex = 93
        Me.lblUserEMail.Text = "E-Mail"
        '
        'lblUserFax
        '
        Me.lblUserFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserFax.AutoSize = True
        Me.lblUserFax.BackColor = System.Drawing.Color.Transparent
        Me.lblUserFax.Location = New System.Drawing.Point(584, 74)
        Me.lblUserFax.Name = "lblUserFax"
        Me.lblUserFax.Size = New System.Drawing.Size(24, 13)
        Me.lblUserFax.TabIndex = 97
        Me.lblUserFax.Text = "Fax"
        '
        'lblUserMobile
        '
        Me.lblUserMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserMobile.AutoSize = True
        Me.lblUserMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblUserMobile.Location = New System.Drawing.Point(584, 100)
        Me.lblUserMobile.Name = "lblUserMobile"
        Me.lblUserMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblUserMobile.TabIndex = 99
        Me.lblUserMobile.Text = "Mobile"
        '
        'txtUserEMail
        '
        Me.txtUserEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserEMail.Location = New System.Drawing.Point(93, 71)
        Me.txtUserEMail.Name = "txtUserEMail"
        Me.txtUserEMail.ReadOnly = True
        Me.txtUserEMail.Size = New System.Drawing.Size(476, 20)
        Me.txtUserEMail.TabIndex = 34
        '
        'txtUserFax
        '
        Me.txtUserFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserFax.Location = New System.Drawing.Point(646, 71)
        Me.txtUserFax.Name = "txtUserFax"
        Me.txtUserFax.ReadOnly = True
        Me.txtUserFax.Size = New System.Drawing.Size(135, 20)
        Me.txtUserFax.TabIndex = 36
        '
        'txtUserPhone
        '
        Me.txtUserPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserPhone.Location = New System.Drawing.Point(646, 45)
        Me.txtUserPhone.Name = "txtUserPhone"
        Me.txtUserPhone.ReadOnly = True
        Me.txtUserPhone.Size = New System.Drawing.Size(135, 20)
        Me.txtUserPhone.TabIndex = 35
        '
        'lblUserContactName
        '
        Me.lblUserContactName.AutoSize = True
        Me.lblUserContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblUserContactName.Location = New System.Drawing.Point(3, 48)
        Me.lblUserContactName.Name = "lblUserContactName"
        Me.lblUserContactName.Size = New System.Drawing.Size(75, 13)
        Me.lblUserContactName.TabIndex = 91
        Me.lblUserContactName.Text = "Contact Name"
        '
        'UltraTabPageControl13
        '
        Me.UltraTabPageControl13.Controls.Add(Me.lblCoaView)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCoaContactName)
        Me.UltraTabPageControl13.Controls.Add(Me.lblConCoach)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCoaMobile)
        Me.UltraTabPageControl13.Controls.Add(Me.lblCoaPhone)
        Me.UltraTabPageControl13.Controls.Add(Me.lblCoaEMail)
        Me.UltraTabPageControl13.Controls.Add(Me.lblCoaFax)
        Me.UltraTabPageControl13.Controls.Add(Me.lblCoaMobile)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCoaEMail)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCoaFax)
        Me.UltraTabPageControl13.Controls.Add(Me.txtCoaPhone)
        Me.UltraTabPageControl13.Controls.Add(Me.lblCoaContactName)
        Me.UltraTabPageControl13.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl13.Name = "UltraTabPageControl13"
        Me.UltraTabPageControl13.Size = New System.Drawing.Size(793, 135)
        '
        'lblCoaView
        '
        Me.lblCoaView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoaView.AutoSize = True
        Me.lblCoaView.BackColor = System.Drawing.Color.Transparent
        Me.lblCoaView.Location = New System.Drawing.Point(711, 18)
        Me.lblCoaView.Name = "lblCoaView"
        Me.lblCoaView.Size = New System.Drawing.Size(70, 13)
        Me.lblCoaView.TabIndex = 39
        Me.lblCoaView.TabStop = True
        Me.lblCoaView.Text = "View Contact"
        '
        'txtCoaContactName
        '
        Me.txtCoaContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoaContactName.Location = New System.Drawing.Point(93, 45)
        Me.txtCoaContactName.Name = "txtCoaContactName"
        Me.txtCoaContactName.ReadOnly = True
        Me.txtCoaContactName.Size = New System.Drawing.Size(476, 20)
        Me.txtCoaContactName.TabIndex = 40
        '
        'lblConCoach
        '
        Me.lblConCoach.AutoSize = True
        Me.lblConCoach.BackColor = System.Drawing.Color.Transparent
        Me.lblConCoach.Location = New System.Drawing.Point(90, 18)
        Me.lblConCoach.Name = "lblConCoach"
        Me.lblConCoach.Size = New System.Drawing.Size(63, 13)
        Me.lblConCoach.TabIndex = 38
        Me.lblConCoach.TabStop = True
        Me.lblConCoach.Text = "Set Contact"
        '
        'txtCoaMobile
        '
        Me.txtCoaMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoaMobile.Location = New System.Drawing.Point(646, 97)
        Me.txtCoaMobile.Name = "txtCoaMobile"
        Me.txtCoaMobile.ReadOnly = True
        Me.txtCoaMobile.Size = New System.Drawing.Size(135, 20)
        Me.txtCoaMobile.TabIndex = 44
        '
        'lblCoaPhone
        '
        Me.lblCoaPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoaPhone.AutoSize = True
        Me.lblCoaPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblCoaPhone.Location = New System.Drawing.Point(584, 48)
        Me.lblCoaPhone.Name = "lblCoaPhone"
        Me.lblCoaPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblCoaPhone.TabIndex = 105
        Me.lblCoaPhone.Text = "Phone"
        '
        'lblCoaEMail
        '
        Me.lblCoaEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoaEMail.AutoSize = True
        Me.lblCoaEMail.BackColor = System.Drawing.Color.Transparent
        Me.lblCoaEMail.Location = New System.Drawing.Point(3, 74)
        Me.lblCoaEMail.Name = "lblCoaEMail"
        Me.lblCoaEMail.Size = New System.Drawing.Size(36, 13)
        Me.lblCoaEMail.TabIndex = 103
        Me.lblCoaEMail.Text = "E-Mail"
        '
        'lblCoaFax
        '
        Me.lblCoaFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoaFax.AutoSize = True
        Me.lblCoaFax.BackColor = System.Drawing.Color.Transparent
        Me.lblCoaFax.Location = New System.Drawing.Point(584, 74)
        Me.lblCoaFax.Name = "lblCoaFax"
        Me.lblCoaFax.Size = New System.Drawing.Size(24, 13)
        Me.lblCoaFax.TabIndex = 107
        Me.lblCoaFax.Text = "Fax"
        '
        'lblCoaMobile
        '
        Me.lblCoaMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoaMobile.AutoSize = True
        Me.lblCoaMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblCoaMobile.Location = New System.Drawing.Point(584, 100)
        Me.lblCoaMobile.Name = "lblCoaMobile"
        Me.lblCoaMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblCoaMobile.TabIndex = 109
        Me.lblCoaMobile.Text = "Mobile"
        '
        'txtCoaEMail
        '
        Me.txtCoaEMail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoaEMail.Location = New System.Drawing.Point(93, 71)
        Me.txtCoaEMail.Name = "txtCoaEMail"
        Me.txtCoaEMail.ReadOnly = True
        Me.txtCoaEMail.Size = New System.Drawing.Size(476, 20)
        Me.txtCoaEMail.TabIndex = 41
        '
        'txtCoaFax
        '
        Me.txtCoaFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoaFax.Location = New System.Drawing.Point(646, 71)
        Me.txtCoaFax.Name = "txtCoaFax"
        Me.txtCoaFax.ReadOnly = True
        Me.txtCoaFax.Size = New System.Drawing.Size(135, 20)
        Me.txtCoaFax.TabIndex = 43
        '
        'txtCoaPhone
        '
        Me.txtCoaPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCoaPhone.Location = New System.Drawing.Point(646, 45)
        Me.txtCoaPhone.Name = "txtCoaPhone"
        Me.txtCoaPhone.ReadOnly = True
        Me.txtCoaPhone.Size = New System.Drawing.Size(135, 20)
        Me.txtCoaPhone.TabIndex = 42
        '
        'lblCoaContactName
        '
        Me.lblCoaContactName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCoaContactName.AutoSize = True
        Me.lblCoaContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblCoaContactName.Location = New System.Drawing.Point(3, 48)
        Me.lblCoaContactName.Name = "lblCoaContactName"
        Me.lblCoaContactName.Size = New System.Drawing.Size(75, 13)
        Me.lblCoaContactName.TabIndex = 101
        Me.lblCoaContactName.Text = "Contact Name"
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.tabKeyContacts)
        Me.UltraTabPageControl1.Controls.Add(Me.txtZIPCode)
        Me.UltraTabPageControl1.Controls.Add(Me.cboAssign)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAddress)
        Me.UltraTabPageControl1.Controls.Add(Me.lblZIPCode)
        Me.UltraTabPageControl1.Controls.Add(Me.lblAssignTo)
        Me.UltraTabPageControl1.Controls.Add(Me.txtAddress)
        Me.UltraTabPageControl1.Controls.Add(Me.lblLeadReq)
        Me.UltraTabPageControl1.Controls.Add(Me.lblCountry)
        Me.UltraTabPageControl1.Controls.Add(Me.lblState)
        Me.UltraTabPageControl1.Controls.Add(Me.lblLeadName)
        Me.UltraTabPageControl1.Controls.Add(Me.txtLeadReq)
        Me.UltraTabPageControl1.Controls.Add(Me.txtLeadName)
        Me.UltraTabPageControl1.Controls.Add(Me.txtState)
        Me.UltraTabPageControl1.Controls.Add(Me.cboCountry)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(802, 386)
        '
        'tabKeyContacts
        '
        Me.tabKeyContacts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabKeyContacts.Controls.Add(Me.UltraTabSharedControlsPage2)
        Me.tabKeyContacts.Controls.Add(Me.UltraTabPageControl9)
        Me.tabKeyContacts.Controls.Add(Me.UltraTabPageControl10)
        Me.tabKeyContacts.Controls.Add(Me.UltraTabPageControl11)
        Me.tabKeyContacts.Controls.Add(Me.UltraTabPageControl12)
        Me.tabKeyContacts.Controls.Add(Me.UltraTabPageControl13)
        Me.tabKeyContacts.Location = New System.Drawing.Point(3, 225)
        Me.tabKeyContacts.Name = "tabKeyContacts"
        Me.tabKeyContacts.SharedControlsPage = Me.UltraTabSharedControlsPage2
        Me.tabKeyContacts.Size = New System.Drawing.Size(795, 158)
        Me.tabKeyContacts.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.tabKeyContacts.TabIndex = 53
        UltraTab9.TabPage = Me.UltraTabPageControl9
        UltraTab9.Text = "Primary"
        UltraTab10.TabPage = Me.UltraTabPageControl10
        UltraTab10.Text = "Economic"
        UltraTab11.TabPage = Me.UltraTabPageControl11
        UltraTab11.Text = "Technical"
        UltraTab12.TabPage = Me.UltraTabPageControl12
        UltraTab12.Text = "User"
        UltraTab13.TabPage = Me.UltraTabPageControl13
        UltraTab13.Text = "Coach"
        Me.tabKeyContacts.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab9, UltraTab10, UltraTab11, UltraTab12, UltraTab13})
        Me.tabKeyContacts.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage2
        '
        Me.UltraTabSharedControlsPage2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage2.Name = "UltraTabSharedControlsPage2"
        Me.UltraTabSharedControlsPage2.Size = New System.Drawing.Size(793, 135)
        '
        'txtZIPCode
        '
        Me.txtZIPCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZIPCode.Location = New System.Drawing.Point(560, 153)
        Me.txtZIPCode.Name = "txtZIPCode"
        Me.txtZIPCode.Size = New System.Drawing.Size(154, 20)
        Me.txtZIPCode.TabIndex = 36
        '
        'cboAssign
        '
        Me.cboAssign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboAssign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssign.FormattingEnabled = True
        Me.cboAssign.Location = New System.Drawing.Point(113, 127)
        Me.cboAssign.Name = "cboAssign"
        Me.cboAssign.Size = New System.Drawing.Size(184, 21)
        Me.cboAssign.TabIndex = 37
        '
        'lblAddress
        '
        Me.lblAddress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(460, 16)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(45, 13)
        Me.lblAddress.TabIndex = 30
        Me.lblAddress.Text = "Address"
        '
        'lblZIPCode
        '
        Me.lblZIPCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZIPCode.AutoSize = True
        Me.lblZIPCode.BackColor = System.Drawing.Color.Transparent
        Me.lblZIPCode.Location = New System.Drawing.Point(460, 156)
        Me.lblZIPCode.Name = "lblZIPCode"
        Me.lblZIPCode.Size = New System.Drawing.Size(50, 13)
        Me.lblZIPCode.TabIndex = 35
        Me.lblZIPCode.Text = "Zip Code"
        '
        'lblAssignTo
        '
        Me.lblAssignTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Location = New System.Drawing.Point(13, 130)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(66, 13)
        Me.lblAssignTo.TabIndex = 36
        Me.lblAssignTo.Text = "Assigned To"
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(560, 13)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAddress.Size = New System.Drawing.Size(226, 108)
        Me.txtAddress.TabIndex = 29
        '
        'lblLeadReq
        '
        Me.lblLeadReq.AutoSize = True
        Me.lblLeadReq.BackColor = System.Drawing.Color.Transparent
        Me.lblLeadReq.Location = New System.Drawing.Point(13, 42)
        Me.lblLeadReq.Name = "lblLeadReq"
        Me.lblLeadReq.Size = New System.Drawing.Size(67, 13)
        Me.lblLeadReq.TabIndex = 27
        Me.lblLeadReq.Text = "Requirement"
        '
        'lblCountry
        '
        Me.lblCountry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCountry.AutoSize = True
        Me.lblCountry.BackColor = System.Drawing.Color.Transparent
        Me.lblCountry.Location = New System.Drawing.Point(460, 182)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(43, 13)
        Me.lblCountry.TabIndex = 32
        Me.lblCountry.Text = "Country"
        '
        'lblState
        '
        Me.lblState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Location = New System.Drawing.Point(460, 130)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 45
        Me.lblState.Text = "State"
        '
        'lblLeadName
        '
        Me.lblLeadName.AutoSize = True
        Me.lblLeadName.BackColor = System.Drawing.Color.Transparent
        Me.lblLeadName.Location = New System.Drawing.Point(13, 17)
        Me.lblLeadName.Name = "lblLeadName"
        Me.lblLeadName.Size = New System.Drawing.Size(62, 13)
        Me.lblLeadName.TabIndex = 25
        Me.lblLeadName.Text = "Lead Name"
        '
        'txtLeadReq
        '
        Me.txtLeadReq.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLeadReq.Location = New System.Drawing.Point(113, 39)
        Me.txtLeadReq.Multiline = True
        Me.txtLeadReq.Name = "txtLeadReq"
        Me.txtLeadReq.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLeadReq.Size = New System.Drawing.Size(316, 82)
        Me.txtLeadReq.TabIndex = 28
        '
        'txtLeadName
        '
        Me.txtLeadName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLeadName.Location = New System.Drawing.Point(113, 13)
        Me.txtLeadName.Name = "txtLeadName"
        Me.txtLeadName.Size = New System.Drawing.Size(316, 20)
        Me.txtLeadName.TabIndex = 26
        '
        'txtState
        '
        Me.txtState.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtState.Location = New System.Drawing.Point(560, 127)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(226, 20)
        Me.txtState.TabIndex = 46
        '
        'cboCountry
        '
        Me.cboCountry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(560, 179)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(154, 21)
        Me.cboCountry.TabIndex = 31
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lblClearStatus)
        Me.UltraTabPageControl2.Controls.Add(Me.chkActive)
        Me.UltraTabPageControl2.Controls.Add(Me.lblStatusReason)
        Me.UltraTabPageControl2.Controls.Add(Me.optSusp)
        Me.UltraTabPageControl2.Controls.Add(Me.txtReason)
        Me.UltraTabPageControl2.Controls.Add(Me.optWon)
        Me.UltraTabPageControl2.Controls.Add(Me.optLost)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(802, 386)
        '
        'lblClearStatus
        '
        Me.lblClearStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClearStatus.AutoSize = True
        Me.lblClearStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblClearStatus.Location = New System.Drawing.Point(715, 19)
        Me.lblClearStatus.Name = "lblClearStatus"
        Me.lblClearStatus.Size = New System.Drawing.Size(68, 13)
        Me.lblClearStatus.TabIndex = 7
        Me.lblClearStatus.TabStop = True
        Me.lblClearStatus.Text = "Reset Status"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(13, 68)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 29
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'lblStatusReason
        '
        Me.lblStatusReason.AutoSize = True
        Me.lblStatusReason.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusReason.Location = New System.Drawing.Point(242, 19)
        Me.lblStatusReason.Name = "lblStatusReason"
        Me.lblStatusReason.Size = New System.Drawing.Size(44, 13)
        Me.lblStatusReason.TabIndex = 5
        Me.lblStatusReason.Text = "Reason"
        Me.lblStatusReason.Visible = False
        '
        'optSusp
        '
        Me.optSusp.AutoSize = True
        Me.optSusp.BackColor = System.Drawing.Color.Transparent
        Me.optSusp.Location = New System.Drawing.Point(118, 17)
        Me.optSusp.Name = "optSusp"
        Me.optSusp.Size = New System.Drawing.Size(79, 17)
        Me.optSusp.TabIndex = 3
        Me.optSusp.Text = "Suspended"
        Me.optSusp.UseVisualStyleBackColor = False
        '
        'txtReason
        '
        Me.txtReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReason.Location = New System.Drawing.Point(300, 16)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(409, 20)
        Me.txtReason.TabIndex = 4
        Me.txtReason.Visible = False
        '
        'optWon
        '
        Me.optWon.AutoSize = True
        Me.optWon.BackColor = System.Drawing.Color.Transparent
        Me.optWon.Location = New System.Drawing.Point(13, 17)
        Me.optWon.Name = "optWon"
        Me.optWon.Size = New System.Drawing.Size(48, 17)
        Me.optWon.TabIndex = 1
        Me.optWon.Text = "Won"
        Me.optWon.UseVisualStyleBackColor = False
        '
        'optLost
        '
        Me.optLost.AutoSize = True
        Me.optLost.BackColor = System.Drawing.Color.Transparent
        Me.optLost.Location = New System.Drawing.Point(67, 17)
        Me.optLost.Name = "optLost"
        Me.optLost.Size = New System.Drawing.Size(45, 17)
        Me.optLost.TabIndex = 2
        Me.optLost.Text = "Lost"
        Me.optLost.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.cmdLinkAct)
        Me.UltraTabPageControl3.Controls.Add(Me.lvwActivities)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdViewAct)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdDeleteAct)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdAddAct)
        Me.UltraTabPageControl3.Controls.Add(Me.cmdEditAct)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(802, 386)
        '
        'cmdLinkAct
        '
        Me.cmdLinkAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkAct.Location = New System.Drawing.Point(705, 90)
        Me.cmdLinkAct.Name = "cmdLinkAct"
        Me.cmdLinkAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkAct.TabIndex = 31
        Me.cmdLinkAct.Text = "Link"
        Me.cmdLinkAct.UseVisualStyleBackColor = True
        '
        'lvwActivities
        '
        Me.lvwActivities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwActivities.FullRowSelect = True
        Me.lvwActivities.Location = New System.Drawing.Point(3, 3)
        Me.lvwActivities.MultiSelect = False
        Me.lvwActivities.Name = "lvwActivities"
        Me.lvwActivities.Size = New System.Drawing.Size(696, 380)
        Me.lvwActivities.TabIndex = 20
        Me.lvwActivities.UseCompatibleStateImageBehavior = False
        Me.lvwActivities.View = System.Windows.Forms.View.Details
        '
        'cmdViewAct
        '
        Me.cmdViewAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewAct.Location = New System.Drawing.Point(705, 119)
        Me.cmdViewAct.Name = "cmdViewAct"
        Me.cmdViewAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewAct.TabIndex = 24
        Me.cmdViewAct.Text = "View"
        Me.cmdViewAct.UseVisualStyleBackColor = True
        '
        'cmdDeleteAct
        '
        Me.cmdDeleteAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteAct.Location = New System.Drawing.Point(705, 61)
        Me.cmdDeleteAct.Name = "cmdDeleteAct"
        Me.cmdDeleteAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteAct.TabIndex = 23
        Me.cmdDeleteAct.Text = "Delete"
        Me.cmdDeleteAct.UseVisualStyleBackColor = True
        '
        'cmdAddAct
        '
        Me.cmdAddAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAct.Location = New System.Drawing.Point(705, 3)
        Me.cmdAddAct.Name = "cmdAddAct"
        Me.cmdAddAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddAct.TabIndex = 21
        Me.cmdAddAct.Text = "Add"
        Me.cmdAddAct.UseVisualStyleBackColor = True
        '
        'cmdEditAct
        '
        Me.cmdEditAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditAct.Location = New System.Drawing.Point(705, 32)
        Me.cmdEditAct.Name = "cmdEditAct"
        Me.cmdEditAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditAct.TabIndex = 22
        Me.cmdEditAct.Text = "Edit"
        Me.cmdEditAct.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.txtLeadNotes)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(802, 386)
        '
        'txtLeadNotes
        '
        Me.txtLeadNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLeadNotes.Location = New System.Drawing.Point(3, 3)
        Me.txtLeadNotes.Multiline = True
        Me.txtLeadNotes.Name = "txtLeadNotes"
        Me.txtLeadNotes.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLeadNotes.Size = New System.Drawing.Size(796, 380)
        Me.txtLeadNotes.TabIndex = 15
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.cmdViewContact)
        Me.UltraTabPageControl5.Controls.Add(Me.lvwContacts)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdAddContact)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdLinkContact)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdEditContact)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdDeleteContact)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(802, 386)
        '
        'cmdViewContact
        '
        Me.cmdViewContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewContact.Location = New System.Drawing.Point(705, 119)
        Me.cmdViewContact.Name = "cmdViewContact"
        Me.cmdViewContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewContact.TabIndex = 59
        Me.cmdViewContact.Text = "View"
        Me.cmdViewContact.UseVisualStyleBackColor = True
        '
        'lvwContacts
        '
        Me.lvwContacts.AllowColumnReorder = True
        Me.lvwContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwContacts.FullRowSelect = True
        Me.lvwContacts.HideSelection = False
        Me.lvwContacts.Location = New System.Drawing.Point(2, 3)
        Me.lvwContacts.Name = "lvwContacts"
        Me.lvwContacts.Size = New System.Drawing.Size(697, 380)
        Me.lvwContacts.TabIndex = 55
        Me.lvwContacts.UseCompatibleStateImageBehavior = False
        Me.lvwContacts.View = System.Windows.Forms.View.Details
        '
        'cmdAddContact
        '
        Me.cmdAddContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddContact.Location = New System.Drawing.Point(705, 3)
        Me.cmdAddContact.Name = "cmdAddContact"
        Me.cmdAddContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddContact.TabIndex = 56
        Me.cmdAddContact.Text = "Add"
        Me.cmdAddContact.UseVisualStyleBackColor = True
        '
        'cmdLinkContact
        '
        Me.cmdLinkContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkContact.Location = New System.Drawing.Point(705, 90)
        Me.cmdLinkContact.Name = "cmdLinkContact"
        Me.cmdLinkContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkContact.TabIndex = 60
        Me.cmdLinkContact.Text = "Link"
        Me.cmdLinkContact.UseVisualStyleBackColor = True
        '
        'cmdEditContact
        '
        Me.cmdEditContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditContact.Location = New System.Drawing.Point(705, 32)
        Me.cmdEditContact.Name = "cmdEditContact"
        Me.cmdEditContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditContact.TabIndex = 57
        Me.cmdEditContact.Text = "Edit"
        Me.cmdEditContact.UseVisualStyleBackColor = True
        '
        'cmdDeleteContact
        '
        Me.cmdDeleteContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteContact.Location = New System.Drawing.Point(705, 61)
        Me.cmdDeleteContact.Name = "cmdDeleteContact"
        Me.cmdDeleteContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteContact.TabIndex = 58
        Me.cmdDeleteContact.Text = "Delete"
        Me.cmdDeleteContact.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(553, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 23
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        Me.cmdNext.Visible = False
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(524, 6)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 22
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        Me.cmdPrev.Visible = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(582, 6)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 21
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(682, 6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 20
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'tabDetail
        '
        Me.tabDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDetail.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl1)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl2)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl3)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl4)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl5)
        Me.tabDetail.Location = New System.Drawing.Point(6, 35)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetail.Size = New System.Drawing.Size(804, 409)
        Me.tabDetail.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.tabDetail.TabIndex = 25
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Details"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Status"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Activities"
        UltraTab4.TabPage = Me.UltraTabPageControl4
        UltraTab4.Text = "Note"
        UltraTab14.TabPage = Me.UltraTabPageControl5
        UltraTab14.Text = "Contacts"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab14})
        Me.tabDetail.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(802, 386)
        '
        'lblStatusMain
        '
        Me.lblStatusMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance1.ForeColor = System.Drawing.SystemColors.HighlightText
        Appearance1.TextHAlignAsString = "Left"
        Me.lblStatusMain.Appearance = Appearance1
        Me.lblStatusMain.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.InsetSoft
        Me.lblStatusMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusMain.Location = New System.Drawing.Point(11, 6)
        Me.lblStatusMain.Name = "lblStatusMain"
        Me.lblStatusMain.Size = New System.Drawing.Size(799, 23)
        Me.lblStatusMain.TabIndex = 52
        Me.lblStatusMain.WrapText = False
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        RibbonGroup1.Key = "Actions"
        ButtonTool2.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool4.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool5.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5})
        RibbonGroup2.Key = "Spell Check"
        PopupMenuTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        RibbonGroup3.Key = "Reports"
        ButtonTool6.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6})
        RibbonTab1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup1, RibbonGroup2, RibbonGroup3})
        RibbonTab1.Key = "Events"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool7.SharedProps.AppearancesLarge.Appearance = Appearance2
        ButtonTool7.SharedProps.Caption = "Close"
        ButtonTool7.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool8.SharedProps.AppearancesLarge.Appearance = Appearance3
        ButtonTool8.SharedProps.Caption = "Save && Close"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool9.SharedProps.AppearancesLarge.Appearance = Appearance4
        ButtonTool9.SharedProps.Caption = "Send E-Mail"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool10.SharedProps.AppearancesLarge.Appearance = Appearance5
        ButtonTool10.SharedProps.Caption = "Promote To Opp"
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        PopupMenuTool2.SharedProps.AppearancesLarge.Appearance = Appearance6
        PopupMenuTool2.SharedProps.Caption = "Spelling"
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool12, ButtonTool13})
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        ButtonTool14.SharedProps.AppearancesLarge.Appearance = Appearance7
        ButtonTool14.SharedProps.Caption = "Activity Report"
        ButtonTool15.SharedProps.Caption = "Check Requirement"
        ButtonTool16.SharedProps.Caption = "Check Address"
        ButtonTool17.SharedProps.Caption = "Check Note"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        ButtonTool18.SharedProps.AppearancesLarge.Appearance = Appearance8
        ButtonTool18.SharedProps.Caption = "Set Action Plan"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, ButtonTool9, ButtonTool10, PopupMenuTool2, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18})
        '
        'frmSalesLeadEdit_Fill_Panel
        '
        Me.frmSalesLeadEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmSalesLeadEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmSalesLeadEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmSalesLeadEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmSalesLeadEdit_Fill_Panel.Controls.Add(Me.lblStatusMain)
        Me.frmSalesLeadEdit_Fill_Panel.Controls.Add(Me.tabDetail)
        Me.frmSalesLeadEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSalesLeadEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSalesLeadEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmSalesLeadEdit_Fill_Panel.Name = "frmSalesLeadEdit_Fill_Panel"
        Me.frmSalesLeadEdit_Fill_Panel.Size = New System.Drawing.Size(816, 449)
        Me.frmSalesLeadEdit_Fill_Panel.TabIndex = 0
        '
        '_frmSalesLeadEdit_Toolbars_Dock_Area_Left
        '
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.Name = "_frmSalesLeadEdit_Toolbars_Dock_Area_Left"
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 449)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesLeadEdit_Toolbars_Dock_Area_Right
        '
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(820, 147)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.Name = "_frmSalesLeadEdit_Toolbars_Dock_Area_Right"
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 449)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesLeadEdit_Toolbars_Dock_Area_Top
        '
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.Name = "_frmSalesLeadEdit_Toolbars_Dock_Area_Top"
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(824, 147)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesLeadEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 596)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.Name = "_frmSalesLeadEdit_Toolbars_Dock_Area_Bottom"
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(824, 4)
        Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmSalesLeadEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 600)
        Me.Controls.Add(Me.frmSalesLeadEdit_Fill_Panel)
        Me.Controls.Add(Me._frmSalesLeadEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSalesLeadEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSalesLeadEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSalesLeadEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(697, 575)
        Me.Name = "frmSalesLeadEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lead"
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        Me.UltraTabPageControl11.ResumeLayout(False)
        Me.UltraTabPageControl11.PerformLayout()
        Me.UltraTabPageControl12.ResumeLayout(False)
        Me.UltraTabPageControl12.PerformLayout()
        Me.UltraTabPageControl13.ResumeLayout(False)
        Me.UltraTabPageControl13.PerformLayout()
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        CType(Me.tabKeyContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabKeyContacts.ResumeLayout(False)
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSalesLeadEdit_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
