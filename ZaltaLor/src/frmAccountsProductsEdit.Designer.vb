<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountsProductsEdit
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
    Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
    Dim resources As System.ComponentModel.ComponentResourceManager
    Dim RibbonTab1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
    Dim RibbonGroup2 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
    Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
    Dim RibbonGroup4 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Spell Check", "Spell Check")
    Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
    Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
    Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
    Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
    Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Notes")
    Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Notes")
    Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    resources = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountsProductsEdit))
    Me.cmdNext = New System.Windows.Forms.Button
    Me.cmdPrev = New System.Windows.Forms.Button
    Me.cmdUpdate = New System.Windows.Forms.Button
    Me.cmdClose = New System.Windows.Forms.Button
    Me.cboProduct = New System.Windows.Forms.ComboBox
    Me.lblProduct = New System.Windows.Forms.Label
    Me.cboProductItem = New System.Windows.Forms.ComboBox
    Me.lblProductItem = New System.Windows.Forms.Label
    Me.grpDetail = New System.Windows.Forms.GroupBox
    Me.txtSalesPrice = New System.Windows.Forms.TextBox
    Me.cboCurrency = New System.Windows.Forms.ComboBox
    Me.lblCurrency = New System.Windows.Forms.Label
    Me.lblSalesPrice = New System.Windows.Forms.Label
    Me.txtQuoteNumber = New System.Windows.Forms.TextBox
    Me.lblQuoteNumber = New System.Windows.Forms.Label
    Me.txtNotes = New System.Windows.Forms.TextBox
    Me.lblNotes = New System.Windows.Forms.Label
    Me.txtSerial = New System.Windows.Forms.TextBox
    Me.lblSerial = New System.Windows.Forms.Label
    Me.grpDates = New System.Windows.Forms.GroupBox
    Me.dtpDateExpire = New System.Windows.Forms.DateTimePicker
    Me.dtpDatePurchased = New System.Windows.Forms.DateTimePicker
    Me.lblDateExpire = New System.Windows.Forms.Label
    Me.lblDatePurchased = New System.Windows.Forms.Label
    Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
    Me.frmAccountsProductsEdit_Fill_Panel = New System.Windows.Forms.Panel
    Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me.grpDetail.SuspendLayout()
    Me.grpDates.SuspendLayout()
    CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.frmAccountsProductsEdit_Fill_Panel.SuspendLayout()
    Me.SuspendLayout()
    '
    'cmdNext
    '
    Me.cmdNext.Location = New System.Drawing.Point(333, 42)
    Me.cmdNext.Name = "cmdNext"
    Me.cmdNext.Size = New System.Drawing.Size(23, 23)
    Me.cmdNext.TabIndex = 34
    Me.cmdNext.Text = ">"
    Me.cmdNext.UseVisualStyleBackColor = True
    Me.cmdNext.Visible = False
    '
    'cmdPrev
    '
    Me.cmdPrev.Location = New System.Drawing.Point(304, 42)
    Me.cmdPrev.Name = "cmdPrev"
    Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
    Me.cmdPrev.TabIndex = 33
    Me.cmdPrev.Text = "<"
    Me.cmdPrev.UseVisualStyleBackColor = True
    Me.cmdPrev.Visible = False
    '
    'cmdUpdate
    '
    Me.cmdUpdate.Location = New System.Drawing.Point(362, 42)
    Me.cmdUpdate.Name = "cmdUpdate"
    Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
    Me.cmdUpdate.TabIndex = 32
    Me.cmdUpdate.Text = "&Update"
    Me.cmdUpdate.UseVisualStyleBackColor = True
    Me.cmdUpdate.Visible = False
    '
    'cmdClose
    '
    Me.cmdClose.Location = New System.Drawing.Point(462, 42)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(94, 23)
    Me.cmdClose.TabIndex = 31
    Me.cmdClose.Text = "&Close"
    Me.cmdClose.UseVisualStyleBackColor = True
    Me.cmdClose.Visible = False
    '
    'cboProduct
    '
    Me.cboProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboProduct.FormattingEnabled = True
    Me.cboProduct.Location = New System.Drawing.Point(75, 39)
    Me.cboProduct.Name = "cboProduct"
    Me.cboProduct.Size = New System.Drawing.Size(546, 21)
    Me.cboProduct.TabIndex = 36
    '
    'lblProduct
    '
    Me.lblProduct.AutoSize = True
    Me.lblProduct.BackColor = System.Drawing.Color.Transparent
    Me.lblProduct.Location = New System.Drawing.Point(8, 42)
    Me.lblProduct.Name = "lblProduct"
    Me.lblProduct.Size = New System.Drawing.Size(44, 13)
    Me.lblProduct.TabIndex = 35
    Me.lblProduct.Text = "Product"
    '
    'cboProductItem
    '
    Me.cboProductItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cboProductItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboProductItem.FormattingEnabled = True
    Me.cboProductItem.Location = New System.Drawing.Point(75, 66)
    Me.cboProductItem.Name = "cboProductItem"
    Me.cboProductItem.Size = New System.Drawing.Size(546, 21)
    Me.cboProductItem.TabIndex = 37
    '
    'lblProductItem
    '
    Me.lblProductItem.AutoSize = True
    Me.lblProductItem.BackColor = System.Drawing.Color.Transparent
    Me.lblProductItem.Location = New System.Drawing.Point(8, 69)
    Me.lblProductItem.Name = "lblProductItem"
    Me.lblProductItem.Size = New System.Drawing.Size(27, 13)
    Me.lblProductItem.TabIndex = 38
    Me.lblProductItem.Text = "Item"
    '
    'grpDetail
    '
    Me.grpDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpDetail.BackColor = System.Drawing.Color.Transparent
    Me.grpDetail.Controls.Add(Me.txtSalesPrice)
    Me.grpDetail.Controls.Add(Me.cboCurrency)
    Me.grpDetail.Controls.Add(Me.lblCurrency)
    Me.grpDetail.Controls.Add(Me.lblSalesPrice)
    Me.grpDetail.Controls.Add(Me.txtQuoteNumber)
    Me.grpDetail.Controls.Add(Me.lblQuoteNumber)
    Me.grpDetail.Controls.Add(Me.txtNotes)
    Me.grpDetail.Controls.Add(Me.lblNotes)
    Me.grpDetail.Controls.Add(Me.txtSerial)
    Me.grpDetail.Controls.Add(Me.lblSerial)
    Me.grpDetail.Location = New System.Drawing.Point(11, 93)
    Me.grpDetail.Name = "grpDetail"
    Me.grpDetail.Size = New System.Drawing.Size(610, 174)
    Me.grpDetail.TabIndex = 39
    Me.grpDetail.TabStop = False
    Me.grpDetail.Text = "Detail"
    '
    'txtSalesPrice
    '
    Me.txtSalesPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSalesPrice.Location = New System.Drawing.Point(516, 75)
    Me.txtSalesPrice.Name = "txtSalesPrice"
    Me.txtSalesPrice.Size = New System.Drawing.Size(88, 20)
    Me.txtSalesPrice.TabIndex = 13
    Me.txtSalesPrice.Text = "0.00"
    Me.txtSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'cboCurrency
    '
    Me.cboCurrency.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cboCurrency.FormattingEnabled = True
    Me.cboCurrency.Location = New System.Drawing.Point(516, 101)
    Me.cboCurrency.Name = "cboCurrency"
    Me.cboCurrency.Size = New System.Drawing.Size(88, 21)
    Me.cboCurrency.TabIndex = 12
    '
    'lblCurrency
    '
    Me.lblCurrency.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblCurrency.AutoSize = True
    Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
    Me.lblCurrency.Location = New System.Drawing.Point(433, 104)
    Me.lblCurrency.Name = "lblCurrency"
    Me.lblCurrency.Size = New System.Drawing.Size(49, 13)
    Me.lblCurrency.TabIndex = 11
    Me.lblCurrency.Text = "Currency"
    '
    'lblSalesPrice
    '
    Me.lblSalesPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblSalesPrice.AutoSize = True
    Me.lblSalesPrice.BackColor = System.Drawing.Color.Transparent
    Me.lblSalesPrice.Location = New System.Drawing.Point(434, 78)
    Me.lblSalesPrice.Name = "lblSalesPrice"
    Me.lblSalesPrice.Size = New System.Drawing.Size(60, 13)
    Me.lblSalesPrice.TabIndex = 10
    Me.lblSalesPrice.Text = "Sales Price"
    '
    'txtQuoteNumber
    '
    Me.txtQuoteNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtQuoteNumber.Location = New System.Drawing.Point(516, 49)
    Me.txtQuoteNumber.Name = "txtQuoteNumber"
    Me.txtQuoteNumber.Size = New System.Drawing.Size(88, 20)
    Me.txtQuoteNumber.TabIndex = 5
    '
    'lblQuoteNumber
    '
    Me.lblQuoteNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblQuoteNumber.AutoSize = True
    Me.lblQuoteNumber.BackColor = System.Drawing.Color.Transparent
    Me.lblQuoteNumber.Location = New System.Drawing.Point(434, 52)
    Me.lblQuoteNumber.Name = "lblQuoteNumber"
    Me.lblQuoteNumber.Size = New System.Drawing.Size(76, 13)
    Me.lblQuoteNumber.TabIndex = 4
    Me.lblQuoteNumber.Text = "Quote Number"
    '
    'txtNotes
    '
    Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtNotes.Location = New System.Drawing.Point(73, 49)
    Me.txtNotes.Multiline = True
    Me.txtNotes.Name = "txtNotes"
    Me.txtNotes.Size = New System.Drawing.Size(354, 108)
    Me.txtNotes.TabIndex = 3
    '
    'lblNotes
    '
    Me.lblNotes.AutoSize = True
    Me.lblNotes.BackColor = System.Drawing.Color.Transparent
    Me.lblNotes.Location = New System.Drawing.Point(6, 52)
    Me.lblNotes.Name = "lblNotes"
    Me.lblNotes.Size = New System.Drawing.Size(35, 13)
    Me.lblNotes.TabIndex = 2
    Me.lblNotes.Text = "Notes"
    '
    'txtSerial
    '
    Me.txtSerial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtSerial.Location = New System.Drawing.Point(73, 23)
    Me.txtSerial.Name = "txtSerial"
    Me.txtSerial.Size = New System.Drawing.Size(531, 20)
    Me.txtSerial.TabIndex = 1
    '
    'lblSerial
    '
    Me.lblSerial.AutoSize = True
    Me.lblSerial.BackColor = System.Drawing.Color.Transparent
    Me.lblSerial.Location = New System.Drawing.Point(6, 26)
    Me.lblSerial.Name = "lblSerial"
    Me.lblSerial.Size = New System.Drawing.Size(33, 13)
    Me.lblSerial.TabIndex = 0
    Me.lblSerial.Text = "Serial"
    '
    'grpDates
    '
    Me.grpDates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grpDates.BackColor = System.Drawing.Color.Transparent
    Me.grpDates.Controls.Add(Me.dtpDateExpire)
    Me.grpDates.Controls.Add(Me.dtpDatePurchased)
    Me.grpDates.Controls.Add(Me.lblDateExpire)
    Me.grpDates.Controls.Add(Me.lblDatePurchased)
    Me.grpDates.Location = New System.Drawing.Point(11, 273)
    Me.grpDates.Name = "grpDates"
    Me.grpDates.Size = New System.Drawing.Size(610, 58)
    Me.grpDates.TabIndex = 40
    Me.grpDates.TabStop = False
    Me.grpDates.Text = "Date"
    '
    'dtpDateExpire
    '
    Me.dtpDateExpire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dtpDateExpire.CustomFormat = "dd/MM/yyyy"
    Me.dtpDateExpire.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpDateExpire.Location = New System.Drawing.Point(477, 24)
    Me.dtpDateExpire.Name = "dtpDateExpire"
    Me.dtpDateExpire.Size = New System.Drawing.Size(127, 20)
    Me.dtpDateExpire.TabIndex = 3
    '
    'dtpDatePurchased
    '
    Me.dtpDatePurchased.CustomFormat = "dd/MM/yyyy"
    Me.dtpDatePurchased.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtpDatePurchased.Location = New System.Drawing.Point(73, 24)
    Me.dtpDatePurchased.Name = "dtpDatePurchased"
    Me.dtpDatePurchased.Size = New System.Drawing.Size(127, 20)
    Me.dtpDatePurchased.TabIndex = 2
    '
    'lblDateExpire
    '
    Me.lblDateExpire.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lblDateExpire.AutoSize = True
    Me.lblDateExpire.BackColor = System.Drawing.Color.Transparent
    Me.lblDateExpire.Location = New System.Drawing.Point(413, 28)
    Me.lblDateExpire.Name = "lblDateExpire"
    Me.lblDateExpire.Size = New System.Drawing.Size(36, 13)
    Me.lblDateExpire.TabIndex = 1
    Me.lblDateExpire.Text = "Expire"
    '
    'lblDatePurchased
    '
    Me.lblDatePurchased.AutoSize = True
    Me.lblDatePurchased.BackColor = System.Drawing.Color.Transparent
    Me.lblDatePurchased.Location = New System.Drawing.Point(6, 28)
    Me.lblDatePurchased.Name = "lblDatePurchased"
    Me.lblDatePurchased.Size = New System.Drawing.Size(58, 13)
    Me.lblDatePurchased.TabIndex = 0
    Me.lblDatePurchased.Text = "Purchased"
    '
    'editToolbar
    '
    Me.editToolbar.DesignerFlags = 1
    Me.editToolbar.DockWithinContainer = Me
    '
    'editToolbar.Ribbon
    '
    Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4})
    RibbonGroup2.Key = "Actions"
    ButtonTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
    RibbonGroup2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
    RibbonGroup4.Key = "Spell Check"
    PopupMenuTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
    RibbonGroup4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
    RibbonTab1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup2, RibbonGroup4})
    RibbonTab1.Key = "Events"
    Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab1})
    Me.editToolbar.Ribbon.Visible = True
    Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
    ButtonTool5.SharedProps.AppearancesLarge.Appearance = Appearance2
    ButtonTool5.SharedProps.Caption = "Close"
    ButtonTool5.SharedProps.DescriptionOnMenu = "Close current window."
    Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
    ButtonTool6.SharedProps.AppearancesLarge.Appearance = Appearance3
    ButtonTool6.SharedProps.Caption = "Save && Close"
    Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
    PopupMenuTool3.SharedProps.AppearancesLarge.Appearance = Appearance4
    PopupMenuTool3.SharedProps.Caption = "Spelling"
    PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2})
    ButtonTool3.SharedProps.Caption = "Check Notes"
    Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, PopupMenuTool3, ButtonTool3})
    '
    'frmAccountsProductsEdit_Fill_Panel
    '
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.cmdNext)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.lblStatus)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.grpDates)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.grpDetail)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.lblProductItem)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.cboProductItem)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.cboProduct)
    Me.frmAccountsProductsEdit_Fill_Panel.Controls.Add(Me.lblProduct)
    Me.frmAccountsProductsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
    Me.frmAccountsProductsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
    Me.frmAccountsProductsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
    Me.frmAccountsProductsEdit_Fill_Panel.Name = "frmAccountsProductsEdit_Fill_Panel"
    Me.frmAccountsProductsEdit_Fill_Panel.Size = New System.Drawing.Size(632, 341)
    Me.frmAccountsProductsEdit_Fill_Panel.TabIndex = 0
    '
    'lblStatus
    '
    Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Appearance18.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
    Appearance18.BorderColor = System.Drawing.SystemColors.ControlDark
    Appearance18.ForeColor = System.Drawing.SystemColors.HighlightText
    Appearance18.TextHAlignAsString = "Left"
    Me.lblStatus.Appearance = Appearance18
    Me.lblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
    Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblStatus.Location = New System.Drawing.Point(6, 11)
    Me.lblStatus.Name = "lblStatus"
    Me.lblStatus.Size = New System.Drawing.Size(618, 23)
    Me.lblStatus.TabIndex = 41
    Me.lblStatus.WrapText = False
    '
    '_frmAccountsProductsEdit_Toolbars_Dock_Area_Left
    '
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.Name = "_frmAccountsProductsEdit_Toolbars_Dock_Area_Left"
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 341)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
    '
    '_frmAccountsProductsEdit_Toolbars_Dock_Area_Right
    '
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(636, 147)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.Name = "_frmAccountsProductsEdit_Toolbars_Dock_Area_Right"
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 341)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
    '
    '_frmAccountsProductsEdit_Toolbars_Dock_Area_Top
    '
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.Name = "_frmAccountsProductsEdit_Toolbars_Dock_Area_Top"
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(640, 147)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
    '
    '_frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom
    '
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 488)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom"
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(640, 4)
    Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
    '
    'frmAccountsProductsEdit
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(640, 492)
    Me.Controls.Add(Me.frmAccountsProductsEdit_Fill_Panel)
    Me.Controls.Add(Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Left)
    Me.Controls.Add(Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Right)
    Me.Controls.Add(Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Top)
    Me.Controls.Add(Me._frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MinimumSize = New System.Drawing.Size(513, 403)
    Me.Name = "frmAccountsProductsEdit"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Account Products"
    Me.grpDetail.ResumeLayout(False)
    Me.grpDetail.PerformLayout()
    Me.grpDates.ResumeLayout(False)
    Me.grpDates.PerformLayout()
    CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
    Me.frmAccountsProductsEdit_Fill_Panel.ResumeLayout(False)
    Me.frmAccountsProductsEdit_Fill_Panel.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents cmdNext As System.Windows.Forms.Button
  Friend WithEvents cmdPrev As System.Windows.Forms.Button
  Friend WithEvents cmdUpdate As System.Windows.Forms.Button
  Friend WithEvents cmdClose As System.Windows.Forms.Button
  Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
  Friend WithEvents lblProduct As System.Windows.Forms.Label
  Friend WithEvents cboProductItem As System.Windows.Forms.ComboBox
  Friend WithEvents lblProductItem As System.Windows.Forms.Label
  Friend WithEvents grpDetail As System.Windows.Forms.GroupBox
  Friend WithEvents grpDates As System.Windows.Forms.GroupBox
  Friend WithEvents lblDateExpire As System.Windows.Forms.Label
  Friend WithEvents lblDatePurchased As System.Windows.Forms.Label
  Friend WithEvents dtpDateExpire As System.Windows.Forms.DateTimePicker
  Friend WithEvents dtpDatePurchased As System.Windows.Forms.DateTimePicker
  Friend WithEvents lblSerial As System.Windows.Forms.Label
  Friend WithEvents txtSerial As System.Windows.Forms.TextBox
  Friend WithEvents txtNotes As System.Windows.Forms.TextBox
  Friend WithEvents lblNotes As System.Windows.Forms.Label
  Friend WithEvents txtQuoteNumber As System.Windows.Forms.TextBox
  Friend WithEvents lblQuoteNumber As System.Windows.Forms.Label
  Friend WithEvents txtSalesPrice As System.Windows.Forms.TextBox
  Friend WithEvents cboCurrency As System.Windows.Forms.ComboBox
  Friend WithEvents lblCurrency As System.Windows.Forms.Label
  Friend WithEvents lblSalesPrice As System.Windows.Forms.Label
  Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
  Friend WithEvents frmAccountsProductsEdit_Fill_Panel As System.Windows.Forms.Panel
  Friend WithEvents _frmAccountsProductsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Friend WithEvents _frmAccountsProductsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Friend WithEvents _frmAccountsProductsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Friend WithEvents _frmAccountsProductsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
  Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
End Class
