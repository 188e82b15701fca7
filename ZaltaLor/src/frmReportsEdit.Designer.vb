<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportsEdit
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTab1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
        Dim RibbonGroup1 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preview")
        Dim RibbonGroup2 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Spell Check", "Spell Check")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Title")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Title")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Preview")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportsEdit))
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpContacts = New System.Windows.Forms.GroupBox
        Me.lblDistContacts = New System.Windows.Forms.Label
        Me.cboDistContacts = New System.Windows.Forms.ComboBox
        Me.grpCases = New System.Windows.Forms.GroupBox
        Me.lblDistCases = New System.Windows.Forms.Label
        Me.cboDistCases = New System.Windows.Forms.ComboBox
        Me.grpProducts = New System.Windows.Forms.GroupBox
        Me.lblDistProduct = New System.Windows.Forms.Label
        Me.cboDistProduct = New System.Windows.Forms.ComboBox
        Me.grpSalesLeads = New System.Windows.Forms.GroupBox
        Me.lblDistLeads = New System.Windows.Forms.Label
        Me.cboDistLeads = New System.Windows.Forms.ComboBox
        Me.grpAccounts = New System.Windows.Forms.GroupBox
        Me.lblDistAccount = New System.Windows.Forms.Label
        Me.cboDistAccount = New System.Windows.Forms.ComboBox
        Me.grpSalesOpp = New System.Windows.Forms.GroupBox
        Me.lblDistOpps = New System.Windows.Forms.Label
        Me.cboDistOpps = New System.Windows.Forms.ComboBox
        Me.lblNotifyToSelectReportOn = New System.Windows.Forms.Label
        Me.grpActivities = New System.Windows.Forms.GroupBox
        Me.lblDistAct = New System.Windows.Forms.Label
        Me.cboDistAct = New System.Windows.Forms.ComboBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.cmdMoveUp = New System.Windows.Forms.Button
        Me.cmdMoveDown = New System.Windows.Forms.Button
        Me.lvwGroupBy = New System.Windows.Forms.ListView
        Me.lvwFields = New System.Windows.Forms.ListView
        Me.grpField = New System.Windows.Forms.GroupBox
        Me.lblFieldWidthPX = New System.Windows.Forms.Label
        Me.lblFieldAlign = New System.Windows.Forms.Label
        Me.lblFieldHeader = New System.Windows.Forms.Label
        Me.cboFieldAlign = New System.Windows.Forms.ComboBox
        Me.lblFieldWidth = New System.Windows.Forms.Label
        Me.txtFieldHeader = New System.Windows.Forms.TextBox
        Me.txtFieldWidth = New System.Windows.Forms.TextBox
        Me.chkFieldTotalField = New System.Windows.Forms.CheckBox
        Me.cmdAddGroup = New System.Windows.Forms.Button
        Me.lblFields = New System.Windows.Forms.Label
        Me.lblGroupBy = New System.Windows.Forms.Label
        Me.cmdRemoveGroup = New System.Windows.Forms.Button
        Me.grpGroupBy = New System.Windows.Forms.GroupBox
        Me.lblGroupByTitle = New System.Windows.Forms.Label
        Me.txtGroupByTitle = New System.Windows.Forms.TextBox
        Me.chkGroupByIncTotalRow = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkFilterActive = New System.Windows.Forms.CheckBox
        Me.cboToYear = New System.Windows.Forms.ComboBox
        Me.cboFromYear = New System.Windows.Forms.ComboBox
        Me.chkFilterDate = New System.Windows.Forms.CheckBox
        Me.cboToMonth = New System.Windows.Forms.ComboBox
        Me.lblFromMonth = New System.Windows.Forms.Label
        Me.cboFromMonth = New System.Windows.Forms.ComboBox
        Me.lblFromYear = New System.Windows.Forms.Label
        Me.lblToYear = New System.Windows.Forms.Label
        Me.lblToMonth = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.chkPublic = New System.Windows.Forms.CheckBox
        Me.lblReportOn = New System.Windows.Forms.Label
        Me.cboReportOn = New System.Windows.Forms.ComboBox
        Me.chkTotalRow = New System.Windows.Forms.CheckBox
        Me.cmdPreview = New System.Windows.Forms.Button
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmReportsEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmReportsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReportsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReportsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        Me.grpContacts.SuspendLayout()
        Me.grpCases.SuspendLayout()
        Me.grpProducts.SuspendLayout()
        Me.grpSalesLeads.SuspendLayout()
        Me.grpAccounts.SuspendLayout()
        Me.grpSalesOpp.SuspendLayout()
        Me.grpActivities.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.grpField.SuspendLayout()
        Me.grpGroupBy.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmReportsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.grpContacts)
        Me.UltraTabPageControl1.Controls.Add(Me.grpCases)
        Me.UltraTabPageControl1.Controls.Add(Me.grpProducts)
        Me.UltraTabPageControl1.Controls.Add(Me.grpSalesLeads)
        Me.UltraTabPageControl1.Controls.Add(Me.grpAccounts)
        Me.UltraTabPageControl1.Controls.Add(Me.grpSalesOpp)
        Me.UltraTabPageControl1.Controls.Add(Me.lblNotifyToSelectReportOn)
        Me.UltraTabPageControl1.Controls.Add(Me.grpActivities)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(851, 325)
        '
        'grpContacts
        '
        Me.grpContacts.BackColor = System.Drawing.Color.Transparent
        Me.grpContacts.Controls.Add(Me.lblDistContacts)
        Me.grpContacts.Controls.Add(Me.cboDistContacts)
        Me.grpContacts.Location = New System.Drawing.Point(7, 15)
        Me.grpContacts.Name = "grpContacts"
        Me.grpContacts.Size = New System.Drawing.Size(365, 68)
        Me.grpContacts.TabIndex = 2
        Me.grpContacts.TabStop = False
        Me.grpContacts.Text = "Contacts"
        Me.grpContacts.Visible = False
        '
        'lblDistContacts
        '
        Me.lblDistContacts.AutoSize = True
        Me.lblDistContacts.BackColor = System.Drawing.Color.Transparent
        Me.lblDistContacts.Location = New System.Drawing.Point(8, 29)
        Me.lblDistContacts.Name = "lblDistContacts"
        Me.lblDistContacts.Size = New System.Drawing.Size(71, 13)
        Me.lblDistContacts.TabIndex = 12
        Me.lblDistContacts.Text = "Select Option"
        '
        'cboDistContacts
        '
        Me.cboDistContacts.FormattingEnabled = True
        Me.cboDistContacts.Items.AddRange(New Object() {"Contacts By Account", "Contacts By Assigned User", "Contacts By Zip Code"})
        Me.cboDistContacts.Location = New System.Drawing.Point(120, 26)
        Me.cboDistContacts.Name = "cboDistContacts"
        Me.cboDistContacts.Size = New System.Drawing.Size(235, 21)
        Me.cboDistContacts.TabIndex = 11
        '
        'grpCases
        '
        Me.grpCases.BackColor = System.Drawing.Color.Transparent
        Me.grpCases.Controls.Add(Me.lblDistCases)
        Me.grpCases.Controls.Add(Me.cboDistCases)
        Me.grpCases.Location = New System.Drawing.Point(7, 15)
        Me.grpCases.Name = "grpCases"
        Me.grpCases.Size = New System.Drawing.Size(365, 68)
        Me.grpCases.TabIndex = 6
        Me.grpCases.TabStop = False
        Me.grpCases.Text = "Support Cases"
        Me.grpCases.Visible = False
        '
        'lblDistCases
        '
        Me.lblDistCases.AutoSize = True
        Me.lblDistCases.Location = New System.Drawing.Point(8, 29)
        Me.lblDistCases.Name = "lblDistCases"
        Me.lblDistCases.Size = New System.Drawing.Size(71, 13)
        Me.lblDistCases.TabIndex = 16
        Me.lblDistCases.Text = "Select Option"
        '
        'cboDistCases
        '
        Me.cboDistCases.FormattingEnabled = True
        Me.cboDistCases.Items.AddRange(New Object() {"Cases By Status", "Cases By Products", "Cases By Assigned User", "Cases By Account"})
        Me.cboDistCases.Location = New System.Drawing.Point(120, 26)
        Me.cboDistCases.Name = "cboDistCases"
        Me.cboDistCases.Size = New System.Drawing.Size(239, 21)
        Me.cboDistCases.TabIndex = 15
        '
        'grpProducts
        '
        Me.grpProducts.BackColor = System.Drawing.Color.Transparent
        Me.grpProducts.Controls.Add(Me.lblDistProduct)
        Me.grpProducts.Controls.Add(Me.cboDistProduct)
        Me.grpProducts.Location = New System.Drawing.Point(7, 15)
        Me.grpProducts.Name = "grpProducts"
        Me.grpProducts.Size = New System.Drawing.Size(365, 68)
        Me.grpProducts.TabIndex = 5
        Me.grpProducts.TabStop = False
        Me.grpProducts.Text = "Products"
        Me.grpProducts.Visible = False
        '
        'lblDistProduct
        '
        Me.lblDistProduct.AutoSize = True
        Me.lblDistProduct.Location = New System.Drawing.Point(8, 28)
        Me.lblDistProduct.Name = "lblDistProduct"
        Me.lblDistProduct.Size = New System.Drawing.Size(71, 13)
        Me.lblDistProduct.TabIndex = 16
        Me.lblDistProduct.Text = "Select Option"
        '
        'cboDistProduct
        '
        Me.cboDistProduct.FormattingEnabled = True
        Me.cboDistProduct.Items.AddRange(New Object() {"Products By Company", "Products By Account"})
        Me.cboDistProduct.Location = New System.Drawing.Point(120, 26)
        Me.cboDistProduct.Name = "cboDistProduct"
        Me.cboDistProduct.Size = New System.Drawing.Size(239, 21)
        Me.cboDistProduct.TabIndex = 15
        '
        'grpSalesLeads
        '
        Me.grpSalesLeads.BackColor = System.Drawing.Color.Transparent
        Me.grpSalesLeads.Controls.Add(Me.lblDistLeads)
        Me.grpSalesLeads.Controls.Add(Me.cboDistLeads)
        Me.grpSalesLeads.Location = New System.Drawing.Point(7, 15)
        Me.grpSalesLeads.Name = "grpSalesLeads"
        Me.grpSalesLeads.Size = New System.Drawing.Size(365, 68)
        Me.grpSalesLeads.TabIndex = 3
        Me.grpSalesLeads.TabStop = False
        Me.grpSalesLeads.Text = "Sales Leads"
        Me.grpSalesLeads.Visible = False
        '
        'lblDistLeads
        '
        Me.lblDistLeads.AutoSize = True
        Me.lblDistLeads.Location = New System.Drawing.Point(8, 29)
        Me.lblDistLeads.Name = "lblDistLeads"
        Me.lblDistLeads.Size = New System.Drawing.Size(71, 13)
        Me.lblDistLeads.TabIndex = 11
        Me.lblDistLeads.Text = "Select Option"
        '
        'cboDistLeads
        '
        Me.cboDistLeads.FormattingEnabled = True
        Me.cboDistLeads.Items.AddRange(New Object() {"Leads By Assigned User", "Leads By Country", "Leads By Status"})
        Me.cboDistLeads.Location = New System.Drawing.Point(120, 26)
        Me.cboDistLeads.Name = "cboDistLeads"
        Me.cboDistLeads.Size = New System.Drawing.Size(239, 21)
        Me.cboDistLeads.TabIndex = 10
        '
        'grpAccounts
        '
        Me.grpAccounts.BackColor = System.Drawing.Color.Transparent
        Me.grpAccounts.Controls.Add(Me.lblDistAccount)
        Me.grpAccounts.Controls.Add(Me.cboDistAccount)
        Me.grpAccounts.Location = New System.Drawing.Point(7, 15)
        Me.grpAccounts.Name = "grpAccounts"
        Me.grpAccounts.Size = New System.Drawing.Size(365, 68)
        Me.grpAccounts.TabIndex = 1
        Me.grpAccounts.TabStop = False
        Me.grpAccounts.Text = "Accounts"
        Me.grpAccounts.Visible = False
        '
        'lblDistAccount
        '
        Me.lblDistAccount.AutoSize = True
        Me.lblDistAccount.Location = New System.Drawing.Point(8, 30)
        Me.lblDistAccount.Name = "lblDistAccount"
        Me.lblDistAccount.Size = New System.Drawing.Size(71, 13)
        Me.lblDistAccount.TabIndex = 18
        Me.lblDistAccount.Text = "Select Option"
        '
        'cboDistAccount
        '
        Me.cboDistAccount.FormattingEnabled = True
        Me.cboDistAccount.Items.AddRange(New Object() {"Accounts By Category", "Accounts By Assigned User", "Accounts By Country", "Accounts By Town", "Accounts By Zip Code", "Accounts By Partner / Non Partner"})
        Me.cboDistAccount.Location = New System.Drawing.Point(120, 26)
        Me.cboDistAccount.Name = "cboDistAccount"
        Me.cboDistAccount.Size = New System.Drawing.Size(239, 21)
        Me.cboDistAccount.TabIndex = 17
        '
        'grpSalesOpp
        '
        Me.grpSalesOpp.BackColor = System.Drawing.Color.Transparent
        Me.grpSalesOpp.Controls.Add(Me.lblDistOpps)
        Me.grpSalesOpp.Controls.Add(Me.cboDistOpps)
        Me.grpSalesOpp.Location = New System.Drawing.Point(7, 15)
        Me.grpSalesOpp.Name = "grpSalesOpp"
        Me.grpSalesOpp.Size = New System.Drawing.Size(365, 68)
        Me.grpSalesOpp.TabIndex = 4
        Me.grpSalesOpp.TabStop = False
        Me.grpSalesOpp.Text = "Sales Opportunities"
        Me.grpSalesOpp.Visible = False
        '
        'lblDistOpps
        '
        Me.lblDistOpps.AutoSize = True
        Me.lblDistOpps.Location = New System.Drawing.Point(8, 29)
        Me.lblDistOpps.Name = "lblDistOpps"
        Me.lblDistOpps.Size = New System.Drawing.Size(71, 13)
        Me.lblDistOpps.TabIndex = 10
        Me.lblDistOpps.Text = "Select Option"
        '
        'cboDistOpps
        '
        Me.cboDistOpps.FormattingEnabled = True
        Me.cboDistOpps.Items.AddRange(New Object() {"Opportunities By Assigned User", "Opportunities By Country", "Opportunities By Status", "Opportunities By Ranking", "Opportunities By Close %", "Opportunities By Sales Status", "Opportunities By Deal Value", "Opportunities By Product"})
        Me.cboDistOpps.Location = New System.Drawing.Point(120, 26)
        Me.cboDistOpps.Name = "cboDistOpps"
        Me.cboDistOpps.Size = New System.Drawing.Size(239, 21)
        Me.cboDistOpps.TabIndex = 9
        '
        'lblNotifyToSelectReportOn
        '
        Me.lblNotifyToSelectReportOn.AutoSize = True
        Me.lblNotifyToSelectReportOn.BackColor = System.Drawing.Color.Transparent
        Me.lblNotifyToSelectReportOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotifyToSelectReportOn.Location = New System.Drawing.Point(93, 98)
        Me.lblNotifyToSelectReportOn.Name = "lblNotifyToSelectReportOn"
        Me.lblNotifyToSelectReportOn.Size = New System.Drawing.Size(216, 13)
        Me.lblNotifyToSelectReportOn.TabIndex = 7
        Me.lblNotifyToSelectReportOn.Text = "Please select the Report On section."
        '
        'grpActivities
        '
        Me.grpActivities.BackColor = System.Drawing.Color.Transparent
        Me.grpActivities.Controls.Add(Me.lblDistAct)
        Me.grpActivities.Controls.Add(Me.cboDistAct)
        Me.grpActivities.Location = New System.Drawing.Point(7, 15)
        Me.grpActivities.Name = "grpActivities"
        Me.grpActivities.Size = New System.Drawing.Size(365, 68)
        Me.grpActivities.TabIndex = 0
        Me.grpActivities.TabStop = False
        Me.grpActivities.Text = "Activities"
        Me.grpActivities.Visible = False
        '
        'lblDistAct
        '
        Me.lblDistAct.AutoSize = True
        Me.lblDistAct.Location = New System.Drawing.Point(8, 28)
        Me.lblDistAct.Name = "lblDistAct"
        Me.lblDistAct.Size = New System.Drawing.Size(71, 13)
        Me.lblDistAct.TabIndex = 14
        Me.lblDistAct.Text = "Select Option"
        '
        'cboDistAct
        '
        Me.cboDistAct.FormattingEnabled = True
        Me.cboDistAct.Items.AddRange(New Object() {"Activities By Type", "Activities By Date", "Activities By Assigned User", "Activities By Duration"})
        Me.cboDistAct.Location = New System.Drawing.Point(120, 26)
        Me.cboDistAct.Name = "cboDistAct"
        Me.cboDistAct.Size = New System.Drawing.Size(239, 21)
        Me.cboDistAct.TabIndex = 13
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.cmdMoveUp)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdMoveDown)
        Me.UltraTabPageControl2.Controls.Add(Me.lvwGroupBy)
        Me.UltraTabPageControl2.Controls.Add(Me.lvwFields)
        Me.UltraTabPageControl2.Controls.Add(Me.grpField)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdAddGroup)
        Me.UltraTabPageControl2.Controls.Add(Me.lblFields)
        Me.UltraTabPageControl2.Controls.Add(Me.lblGroupBy)
        Me.UltraTabPageControl2.Controls.Add(Me.cmdRemoveGroup)
        Me.UltraTabPageControl2.Controls.Add(Me.grpGroupBy)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(851, 325)
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMoveUp.BackColor = System.Drawing.Color.LightGray
        Me.cmdMoveUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdMoveUp.Location = New System.Drawing.Point(18, 272)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(68, 24)
        Me.cmdMoveUp.TabIndex = 32
        Me.cmdMoveUp.Text = "Up"
        Me.cmdMoveUp.UseVisualStyleBackColor = False
        Me.cmdMoveUp.Visible = False
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMoveDown.BackColor = System.Drawing.Color.LightGray
        Me.cmdMoveDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdMoveDown.Location = New System.Drawing.Point(106, 272)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(68, 24)
        Me.cmdMoveDown.TabIndex = 33
        Me.cmdMoveDown.Text = "Down"
        Me.cmdMoveDown.UseVisualStyleBackColor = False
        Me.cmdMoveDown.Visible = False
        '
        'lvwGroupBy
        '
        Me.lvwGroupBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvwGroupBy.FullRowSelect = True
        Me.lvwGroupBy.HideSelection = False
        Me.lvwGroupBy.Location = New System.Drawing.Point(210, 170)
        Me.lvwGroupBy.Name = "lvwGroupBy"
        Me.lvwGroupBy.Size = New System.Drawing.Size(122, 135)
        Me.lvwGroupBy.TabIndex = 42
        Me.lvwGroupBy.UseCompatibleStateImageBehavior = False
        Me.lvwGroupBy.View = System.Windows.Forms.View.Details
        '
        'lvwFields
        '
        Me.lvwFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvwFields.CheckBoxes = True
        Me.lvwFields.FullRowSelect = True
        Me.lvwFields.HideSelection = False
        Me.lvwFields.Location = New System.Drawing.Point(18, 32)
        Me.lvwFields.Name = "lvwFields"
        Me.lvwFields.Size = New System.Drawing.Size(156, 273)
        Me.lvwFields.TabIndex = 41
        Me.lvwFields.UseCompatibleStateImageBehavior = False
        Me.lvwFields.View = System.Windows.Forms.View.Details
        '
        'grpField
        '
        Me.grpField.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpField.BackColor = System.Drawing.Color.Transparent
        Me.grpField.Controls.Add(Me.lblFieldWidthPX)
        Me.grpField.Controls.Add(Me.lblFieldAlign)
        Me.grpField.Controls.Add(Me.lblFieldHeader)
        Me.grpField.Controls.Add(Me.cboFieldAlign)
        Me.grpField.Controls.Add(Me.lblFieldWidth)
        Me.grpField.Controls.Add(Me.txtFieldHeader)
        Me.grpField.Controls.Add(Me.txtFieldWidth)
        Me.grpField.Controls.Add(Me.chkFieldTotalField)
        Me.grpField.Location = New System.Drawing.Point(210, 32)
        Me.grpField.Name = "grpField"
        Me.grpField.Size = New System.Drawing.Size(627, 110)
        Me.grpField.TabIndex = 39
        Me.grpField.TabStop = False
        Me.grpField.Text = "Field Properties"
        '
        'lblFieldWidthPX
        '
        Me.lblFieldWidthPX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFieldWidthPX.AutoSize = True
        Me.lblFieldWidthPX.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldWidthPX.Location = New System.Drawing.Point(596, 26)
        Me.lblFieldWidthPX.Name = "lblFieldWidthPX"
        Me.lblFieldWidthPX.Size = New System.Drawing.Size(18, 13)
        Me.lblFieldWidthPX.TabIndex = 19
        Me.lblFieldWidthPX.Text = "px"
        Me.lblFieldWidthPX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFieldAlign
        '
        Me.lblFieldAlign.AutoSize = True
        Me.lblFieldAlign.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldAlign.Location = New System.Drawing.Point(6, 52)
        Me.lblFieldAlign.Name = "lblFieldAlign"
        Me.lblFieldAlign.Size = New System.Drawing.Size(53, 13)
        Me.lblFieldAlign.TabIndex = 3
        Me.lblFieldAlign.Text = "Alignment"
        Me.lblFieldAlign.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFieldHeader
        '
        Me.lblFieldHeader.AutoSize = True
        Me.lblFieldHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldHeader.Location = New System.Drawing.Point(6, 26)
        Me.lblFieldHeader.Name = "lblFieldHeader"
        Me.lblFieldHeader.Size = New System.Drawing.Size(66, 13)
        Me.lblFieldHeader.TabIndex = 7
        Me.lblFieldHeader.Text = "Header Text"
        Me.lblFieldHeader.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboFieldAlign
        '
        Me.cboFieldAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFieldAlign.Items.AddRange(New Object() {"LEFT", "RIGHT", "CENTER"})
        Me.cboFieldAlign.Location = New System.Drawing.Point(92, 49)
        Me.cboFieldAlign.Name = "cboFieldAlign"
        Me.cboFieldAlign.Size = New System.Drawing.Size(147, 21)
        Me.cboFieldAlign.TabIndex = 8
        '
        'lblFieldWidth
        '
        Me.lblFieldWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFieldWidth.AutoSize = True
        Me.lblFieldWidth.BackColor = System.Drawing.Color.Transparent
        Me.lblFieldWidth.Location = New System.Drawing.Point(513, 26)
        Me.lblFieldWidth.Name = "lblFieldWidth"
        Me.lblFieldWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblFieldWidth.TabIndex = 8
        Me.lblFieldWidth.Text = "Width"
        Me.lblFieldWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFieldHeader
        '
        Me.txtFieldHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFieldHeader.Location = New System.Drawing.Point(92, 23)
        Me.txtFieldHeader.Name = "txtFieldHeader"
        Me.txtFieldHeader.Size = New System.Drawing.Size(406, 20)
        Me.txtFieldHeader.TabIndex = 4
        '
        'txtFieldWidth
        '
        Me.txtFieldWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFieldWidth.Location = New System.Drawing.Point(563, 23)
        Me.txtFieldWidth.Name = "txtFieldWidth"
        Me.txtFieldWidth.Size = New System.Drawing.Size(32, 20)
        Me.txtFieldWidth.TabIndex = 7
        '
        'chkFieldTotalField
        '
        Me.chkFieldTotalField.AutoSize = True
        Me.chkFieldTotalField.BackColor = System.Drawing.Color.Transparent
        Me.chkFieldTotalField.Location = New System.Drawing.Point(92, 76)
        Me.chkFieldTotalField.Name = "chkFieldTotalField"
        Me.chkFieldTotalField.Size = New System.Drawing.Size(86, 17)
        Me.chkFieldTotalField.TabIndex = 9
        Me.chkFieldTotalField.Text = "Is Total Field"
        Me.chkFieldTotalField.UseVisualStyleBackColor = False
        '
        'cmdAddGroup
        '
        Me.cmdAddGroup.BackColor = System.Drawing.Color.LightGray
        Me.cmdAddGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdAddGroup.Location = New System.Drawing.Point(180, 193)
        Me.cmdAddGroup.Name = "cmdAddGroup"
        Me.cmdAddGroup.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddGroup.TabIndex = 25
        Me.cmdAddGroup.Text = ">"
        Me.cmdAddGroup.UseVisualStyleBackColor = False
        '
        'lblFields
        '
        Me.lblFields.AutoSize = True
        Me.lblFields.Location = New System.Drawing.Point(15, 16)
        Me.lblFields.Name = "lblFields"
        Me.lblFields.Size = New System.Drawing.Size(34, 13)
        Me.lblFields.TabIndex = 27
        Me.lblFields.Text = "Fields"
        Me.lblFields.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGroupBy
        '
        Me.lblGroupBy.AutoSize = True
        Me.lblGroupBy.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupBy.Location = New System.Drawing.Point(207, 154)
        Me.lblGroupBy.Name = "lblGroupBy"
        Me.lblGroupBy.Size = New System.Drawing.Size(51, 13)
        Me.lblGroupBy.TabIndex = 29
        Me.lblGroupBy.Text = "Group By"
        Me.lblGroupBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdRemoveGroup
        '
        Me.cmdRemoveGroup.BackColor = System.Drawing.Color.LightGray
        Me.cmdRemoveGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRemoveGroup.Location = New System.Drawing.Point(180, 223)
        Me.cmdRemoveGroup.Name = "cmdRemoveGroup"
        Me.cmdRemoveGroup.Size = New System.Drawing.Size(24, 24)
        Me.cmdRemoveGroup.TabIndex = 26
        Me.cmdRemoveGroup.Text = "<"
        Me.cmdRemoveGroup.UseVisualStyleBackColor = False
        '
        'grpGroupBy
        '
        Me.grpGroupBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGroupBy.BackColor = System.Drawing.Color.Transparent
        Me.grpGroupBy.Controls.Add(Me.lblGroupByTitle)
        Me.grpGroupBy.Controls.Add(Me.txtGroupByTitle)
        Me.grpGroupBy.Controls.Add(Me.chkGroupByIncTotalRow)
        Me.grpGroupBy.Location = New System.Drawing.Point(338, 170)
        Me.grpGroupBy.Name = "grpGroupBy"
        Me.grpGroupBy.Size = New System.Drawing.Size(499, 83)
        Me.grpGroupBy.TabIndex = 40
        Me.grpGroupBy.TabStop = False
        Me.grpGroupBy.Text = "Group By Properties"
        '
        'lblGroupByTitle
        '
        Me.lblGroupByTitle.AutoSize = True
        Me.lblGroupByTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblGroupByTitle.Location = New System.Drawing.Point(6, 29)
        Me.lblGroupByTitle.Name = "lblGroupByTitle"
        Me.lblGroupByTitle.Size = New System.Drawing.Size(66, 13)
        Me.lblGroupByTitle.TabIndex = 13
        Me.lblGroupByTitle.Text = "Header Text"
        Me.lblGroupByTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGroupByTitle
        '
        Me.txtGroupByTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGroupByTitle.Location = New System.Drawing.Point(81, 26)
        Me.txtGroupByTitle.Name = "txtGroupByTitle"
        Me.txtGroupByTitle.Size = New System.Drawing.Size(405, 20)
        Me.txtGroupByTitle.TabIndex = 0
        '
        'chkGroupByIncTotalRow
        '
        Me.chkGroupByIncTotalRow.AutoSize = True
        Me.chkGroupByIncTotalRow.BackColor = System.Drawing.Color.Transparent
        Me.chkGroupByIncTotalRow.Location = New System.Drawing.Point(81, 52)
        Me.chkGroupByIncTotalRow.Name = "chkGroupByIncTotalRow"
        Me.chkGroupByIncTotalRow.Size = New System.Drawing.Size(113, 17)
        Me.chkGroupByIncTotalRow.TabIndex = 3
        Me.chkGroupByIncTotalRow.Text = "Include Total Row"
        Me.chkGroupByIncTotalRow.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.chkFilterActive)
        Me.UltraTabPageControl3.Controls.Add(Me.cboToYear)
        Me.UltraTabPageControl3.Controls.Add(Me.cboFromYear)
        Me.UltraTabPageControl3.Controls.Add(Me.chkFilterDate)
        Me.UltraTabPageControl3.Controls.Add(Me.cboToMonth)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFromMonth)
        Me.UltraTabPageControl3.Controls.Add(Me.cboFromMonth)
        Me.UltraTabPageControl3.Controls.Add(Me.lblFromYear)
        Me.UltraTabPageControl3.Controls.Add(Me.lblToYear)
        Me.UltraTabPageControl3.Controls.Add(Me.lblToMonth)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(851, 325)
        '
        'chkFilterActive
        '
        Me.chkFilterActive.AutoSize = True
        Me.chkFilterActive.BackColor = System.Drawing.Color.Transparent
        Me.chkFilterActive.Location = New System.Drawing.Point(21, 117)
        Me.chkFilterActive.Name = "chkFilterActive"
        Me.chkFilterActive.Size = New System.Drawing.Size(338, 17)
        Me.chkFilterActive.TabIndex = 9
        Me.chkFilterActive.Text = "Report on current active records only (Inactive records not shown)"
        Me.chkFilterActive.UseVisualStyleBackColor = False
        '
        'cboToYear
        '
        Me.cboToYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToYear.Enabled = False
        Me.cboToYear.FormattingEnabled = True
        Me.cboToYear.Items.AddRange(New Object() {"<Current Year>", "2003", "2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013"})
        Me.cboToYear.Location = New System.Drawing.Point(293, 72)
        Me.cboToYear.Name = "cboToYear"
        Me.cboToYear.Size = New System.Drawing.Size(106, 21)
        Me.cboToYear.TabIndex = 8
        '
        'cboFromYear
        '
        Me.cboFromYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromYear.Enabled = False
        Me.cboFromYear.FormattingEnabled = True
        Me.cboFromYear.Items.AddRange(New Object() {"<Current Year>", "2003", "2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013"})
        Me.cboFromYear.Location = New System.Drawing.Point(293, 45)
        Me.cboFromYear.Name = "cboFromYear"
        Me.cboFromYear.Size = New System.Drawing.Size(106, 21)
        Me.cboFromYear.TabIndex = 7
        '
        'chkFilterDate
        '
        Me.chkFilterDate.AutoSize = True
        Me.chkFilterDate.BackColor = System.Drawing.Color.Transparent
        Me.chkFilterDate.Location = New System.Drawing.Point(21, 22)
        Me.chkFilterDate.Name = "chkFilterDate"
        Me.chkFilterDate.Size = New System.Drawing.Size(144, 17)
        Me.chkFilterDate.TabIndex = 0
        Me.chkFilterDate.Text = "Enable date created filter"
        Me.chkFilterDate.UseVisualStyleBackColor = False
        '
        'cboToMonth
        '
        Me.cboToMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboToMonth.Enabled = False
        Me.cboToMonth.FormattingEnabled = True
        Me.cboToMonth.Items.AddRange(New Object() {"<Current Month>", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboToMonth.Location = New System.Drawing.Point(87, 72)
        Me.cboToMonth.Name = "cboToMonth"
        Me.cboToMonth.Size = New System.Drawing.Size(106, 21)
        Me.cboToMonth.TabIndex = 6
        '
        'lblFromMonth
        '
        Me.lblFromMonth.AutoSize = True
        Me.lblFromMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblFromMonth.Enabled = False
        Me.lblFromMonth.Location = New System.Drawing.Point(18, 48)
        Me.lblFromMonth.Name = "lblFromMonth"
        Me.lblFromMonth.Size = New System.Drawing.Size(63, 13)
        Me.lblFromMonth.TabIndex = 1
        Me.lblFromMonth.Text = "From Month"
        '
        'cboFromMonth
        '
        Me.cboFromMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFromMonth.Enabled = False
        Me.cboFromMonth.FormattingEnabled = True
        Me.cboFromMonth.Items.AddRange(New Object() {"<Current Month>", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboFromMonth.Location = New System.Drawing.Point(87, 45)
        Me.cboFromMonth.Name = "cboFromMonth"
        Me.cboFromMonth.Size = New System.Drawing.Size(106, 21)
        Me.cboFromMonth.TabIndex = 5
        '
        'lblFromYear
        '
        Me.lblFromYear.AutoSize = True
        Me.lblFromYear.BackColor = System.Drawing.Color.Transparent
        Me.lblFromYear.Enabled = False
        Me.lblFromYear.Location = New System.Drawing.Point(223, 48)
        Me.lblFromYear.Name = "lblFromYear"
        Me.lblFromYear.Size = New System.Drawing.Size(55, 13)
        Me.lblFromYear.TabIndex = 2
        Me.lblFromYear.Text = "From Year"
        '
        'lblToYear
        '
        Me.lblToYear.AutoSize = True
        Me.lblToYear.BackColor = System.Drawing.Color.Transparent
        Me.lblToYear.Enabled = False
        Me.lblToYear.Location = New System.Drawing.Point(223, 75)
        Me.lblToYear.Name = "lblToYear"
        Me.lblToYear.Size = New System.Drawing.Size(45, 13)
        Me.lblToYear.TabIndex = 4
        Me.lblToYear.Text = "To Year"
        '
        'lblToMonth
        '
        Me.lblToMonth.AutoSize = True
        Me.lblToMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblToMonth.Enabled = False
        Me.lblToMonth.Location = New System.Drawing.Point(18, 75)
        Me.lblToMonth.Name = "lblToMonth"
        Me.lblToMonth.Size = New System.Drawing.Size(53, 13)
        Me.lblToMonth.TabIndex = 3
        Me.lblToMonth.Text = "To Month"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(602, 6)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 20
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(702, 6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(83, 35)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(646, 20)
        Me.txtTitle.TabIndex = 25
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(11, 38)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 24
        Me.lblTitle.Text = "Title"
        '
        'chkPublic
        '
        Me.chkPublic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPublic.AutoSize = True
        Me.chkPublic.BackColor = System.Drawing.Color.Transparent
        Me.chkPublic.Location = New System.Drawing.Point(755, 37)
        Me.chkPublic.Name = "chkPublic"
        Me.chkPublic.Size = New System.Drawing.Size(90, 17)
        Me.chkPublic.TabIndex = 28
        Me.chkPublic.Text = "Public Report"
        Me.chkPublic.UseVisualStyleBackColor = False
        '
        'lblReportOn
        '
        Me.lblReportOn.AutoSize = True
        Me.lblReportOn.BackColor = System.Drawing.Color.Transparent
        Me.lblReportOn.Location = New System.Drawing.Point(11, 64)
        Me.lblReportOn.Name = "lblReportOn"
        Me.lblReportOn.Size = New System.Drawing.Size(56, 13)
        Me.lblReportOn.TabIndex = 29
        Me.lblReportOn.Text = "Report On"
        '
        'cboReportOn
        '
        Me.cboReportOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReportOn.FormattingEnabled = True
        Me.cboReportOn.Items.AddRange(New Object() {"Activities", "Accounts", "Contacts", "Leads", "Opportunities", "Products", "Support Cases"})
        Me.cboReportOn.Location = New System.Drawing.Point(83, 61)
        Me.cboReportOn.Name = "cboReportOn"
        Me.cboReportOn.Size = New System.Drawing.Size(208, 21)
        Me.cboReportOn.TabIndex = 30
        '
        'chkTotalRow
        '
        Me.chkTotalRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTotalRow.AutoSize = True
        Me.chkTotalRow.BackColor = System.Drawing.Color.Transparent
        Me.chkTotalRow.Location = New System.Drawing.Point(755, 59)
        Me.chkTotalRow.Name = "chkTotalRow"
        Me.chkTotalRow.Size = New System.Drawing.Size(105, 17)
        Me.chkTotalRow.TabIndex = 31
        Me.chkTotalRow.Text = "Show Total Row"
        Me.chkTotalRow.UseVisualStyleBackColor = False
        '
        'cmdPreview
        '
        Me.cmdPreview.Image = CType(resources.GetObject("cmdPreview.Image"), System.Drawing.Image)
        Me.cmdPreview.Location = New System.Drawing.Point(502, 7)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(94, 23)
        Me.cmdPreview.TabIndex = 32
        Me.cmdPreview.Text = "&Preview"
        Me.cmdPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdPreview.UseVisualStyleBackColor = True
        Me.cmdPreview.Visible = False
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
        Me.tabDetail.Location = New System.Drawing.Point(6, 100)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetail.Size = New System.Drawing.Size(853, 348)
        Me.tabDetail.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.tabDetail.TabIndex = 33
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Options"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Report"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Filter"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.tabDetail.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(851, 325)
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
        Me.lblStatus.Size = New System.Drawing.Size(849, 23)
        Me.lblStatus.TabIndex = 39
        Me.lblStatus.WrapText = False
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
        RibbonGroup1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3})
        RibbonGroup2.Key = "Spell Check"
        PopupMenuTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        RibbonTab1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup1, RibbonGroup2})
        RibbonTab1.Key = "Events"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool4.SharedProps.AppearancesLarge.Appearance = Appearance2
        ButtonTool4.SharedProps.Caption = "Close"
        ButtonTool4.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool5.SharedProps.AppearancesLarge.Appearance = Appearance3
        ButtonTool5.SharedProps.Caption = "Save && Close"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        PopupMenuTool2.SharedProps.AppearancesLarge.Appearance = Appearance4
        PopupMenuTool2.SharedProps.Caption = "Spelling"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool6})
        ButtonTool7.SharedProps.Caption = "Check Title"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool8.SharedProps.AppearancesLarge.Appearance = Appearance5
        ButtonTool8.SharedProps.Caption = "Preview"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, PopupMenuTool2, ButtonTool7, ButtonTool8})
        '
        'frmReportsEdit_Fill_Panel
        '
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.cmdPreview)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.lblStatus)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.tabDetail)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.chkTotalRow)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.cboReportOn)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.lblReportOn)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.chkPublic)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.txtTitle)
        Me.frmReportsEdit_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmReportsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmReportsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmReportsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmReportsEdit_Fill_Panel.Name = "frmReportsEdit_Fill_Panel"
        Me.frmReportsEdit_Fill_Panel.Size = New System.Drawing.Size(867, 454)
        Me.frmReportsEdit_Fill_Panel.TabIndex = 0
        '
        '_frmReportsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.Name = "_frmReportsEdit_Toolbars_Dock_Area_Left"
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 454)
        Me._frmReportsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmReportsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(871, 147)
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.Name = "_frmReportsEdit_Toolbars_Dock_Area_Right"
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 454)
        Me._frmReportsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmReportsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.Name = "_frmReportsEdit_Toolbars_Dock_Area_Top"
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(875, 147)
        Me._frmReportsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmReportsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 601)
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmReportsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(875, 4)
        Me._frmReportsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmReportsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(875, 605)
        Me.Controls.Add(Me.frmReportsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmReportsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmReportsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmReportsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmReportsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(629, 565)
        Me.Name = "frmReportsEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reports"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.grpContacts.ResumeLayout(False)
        Me.grpContacts.PerformLayout()
        Me.grpCases.ResumeLayout(False)
        Me.grpCases.PerformLayout()
        Me.grpProducts.ResumeLayout(False)
        Me.grpProducts.PerformLayout()
        Me.grpSalesLeads.ResumeLayout(False)
        Me.grpSalesLeads.PerformLayout()
        Me.grpAccounts.ResumeLayout(False)
        Me.grpAccounts.PerformLayout()
        Me.grpSalesOpp.ResumeLayout(False)
        Me.grpSalesOpp.PerformLayout()
        Me.grpActivities.ResumeLayout(False)
        Me.grpActivities.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.grpField.ResumeLayout(False)
        Me.grpField.PerformLayout()
        Me.grpGroupBy.ResumeLayout(False)
        Me.grpGroupBy.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmReportsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmReportsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents chkPublic As System.Windows.Forms.CheckBox
    Friend WithEvents lblReportOn As System.Windows.Forms.Label
    Friend WithEvents cboReportOn As System.Windows.Forms.ComboBox
    Friend WithEvents chkFilterDate As System.Windows.Forms.CheckBox
    Friend WithEvents lblFromYear As System.Windows.Forms.Label
    Friend WithEvents lblFromMonth As System.Windows.Forms.Label
    Friend WithEvents lblToYear As System.Windows.Forms.Label
    Friend WithEvents lblToMonth As System.Windows.Forms.Label
    Friend WithEvents cboToMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cboFromMonth As System.Windows.Forms.ComboBox
    Friend WithEvents cboFromYear As System.Windows.Forms.ComboBox
    Friend WithEvents cboToYear As System.Windows.Forms.ComboBox
    Friend WithEvents grpActivities As System.Windows.Forms.GroupBox
    Friend WithEvents grpAccounts As System.Windows.Forms.GroupBox
    Friend WithEvents grpContacts As System.Windows.Forms.GroupBox
    Friend WithEvents grpSalesLeads As System.Windows.Forms.GroupBox
    Friend WithEvents grpSalesOpp As System.Windows.Forms.GroupBox
    Friend WithEvents chkFilterActive As System.Windows.Forms.CheckBox
    Friend WithEvents grpProducts As System.Windows.Forms.GroupBox
    Friend WithEvents grpCases As System.Windows.Forms.GroupBox
    Friend WithEvents chkTotalRow As System.Windows.Forms.CheckBox
    Friend WithEvents grpGroupBy As System.Windows.Forms.GroupBox
    Private WithEvents lblGroupByTitle As System.Windows.Forms.Label
    Friend WithEvents grpField As System.Windows.Forms.GroupBox
    Private WithEvents lblFieldWidthPX As System.Windows.Forms.Label
    Private WithEvents lblFieldAlign As System.Windows.Forms.Label
    Private WithEvents lblFieldWidth As System.Windows.Forms.Label
    Private WithEvents cmdMoveDown As System.Windows.Forms.Button
    Private WithEvents cmdMoveUp As System.Windows.Forms.Button
    Private WithEvents cmdRemoveGroup As System.Windows.Forms.Button
    Private WithEvents cmdAddGroup As System.Windows.Forms.Button
    Private WithEvents lblGroupBy As System.Windows.Forms.Label
    Private WithEvents lblFields As System.Windows.Forms.Label
    Private WithEvents lblFieldHeader As System.Windows.Forms.Label
    Friend WithEvents lvwFields As System.Windows.Forms.ListView
    Friend WithEvents lvwGroupBy As System.Windows.Forms.ListView
    Friend WithEvents txtGroupByTitle As System.Windows.Forms.TextBox
    Friend WithEvents chkGroupByIncTotalRow As System.Windows.Forms.CheckBox
    Friend WithEvents cboFieldAlign As System.Windows.Forms.ComboBox
    Friend WithEvents txtFieldWidth As System.Windows.Forms.TextBox
    Friend WithEvents chkFieldTotalField As System.Windows.Forms.CheckBox
    Friend WithEvents txtFieldHeader As System.Windows.Forms.TextBox
    Friend WithEvents cboDistOpps As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistOpps As System.Windows.Forms.Label
    Friend WithEvents lblDistLeads As System.Windows.Forms.Label
    Friend WithEvents cboDistLeads As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistContacts As System.Windows.Forms.Label
    Friend WithEvents cboDistContacts As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistAct As System.Windows.Forms.Label
    Friend WithEvents cboDistAct As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistAccount As System.Windows.Forms.Label
    Friend WithEvents cboDistAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistCases As System.Windows.Forms.Label
    Friend WithEvents cboDistCases As System.Windows.Forms.ComboBox
    Friend WithEvents lblDistProduct As System.Windows.Forms.Label
    Friend WithEvents cboDistProduct As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPreview As System.Windows.Forms.Button
    Friend WithEvents lblNotifyToSelectReportOn As System.Windows.Forms.Label
    Friend WithEvents tabDetail As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmReportsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmReportsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReportsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReportsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmReportsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
