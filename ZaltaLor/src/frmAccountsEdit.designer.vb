Partial Class frmAccountsEdit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CloseTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTab5 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("ribbon1", "Events")
        Dim RibbonGroup5 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("ribbonGroup1", "Actions")
        Dim SaveTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim SendEMailTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send E-Mail")
        Dim CreateOpportunityTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Opportunity")
        Dim SetActionPlanTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Set Action Plan")
        Dim RibbonGroup6 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("ribbonGroup2", "Spell Check")
        Dim Spelling22 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim RibbonGroup7 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("ribbonGroup3", "Reports")
        Dim ActivityReportTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activity Report")
        Dim ProductReportTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Product Report")
        Dim CloseTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim SaveTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CreateOpportunityTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Create Opportunity")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Spelling As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CheckName As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Name")
        Dim CheckBusinessAddress As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Business Address")
        Dim CheckShipmentAddress As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Shipment Address")
        Dim SendEMailTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send E-Mail")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ActivityReportTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activity Report")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ProductReportTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Product Report")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim CheckName2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Name")
        Dim CheckBusinessAddress2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Business Address")
        Dim CheckShipmentAddress2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Shipment Address")
        Dim SetActionPlanTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Set Action Plan")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountsEdit))
        Dim Tab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Tab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpAssign = New System.Windows.Forms.GroupBox
        Me.cboAssign = New System.Windows.Forms.ComboBox
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.grpInfo = New System.Windows.Forms.GroupBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblMobile = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.grpLocation = New System.Windows.Forms.GroupBox
        Me.txtTown = New System.Windows.Forms.TextBox
        Me.lblTown = New System.Windows.Forms.Label
        Me.cboCountry = New System.Windows.Forms.ComboBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpShipAddress = New System.Windows.Forms.GroupBox
        Me.txtShipState = New System.Windows.Forms.TextBox
        Me.lblShipState = New System.Windows.Forms.Label
        Me.txtShipZipCode = New System.Windows.Forms.TextBox
        Me.lblShipZipCode = New System.Windows.Forms.Label
        Me.txtShipAddress = New System.Windows.Forms.TextBox
        Me.grpBusiness = New System.Windows.Forms.GroupBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtZIPCode = New System.Windows.Forms.TextBox
        Me.lblZIPCode = New System.Windows.Forms.Label
        Me.txtBussAddress = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtBussSize = New System.Windows.Forms.TextBox
        Me.txtBussType = New System.Windows.Forms.TextBox
        Me.lblBussinessType = New System.Windows.Forms.Label
        Me.lblBusinessSize = New System.Windows.Forms.Label
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdAttachExtract = New System.Windows.Forms.Button
        Me.cmdAttachView = New System.Windows.Forms.Button
        Me.lvwAttach = New System.Windows.Forms.ListView
        Me.cmdDeleteAttach = New System.Windows.Forms.Button
        Me.cmdAddAttach = New System.Windows.Forms.Button
        Me.cmdEditAttach = New System.Windows.Forms.Button
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdLinkAct = New System.Windows.Forms.Button
        Me.lvwActivities = New System.Windows.Forms.ListView
        Me.cmdViewAct = New System.Windows.Forms.Button
        Me.cmdDeleteAct = New System.Windows.Forms.Button
        Me.cmdAddAct = New System.Windows.Forms.Button
        Me.cmdEditAct = New System.Windows.Forms.Button
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdLinkOpp = New System.Windows.Forms.Button
        Me.lvwOpp = New System.Windows.Forms.ListView
        Me.cmdViewOpp = New System.Windows.Forms.Button
        Me.cmdDeleteOpp = New System.Windows.Forms.Button
        Me.cmdAddOpp = New System.Windows.Forms.Button
        Me.cmdEditOpp = New System.Windows.Forms.Button
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdLinkContact = New System.Windows.Forms.Button
        Me.lvwContacts = New System.Windows.Forms.ListView
        Me.cmdViewContact = New System.Windows.Forms.Button
        Me.cmdDeleteContact = New System.Windows.Forms.Button
        Me.cmdAddContact = New System.Windows.Forms.Button
        Me.cmdEditContact = New System.Windows.Forms.Button
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdViewProduct = New System.Windows.Forms.Button
        Me.cmdDeleteProduct = New System.Windows.Forms.Button
        Me.lvwProducts = New System.Windows.Forms.ListView
        Me.cmdEditProduct = New System.Windows.Forms.Button
        Me.cmdAddProduct = New System.Windows.Forms.Button
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.chkPartner = New System.Windows.Forms.CheckBox
        Me.txtAccountNumber = New System.Windows.Forms.TextBox
        Me.lblAccountNumber = New System.Windows.Forms.Label
        Me.lblCat = New System.Windows.Forms.Label
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAccountsEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        Me.grpAssign.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        Me.grpLocation.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.grpShipAddress.SuspendLayout()
        Me.grpBusiness.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAccountsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.grpAssign)
        Me.UltraTabPageControl1.Controls.Add(Me.grpInfo)
        Me.UltraTabPageControl1.Controls.Add(Me.grpLocation)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(780, 331)
        '
        'grpAssign
        '
        Me.grpAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAssign.BackColor = System.Drawing.Color.Transparent
        Me.grpAssign.Controls.Add(Me.cboAssign)
        Me.grpAssign.Controls.Add(Me.lblAssignTo)
        Me.grpAssign.Location = New System.Drawing.Point(5, 221)
        Me.grpAssign.Name = "grpAssign"
        Me.grpAssign.Size = New System.Drawing.Size(772, 58)
        Me.grpAssign.TabIndex = 2
        Me.grpAssign.TabStop = False
        Me.grpAssign.Text = "Assigned To"
        '
        'cboAssign
        '
        Me.cboAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAssign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssign.FormattingEnabled = True
        Me.cboAssign.Location = New System.Drawing.Point(63, 24)
        Me.cboAssign.Name = "cboAssign"
        Me.cboAssign.Size = New System.Drawing.Size(369, 21)
        Me.cboAssign.TabIndex = 11
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Location = New System.Drawing.Point(6, 27)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(50, 13)
        Me.lblAssignTo.TabIndex = 38
        Me.lblAssignTo.Text = "Assigned"
        '
        'grpInfo
        '
        Me.grpInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpInfo.Controls.Add(Me.txtFax)
        Me.grpInfo.Controls.Add(Me.lblFax)
        Me.grpInfo.Controls.Add(Me.txtEMail)
        Me.grpInfo.Controls.Add(Me.txtMobile)
        Me.grpInfo.Controls.Add(Me.txtPhone)
        Me.grpInfo.Controls.Add(Me.lblEmail)
        Me.grpInfo.Controls.Add(Me.lblMobile)
        Me.grpInfo.Controls.Add(Me.lblPhone)
        Me.grpInfo.Location = New System.Drawing.Point(5, 12)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(772, 139)
        Me.grpInfo.TabIndex = 0
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Information"
        '
        'txtFax
        '
        Me.txtFax.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFax.Location = New System.Drawing.Point(63, 48)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(474, 20)
        Me.txtFax.TabIndex = 6
        '
        'lblFax
        '
        Me.lblFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFax.AutoSize = True
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.Location = New System.Drawing.Point(6, 51)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(24, 13)
        Me.lblFax.TabIndex = 8
        Me.lblFax.Text = "Fax"
        '
        'txtEMail
        '
        Me.txtEMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEMail.Location = New System.Drawing.Point(63, 100)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(700, 20)
        Me.txtEMail.TabIndex = 8
        '
        'txtMobile
        '
        Me.txtMobile.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMobile.Location = New System.Drawing.Point(63, 73)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(474, 20)
        Me.txtMobile.TabIndex = 7
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(63, 22)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(474, 20)
        Me.txtPhone.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(6, 103)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(36, 13)
        Me.lblEmail.TabIndex = 4
        Me.lblEmail.Text = "E-Mail"
        '
        'lblMobile
        '
        Me.lblMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Location = New System.Drawing.Point(6, 76)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblMobile.TabIndex = 3
        Me.lblMobile.Text = "Mobile"
        '
        'lblPhone
        '
        Me.lblPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPhone.AutoSize = True
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(6, 25)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblPhone.TabIndex = 2
        Me.lblPhone.Text = "Phone"
        '
        'grpLocation
        '
        Me.grpLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLocation.BackColor = System.Drawing.Color.Transparent
        Me.grpLocation.Controls.Add(Me.txtTown)
        Me.grpLocation.Controls.Add(Me.lblTown)
        Me.grpLocation.Controls.Add(Me.cboCountry)
        Me.grpLocation.Controls.Add(Me.lblCountry)
        Me.grpLocation.Location = New System.Drawing.Point(5, 157)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(772, 58)
        Me.grpLocation.TabIndex = 1
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Location"
        '
        'txtTown
        '
        Me.txtTown.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtTown.Location = New System.Drawing.Point(612, 21)
        Me.txtTown.Name = "txtTown"
        Me.txtTown.Size = New System.Drawing.Size(151, 20)
        Me.txtTown.TabIndex = 10
        '
        'lblTown
        '
        Me.lblTown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTown.AutoSize = True
        Me.lblTown.BackColor = System.Drawing.Color.Transparent
        Me.lblTown.Location = New System.Drawing.Point(557, 24)
        Me.lblTown.Name = "lblTown"
        Me.lblTown.Size = New System.Drawing.Size(34, 13)
        Me.lblTown.TabIndex = 6
        Me.lblTown.Text = "Town"
        '
        'cboCountry
        '
        Me.cboCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCountry.FormattingEnabled = True
        Me.cboCountry.Location = New System.Drawing.Point(63, 21)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(474, 21)
        Me.cboCountry.TabIndex = 9
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.BackColor = System.Drawing.Color.Transparent
        Me.lblCountry.Location = New System.Drawing.Point(6, 24)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(43, 13)
        Me.lblCountry.TabIndex = 0
        Me.lblCountry.Text = "Country"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.grpShipAddress)
        Me.UltraTabPageControl2.Controls.Add(Me.grpBusiness)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(780, 331)
        '
        'grpShipAddress
        '
        Me.grpShipAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpShipAddress.BackColor = System.Drawing.Color.Transparent
        Me.grpShipAddress.Controls.Add(Me.txtShipState)
        Me.grpShipAddress.Controls.Add(Me.lblShipState)
        Me.grpShipAddress.Controls.Add(Me.txtShipZipCode)
        Me.grpShipAddress.Controls.Add(Me.lblShipZipCode)
        Me.grpShipAddress.Controls.Add(Me.txtShipAddress)
        Me.grpShipAddress.Location = New System.Drawing.Point(4, 171)
        Me.grpShipAddress.Name = "grpShipAddress"
        Me.grpShipAddress.Size = New System.Drawing.Size(772, 157)
        Me.grpShipAddress.TabIndex = 1
        Me.grpShipAddress.TabStop = False
        Me.grpShipAddress.Text = "Shipment Address"
        '
        'txtShipState
        '
        Me.txtShipState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShipState.Location = New System.Drawing.Point(62, 105)
        Me.txtShipState.Name = "txtShipState"
        Me.txtShipState.Size = New System.Drawing.Size(355, 20)
        Me.txtShipState.TabIndex = 16
        '
        'lblShipState
        '
        Me.lblShipState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShipState.AutoSize = True
        Me.lblShipState.BackColor = System.Drawing.Color.Transparent
        Me.lblShipState.Location = New System.Drawing.Point(6, 108)
        Me.lblShipState.Name = "lblShipState"
        Me.lblShipState.Size = New System.Drawing.Size(32, 13)
        Me.lblShipState.TabIndex = 43
        Me.lblShipState.Text = "State"
        '
        'txtShipZipCode
        '
        Me.txtShipZipCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShipZipCode.Location = New System.Drawing.Point(62, 131)
        Me.txtShipZipCode.Name = "txtShipZipCode"
        Me.txtShipZipCode.Size = New System.Drawing.Size(355, 20)
        Me.txtShipZipCode.TabIndex = 17
        '
        'lblShipZipCode
        '
        Me.lblShipZipCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShipZipCode.AutoSize = True
        Me.lblShipZipCode.BackColor = System.Drawing.Color.Transparent
        Me.lblShipZipCode.Location = New System.Drawing.Point(6, 134)
        Me.lblShipZipCode.Name = "lblShipZipCode"
        Me.lblShipZipCode.Size = New System.Drawing.Size(50, 13)
        Me.lblShipZipCode.TabIndex = 39
        Me.lblShipZipCode.Text = "Zip Code"
        '
        'txtShipAddress
        '
        Me.txtShipAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShipAddress.Location = New System.Drawing.Point(6, 19)
        Me.txtShipAddress.Multiline = True
        Me.txtShipAddress.Name = "txtShipAddress"
        Me.txtShipAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtShipAddress.Size = New System.Drawing.Size(760, 80)
        Me.txtShipAddress.TabIndex = 15
        '
        'grpBusiness
        '
        Me.grpBusiness.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBusiness.BackColor = System.Drawing.Color.Transparent
        Me.grpBusiness.Controls.Add(Me.txtState)
        Me.grpBusiness.Controls.Add(Me.lblState)
        Me.grpBusiness.Controls.Add(Me.txtZIPCode)
        Me.grpBusiness.Controls.Add(Me.lblZIPCode)
        Me.grpBusiness.Controls.Add(Me.txtBussAddress)
        Me.grpBusiness.Location = New System.Drawing.Point(3, 12)
        Me.grpBusiness.Name = "grpBusiness"
        Me.grpBusiness.Size = New System.Drawing.Size(774, 153)
        Me.grpBusiness.TabIndex = 0
        Me.grpBusiness.TabStop = False
        Me.grpBusiness.Text = "Business Address"
        '
        'txtState
        '
        Me.txtState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtState.Location = New System.Drawing.Point(62, 101)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(357, 20)
        Me.txtState.TabIndex = 13
        '
        'lblState
        '
        Me.lblState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Location = New System.Drawing.Point(6, 104)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 41
        Me.lblState.Text = "State"
        '
        'txtZIPCode
        '
        Me.txtZIPCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZIPCode.Location = New System.Drawing.Point(62, 127)
        Me.txtZIPCode.Name = "txtZIPCode"
        Me.txtZIPCode.Size = New System.Drawing.Size(357, 20)
        Me.txtZIPCode.TabIndex = 14
        '
        'lblZIPCode
        '
        Me.lblZIPCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZIPCode.AutoSize = True
        Me.lblZIPCode.BackColor = System.Drawing.Color.Transparent
        Me.lblZIPCode.Location = New System.Drawing.Point(6, 130)
        Me.lblZIPCode.Name = "lblZIPCode"
        Me.lblZIPCode.Size = New System.Drawing.Size(50, 13)
        Me.lblZIPCode.TabIndex = 37
        Me.lblZIPCode.Text = "Zip Code"
        '
        'txtBussAddress
        '
        Me.txtBussAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBussAddress.Location = New System.Drawing.Point(6, 19)
        Me.txtBussAddress.Multiline = True
        Me.txtBussAddress.Name = "txtBussAddress"
        Me.txtBussAddress.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBussAddress.Size = New System.Drawing.Size(762, 76)
        Me.txtBussAddress.TabIndex = 12
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.txtBussSize)
        Me.UltraTabPageControl3.Controls.Add(Me.txtBussType)
        Me.UltraTabPageControl3.Controls.Add(Me.lblBussinessType)
        Me.UltraTabPageControl3.Controls.Add(Me.lblBusinessSize)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(780, 331)
        '
        'txtBussSize
        '
        Me.txtBussSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBussSize.Location = New System.Drawing.Point(119, 51)
        Me.txtBussSize.Name = "txtBussSize"
        Me.txtBussSize.Size = New System.Drawing.Size(481, 20)
        Me.txtBussSize.TabIndex = 19
        Me.txtBussSize.Text = "0"
        '
        'txtBussType
        '
        Me.txtBussType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBussType.Location = New System.Drawing.Point(119, 18)
        Me.txtBussType.Name = "txtBussType"
        Me.txtBussType.Size = New System.Drawing.Size(481, 20)
        Me.txtBussType.TabIndex = 18
        '
        'lblBussinessType
        '
        Me.lblBussinessType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBussinessType.AutoSize = True
        Me.lblBussinessType.BackColor = System.Drawing.Color.Transparent
        Me.lblBussinessType.Location = New System.Drawing.Point(12, 21)
        Me.lblBussinessType.Name = "lblBussinessType"
        Me.lblBussinessType.Size = New System.Drawing.Size(76, 13)
        Me.lblBussinessType.TabIndex = 2
        Me.lblBussinessType.Text = "Business Type"
        '
        'lblBusinessSize
        '
        Me.lblBusinessSize.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBusinessSize.AutoSize = True
        Me.lblBusinessSize.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessSize.Location = New System.Drawing.Point(12, 54)
        Me.lblBusinessSize.Name = "lblBusinessSize"
        Me.lblBusinessSize.Size = New System.Drawing.Size(72, 13)
        Me.lblBusinessSize.TabIndex = 3
        Me.lblBusinessSize.Text = "Business Size"
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.cmdAttachExtract)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdAttachView)
        Me.UltraTabPageControl4.Controls.Add(Me.lvwAttach)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDeleteAttach)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdAddAttach)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdEditAttach)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(780, 331)
        '
        'cmdAttachExtract
        '
        Me.cmdAttachExtract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAttachExtract.Location = New System.Drawing.Point(683, 148)
        Me.cmdAttachExtract.Name = "cmdAttachExtract"
        Me.cmdAttachExtract.Size = New System.Drawing.Size(94, 23)
        Me.cmdAttachExtract.TabIndex = 25
        Me.cmdAttachExtract.Text = "Extract"
        Me.cmdAttachExtract.UseVisualStyleBackColor = True
        '
        'cmdAttachView
        '
        Me.cmdAttachView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAttachView.Location = New System.Drawing.Point(683, 119)
        Me.cmdAttachView.Name = "cmdAttachView"
        Me.cmdAttachView.Size = New System.Drawing.Size(94, 23)
        Me.cmdAttachView.TabIndex = 24
        Me.cmdAttachView.Text = "View"
        Me.cmdAttachView.UseVisualStyleBackColor = True
        '
        'lvwAttach
        '
        Me.lvwAttach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwAttach.FullRowSelect = True
        Me.lvwAttach.Location = New System.Drawing.Point(3, 3)
        Me.lvwAttach.MultiSelect = False
        Me.lvwAttach.Name = "lvwAttach"
        Me.lvwAttach.Size = New System.Drawing.Size(674, 325)
        Me.lvwAttach.TabIndex = 20
        Me.lvwAttach.UseCompatibleStateImageBehavior = False
        Me.lvwAttach.View = System.Windows.Forms.View.Details
        '
        'cmdDeleteAttach
        '
        Me.cmdDeleteAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteAttach.Location = New System.Drawing.Point(683, 61)
        Me.cmdDeleteAttach.Name = "cmdDeleteAttach"
        Me.cmdDeleteAttach.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteAttach.TabIndex = 23
        Me.cmdDeleteAttach.Text = "Delete"
        Me.cmdDeleteAttach.UseVisualStyleBackColor = True
        '
        'cmdAddAttach
        '
        Me.cmdAddAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAttach.Location = New System.Drawing.Point(683, 3)
        Me.cmdAddAttach.Name = "cmdAddAttach"
        Me.cmdAddAttach.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddAttach.TabIndex = 21
        Me.cmdAddAttach.Text = "Add"
        Me.cmdAddAttach.UseVisualStyleBackColor = True
        '
        'cmdEditAttach
        '
        Me.cmdEditAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditAttach.Location = New System.Drawing.Point(683, 32)
        Me.cmdEditAttach.Name = "cmdEditAttach"
        Me.cmdEditAttach.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditAttach.TabIndex = 22
        Me.cmdEditAttach.Text = "Edit"
        Me.cmdEditAttach.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.cmdLinkAct)
        Me.UltraTabPageControl5.Controls.Add(Me.lvwActivities)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdViewAct)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdDeleteAct)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdAddAct)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdEditAct)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(780, 331)
        '
        'cmdLinkAct
        '
        Me.cmdLinkAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkAct.Location = New System.Drawing.Point(683, 90)
        Me.cmdLinkAct.Name = "cmdLinkAct"
        Me.cmdLinkAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkAct.TabIndex = 30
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
        Me.lvwActivities.Size = New System.Drawing.Size(674, 325)
        Me.lvwActivities.TabIndex = 26
        Me.lvwActivities.UseCompatibleStateImageBehavior = False
        Me.lvwActivities.View = System.Windows.Forms.View.Details
        '
        'cmdViewAct
        '
        Me.cmdViewAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewAct.Location = New System.Drawing.Point(683, 119)
        Me.cmdViewAct.Name = "cmdViewAct"
        Me.cmdViewAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewAct.TabIndex = 31
        Me.cmdViewAct.Text = "View"
        Me.cmdViewAct.UseVisualStyleBackColor = True
        '
        'cmdDeleteAct
        '
        Me.cmdDeleteAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteAct.Location = New System.Drawing.Point(683, 61)
        Me.cmdDeleteAct.Name = "cmdDeleteAct"
        Me.cmdDeleteAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteAct.TabIndex = 29
        Me.cmdDeleteAct.Text = "Delete"
        Me.cmdDeleteAct.UseVisualStyleBackColor = True
        '
        'cmdAddAct
        '
        Me.cmdAddAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAct.Location = New System.Drawing.Point(683, 3)
        Me.cmdAddAct.Name = "cmdAddAct"
        Me.cmdAddAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddAct.TabIndex = 27
        Me.cmdAddAct.Text = "Add"
        Me.cmdAddAct.UseVisualStyleBackColor = True
        '
        'cmdEditAct
        '
        Me.cmdEditAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditAct.Location = New System.Drawing.Point(683, 32)
        Me.cmdEditAct.Name = "cmdEditAct"
        Me.cmdEditAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditAct.TabIndex = 28
        Me.cmdEditAct.Text = "Edit"
        Me.cmdEditAct.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.cmdLinkOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.lvwOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdViewOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdDeleteOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdAddOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdEditOpp)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(780, 331)
        '
        'cmdLinkOpp
        '
        Me.cmdLinkOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkOpp.Location = New System.Drawing.Point(683, 90)
        Me.cmdLinkOpp.Name = "cmdLinkOpp"
        Me.cmdLinkOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkOpp.TabIndex = 36
        Me.cmdLinkOpp.Text = "Link"
        Me.cmdLinkOpp.UseVisualStyleBackColor = True
        '
        'lvwOpp
        '
        Me.lvwOpp.AllowColumnReorder = True
        Me.lvwOpp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwOpp.FullRowSelect = True
        Me.lvwOpp.HideSelection = False
        Me.lvwOpp.Location = New System.Drawing.Point(3, 3)
        Me.lvwOpp.MultiSelect = False
        Me.lvwOpp.Name = "lvwOpp"
        Me.lvwOpp.Size = New System.Drawing.Size(674, 325)
        Me.lvwOpp.TabIndex = 32
        Me.lvwOpp.UseCompatibleStateImageBehavior = False
        Me.lvwOpp.View = System.Windows.Forms.View.Details
        '
        'cmdViewOpp
        '
        Me.cmdViewOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewOpp.Location = New System.Drawing.Point(683, 119)
        Me.cmdViewOpp.Name = "cmdViewOpp"
        Me.cmdViewOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewOpp.TabIndex = 37
        Me.cmdViewOpp.Text = "View"
        Me.cmdViewOpp.UseVisualStyleBackColor = True
        '
        'cmdDeleteOpp
        '
        Me.cmdDeleteOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteOpp.Location = New System.Drawing.Point(683, 61)
        Me.cmdDeleteOpp.Name = "cmdDeleteOpp"
        Me.cmdDeleteOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteOpp.TabIndex = 35
        Me.cmdDeleteOpp.Text = "Delete"
        Me.cmdDeleteOpp.UseVisualStyleBackColor = True
        '
        'cmdAddOpp
        '
        Me.cmdAddOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddOpp.Location = New System.Drawing.Point(683, 3)
        Me.cmdAddOpp.Name = "cmdAddOpp"
        Me.cmdAddOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddOpp.TabIndex = 33
        Me.cmdAddOpp.Text = "Add"
        Me.cmdAddOpp.UseVisualStyleBackColor = True
        '
        'cmdEditOpp
        '
        Me.cmdEditOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditOpp.Location = New System.Drawing.Point(683, 32)
        Me.cmdEditOpp.Name = "cmdEditOpp"
        Me.cmdEditOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditOpp.TabIndex = 34
        Me.cmdEditOpp.Text = "Edit"
        Me.cmdEditOpp.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.cmdLinkContact)
        Me.UltraTabPageControl7.Controls.Add(Me.lvwContacts)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdViewContact)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdDeleteContact)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdAddContact)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdEditContact)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(780, 331)
        '
        'cmdLinkContact
        '
        Me.cmdLinkContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkContact.Location = New System.Drawing.Point(683, 90)
        Me.cmdLinkContact.Name = "cmdLinkContact"
        Me.cmdLinkContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkContact.TabIndex = 42
        Me.cmdLinkContact.Text = "Link"
        Me.cmdLinkContact.UseVisualStyleBackColor = True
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
        Me.lvwContacts.Size = New System.Drawing.Size(675, 325)
        Me.lvwContacts.TabIndex = 38
        Me.lvwContacts.UseCompatibleStateImageBehavior = False
        Me.lvwContacts.View = System.Windows.Forms.View.Details
        '
        'cmdViewContact
        '
        Me.cmdViewContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewContact.Location = New System.Drawing.Point(683, 119)
        Me.cmdViewContact.Name = "cmdViewContact"
        Me.cmdViewContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewContact.TabIndex = 43
        Me.cmdViewContact.Text = "View"
        Me.cmdViewContact.UseVisualStyleBackColor = True
        '
        'cmdDeleteContact
        '
        Me.cmdDeleteContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteContact.Location = New System.Drawing.Point(683, 61)
        Me.cmdDeleteContact.Name = "cmdDeleteContact"
        Me.cmdDeleteContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteContact.TabIndex = 41
        Me.cmdDeleteContact.Text = "Delete"
        Me.cmdDeleteContact.UseVisualStyleBackColor = True
        '
        'cmdAddContact
        '
        Me.cmdAddContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddContact.Location = New System.Drawing.Point(683, 3)
        Me.cmdAddContact.Name = "cmdAddContact"
        Me.cmdAddContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddContact.TabIndex = 39
        Me.cmdAddContact.Text = "Add"
        Me.cmdAddContact.UseVisualStyleBackColor = True
        '
        'cmdEditContact
        '
        Me.cmdEditContact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditContact.Location = New System.Drawing.Point(683, 32)
        Me.cmdEditContact.Name = "cmdEditContact"
        Me.cmdEditContact.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditContact.TabIndex = 40
        Me.cmdEditContact.Text = "Edit"
        Me.cmdEditContact.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.cmdViewProduct)
        Me.UltraTabPageControl8.Controls.Add(Me.cmdDeleteProduct)
        Me.UltraTabPageControl8.Controls.Add(Me.lvwProducts)
        Me.UltraTabPageControl8.Controls.Add(Me.cmdEditProduct)
        Me.UltraTabPageControl8.Controls.Add(Me.cmdAddProduct)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(780, 331)
        '
        'cmdViewProduct
        '
        Me.cmdViewProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewProduct.Location = New System.Drawing.Point(683, 118)
        Me.cmdViewProduct.Name = "cmdViewProduct"
        Me.cmdViewProduct.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewProduct.TabIndex = 48
        Me.cmdViewProduct.Text = "View"
        Me.cmdViewProduct.UseVisualStyleBackColor = True
        '
        'cmdDeleteProduct
        '
        Me.cmdDeleteProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteProduct.Location = New System.Drawing.Point(683, 61)
        Me.cmdDeleteProduct.Name = "cmdDeleteProduct"
        Me.cmdDeleteProduct.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteProduct.TabIndex = 47
        Me.cmdDeleteProduct.Text = "Delete"
        Me.cmdDeleteProduct.UseVisualStyleBackColor = True
        '
        'lvwProducts
        '
        Me.lvwProducts.AllowColumnReorder = True
        Me.lvwProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwProducts.FullRowSelect = True
        Me.lvwProducts.HideSelection = False
        Me.lvwProducts.Location = New System.Drawing.Point(3, 3)
        Me.lvwProducts.Name = "lvwProducts"
        Me.lvwProducts.Size = New System.Drawing.Size(674, 325)
        Me.lvwProducts.TabIndex = 44
        Me.lvwProducts.UseCompatibleStateImageBehavior = False
        Me.lvwProducts.View = System.Windows.Forms.View.Details
        '
        'cmdEditProduct
        '
        Me.cmdEditProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditProduct.Location = New System.Drawing.Point(683, 32)
        Me.cmdEditProduct.Name = "cmdEditProduct"
        Me.cmdEditProduct.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditProduct.TabIndex = 46
        Me.cmdEditProduct.Text = "Edit"
        Me.cmdEditProduct.UseVisualStyleBackColor = True
        '
        'cmdAddProduct
        '
        Me.cmdAddProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddProduct.Location = New System.Drawing.Point(683, 3)
        Me.cmdAddProduct.Name = "cmdAddProduct"
        Me.cmdAddProduct.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddProduct.TabIndex = 45
        Me.cmdAddProduct.Text = "Add"
        Me.cmdAddProduct.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(780, 331)
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(327, 32)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 30
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        Me.cmdNext.Visible = False
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(298, 32)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 29
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        Me.cmdPrev.Visible = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(356, 32)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 28
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(456, 32)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 27
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'chkActive
        '
        Me.chkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(664, 67)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 3
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(75, 39)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(445, 20)
        Me.txtName.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(8, 42)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(35, 13)
        Me.lblName.TabIndex = 20
        Me.lblName.Text = "Name"
        '
        'chkPartner
        '
        Me.chkPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPartner.AutoSize = True
        Me.chkPartner.BackColor = System.Drawing.Color.Transparent
        Me.chkPartner.Location = New System.Drawing.Point(726, 67)
        Me.chkPartner.Name = "chkPartner"
        Me.chkPartner.Size = New System.Drawing.Size(60, 17)
        Me.chkPartner.TabIndex = 4
        Me.chkPartner.Text = "Partner"
        Me.chkPartner.UseVisualStyleBackColor = False
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccountNumber.Location = New System.Drawing.Point(626, 39)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(160, 20)
        Me.txtAccountNumber.TabIndex = 2
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccountNumber.AutoSize = True
        Me.lblAccountNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountNumber.Location = New System.Drawing.Point(533, 42)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(87, 13)
        Me.lblAccountNumber.TabIndex = 34
        Me.lblAccountNumber.Text = "Account Number"
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.BackColor = System.Drawing.Color.Transparent
        Me.lblCat.Location = New System.Drawing.Point(6, 68)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Size = New System.Drawing.Size(49, 13)
        Me.lblCat.TabIndex = 38
        Me.lblCat.Text = "Category"
        '
        'cboCategory
        '
        Me.cboCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(75, 65)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(306, 21)
        Me.cboCategory.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance1.ForeColor = System.Drawing.SystemColors.HighlightText
        Appearance1.TextHAlignAsString = "Left"
        Me.lblStatus.Appearance = Appearance1
        Me.lblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(11, 6)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(776, 23)
        Me.lblStatus.TabIndex = 40
        Me.lblStatus.WrapText = False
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
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl6)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl7)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl8)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl9)
        Me.tabDetail.Location = New System.Drawing.Point(6, 107)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetail.Size = New System.Drawing.Size(782, 354)
        Me.tabDetail.Style = CType(13, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.tabDetail.TabIndex = 41
        Tab1.TabPage = Me.UltraTabPageControl1
        Tab1.Text = "Details"
        Tab2.TabPage = Me.UltraTabPageControl2
        Tab2.Text = "Address"
        Tab3.TabPage = Me.UltraTabPageControl3
        Tab3.Text = "Business"
        Tab4.TabPage = Me.UltraTabPageControl4
        Tab4.Text = "Attachments"
        Tab5.TabPage = Me.UltraTabPageControl5
        Tab5.Text = "Activities"
        Tab6.TabPage = Me.UltraTabPageControl6
        Tab6.Text = "Opportunities"
        Tab7.TabPage = Me.UltraTabPageControl7
        Tab7.Text = "Contacts"
        Tab8.TabPage = Me.UltraTabPageControl8
        Tab8.Text = "Products"
        Tab9.TabPage = Me.UltraTabPageControl9
        Tab9.Text = "Custom Fields"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {Tab1, Tab2, Tab3, Tab4, Tab5, Tab6, Tab7, Tab8, Tab9})
        Me.tabDetail.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(780, 331)
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        '
        'editToolbar.Ribbon
        '
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool1})
        RibbonGroup5.Key = "ribbonGroup1"
        SaveTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        SendEMailTool1.InstanceProps.IsFirstInGroup = True
        SendEMailTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        CreateOpportunityTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        SetActionPlanTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {SaveTool1, SendEMailTool1, CreateOpportunityTool1, SetActionPlanTool1})
        RibbonGroup6.Key = "ribbonGroup2"
        Spelling22.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Spelling22})
        RibbonGroup7.Key = "ribbonGroup3"
        ActivityReportTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ProductReportTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ActivityReportTool1, ProductReportTool1})
        RibbonTab5.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup5, RibbonGroup6, RibbonGroup7})
        RibbonTab5.Key = "ribbon1"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab5})
        Me.editToolbar.Ribbon.Visible = True
        Me.editToolbar.ShowFullMenusDelay = 500
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        CloseTool2.SharedProps.AppearancesLarge.Appearance = Appearance2
        CloseTool2.SharedProps.Caption = "Close"
        CloseTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        SaveTool2.SharedProps.AppearancesLarge.Appearance = Appearance3
        SaveTool2.SharedProps.Caption = "Save && Close"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        CreateOpportunityTool2.SharedProps.AppearancesLarge.Appearance = Appearance4
        CreateOpportunityTool2.SharedProps.Caption = "Create Opportunity"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Spelling.SharedProps.AppearancesLarge.Appearance = Appearance5
        Spelling.SharedProps.Caption = "Spelling"
        Spelling.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CheckName, CheckBusinessAddress, CheckShipmentAddress})
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        SendEMailTool2.SharedProps.AppearancesLarge.Appearance = Appearance6
        SendEMailTool2.SharedProps.Caption = "Send E-Mail"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        ActivityReportTool2.SharedProps.AppearancesLarge.Appearance = Appearance7
        ActivityReportTool2.SharedProps.Caption = "Activity Report"
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        ProductReportTool2.SharedProps.AppearancesLarge.Appearance = Appearance8
        ProductReportTool2.SharedProps.Caption = "Product Report"
        CheckName2.SharedProps.Caption = "Check Name"
        CheckBusinessAddress2.SharedProps.Caption = "Check Business Address"
        CheckShipmentAddress2.SharedProps.Caption = "Check Shipment Address"
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        SetActionPlanTool2.SharedProps.AppearancesLarge.Appearance = Appearance9
        SetActionPlanTool2.SharedProps.Caption = "Set Action Plan"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {CloseTool2, SaveTool2, CreateOpportunityTool2, Spelling, SendEMailTool2, ActivityReportTool2, ProductReportTool2, CheckName2, CheckBusinessAddress2, CheckShipmentAddress2, SetActionPlanTool2})
        '
        'frmAccountsEdit_Fill_Panel
        '
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.tabDetail)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.lblStatus)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.cboCategory)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.lblCat)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.lblAccountNumber)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.txtAccountNumber)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.chkPartner)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.txtName)
        Me.frmAccountsEdit_Fill_Panel.Controls.Add(Me.lblName)
        Me.frmAccountsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAccountsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAccountsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmAccountsEdit_Fill_Panel.Name = "frmAccountsEdit_Fill_Panel"
        Me.frmAccountsEdit_Fill_Panel.Size = New System.Drawing.Size(794, 467)
        Me.frmAccountsEdit_Fill_Panel.TabIndex = 0
        '
        '_frmAccountsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.Name = "_frmAccountsEdit_Toolbars_Dock_Area_Left"
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 467)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmAccountsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(798, 147)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.Name = "_frmAccountsEdit_Toolbars_Dock_Area_Right"
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 467)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmAccountsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.Name = "_frmAccountsEdit_Toolbars_Dock_Area_Top"
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(802, 147)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmAccountsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 614)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAccountsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(802, 4)
        Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmAccountsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(802, 618)
        Me.Controls.Add(Me.frmAccountsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmAccountsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAccountsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAccountsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAccountsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(802, 618)
        Me.Name = "frmAccountsEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounts"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.grpAssign.ResumeLayout(False)
        Me.grpAssign.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.grpShipAddress.ResumeLayout(False)
        Me.grpShipAddress.PerformLayout()
        Me.grpBusiness.ResumeLayout(False)
        Me.grpBusiness.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl8.ResumeLayout(False)
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAccountsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmAccountsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
