<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductItemsEdit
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
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTab3 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("Events", "Events")
        Dim RibbonGroup7 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Actions", "Actions")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim RibbonGroup12 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("Spell Check", "Spell Check")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Description")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Description")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductItemsEdit))
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblProduct = New System.Windows.Forms.Label
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.txtSalesPrice = New System.Windows.Forms.TextBox
        Me.txtItemPrice = New System.Windows.Forms.TextBox
        Me.txtDiscountAllowed = New System.Windows.Forms.MaskedTextBox
        Me.lblDiscountAllowed = New System.Windows.Forms.Label
        Me.cboCurrency = New System.Windows.Forms.ComboBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.lblSalesPrice = New System.Windows.Forms.Label
        Me.lblItemPrice = New System.Windows.Forms.Label
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmProductItemsEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmProductItemsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(513, 6)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 26
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        Me.cmdNext.Visible = False
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(484, 6)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 25
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        Me.cmdPrev.Visible = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(542, 6)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 24
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(642, 6)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 23
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(80, 66)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(629, 68)
        Me.txtDescription.TabIndex = 32
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(8, 69)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 31
        Me.lblDescription.Text = "Description"
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.BackColor = System.Drawing.Color.Transparent
        Me.lblProduct.Location = New System.Drawing.Point(8, 42)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.Size = New System.Drawing.Size(44, 13)
        Me.lblProduct.TabIndex = 29
        Me.lblProduct.Text = "Product"
        '
        'chkActive
        '
        Me.chkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(727, 41)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 33
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'cboProduct
        '
        Me.cboProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(80, 39)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(629, 21)
        Me.cboProduct.TabIndex = 34
        '
        'txtSalesPrice
        '
        Me.txtSalesPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSalesPrice.Location = New System.Drawing.Point(80, 195)
        Me.txtSalesPrice.Name = "txtSalesPrice"
        Me.txtSalesPrice.Size = New System.Drawing.Size(120, 20)
        Me.txtSalesPrice.TabIndex = 9
        Me.txtSalesPrice.Text = "0.00"
        Me.txtSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtItemPrice
        '
        Me.txtItemPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtItemPrice.Location = New System.Drawing.Point(80, 169)
        Me.txtItemPrice.Name = "txtItemPrice"
        Me.txtItemPrice.Size = New System.Drawing.Size(120, 20)
        Me.txtItemPrice.TabIndex = 8
        Me.txtItemPrice.Text = "0.00"
        Me.txtItemPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDiscountAllowed
        '
        Me.txtDiscountAllowed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDiscountAllowed.Location = New System.Drawing.Point(399, 195)
        Me.txtDiscountAllowed.Mask = "000"
        Me.txtDiscountAllowed.Name = "txtDiscountAllowed"
        Me.txtDiscountAllowed.Size = New System.Drawing.Size(81, 20)
        Me.txtDiscountAllowed.TabIndex = 7
        Me.txtDiscountAllowed.Text = "0"
        Me.txtDiscountAllowed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDiscountAllowed
        '
        Me.lblDiscountAllowed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblDiscountAllowed.AutoSize = True
        Me.lblDiscountAllowed.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountAllowed.Location = New System.Drawing.Point(291, 198)
        Me.lblDiscountAllowed.Name = "lblDiscountAllowed"
        Me.lblDiscountAllowed.Size = New System.Drawing.Size(89, 13)
        Me.lblDiscountAllowed.TabIndex = 6
        Me.lblDiscountAllowed.Text = "Discount Allowed"
        '
        'cboCurrency
        '
        Me.cboCurrency.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboCurrency.FormattingEnabled = True
        Me.cboCurrency.Location = New System.Drawing.Point(399, 169)
        Me.cboCurrency.Name = "cboCurrency"
        Me.cboCurrency.Size = New System.Drawing.Size(124, 21)
        Me.cboCurrency.TabIndex = 5
        '
        'lblCurrency
        '
        Me.lblCurrency.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrency.Location = New System.Drawing.Point(291, 172)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(49, 13)
        Me.lblCurrency.TabIndex = 4
        Me.lblCurrency.Text = "Currency"
        '
        'lblSalesPrice
        '
        Me.lblSalesPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSalesPrice.AutoSize = True
        Me.lblSalesPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblSalesPrice.Location = New System.Drawing.Point(8, 198)
        Me.lblSalesPrice.Name = "lblSalesPrice"
        Me.lblSalesPrice.Size = New System.Drawing.Size(60, 13)
        Me.lblSalesPrice.TabIndex = 1
        Me.lblSalesPrice.Text = "Sales Price"
        '
        'lblItemPrice
        '
        Me.lblItemPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblItemPrice.AutoSize = True
        Me.lblItemPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblItemPrice.Location = New System.Drawing.Point(8, 172)
        Me.lblItemPrice.Name = "lblItemPrice"
        Me.lblItemPrice.Size = New System.Drawing.Size(54, 13)
        Me.lblItemPrice.TabIndex = 0
        Me.lblItemPrice.Text = "Item Price"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Appearance20.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance20.ForeColor = System.Drawing.SystemColors.HighlightText
        Appearance20.TextHAlignAsString = "Left"
        Me.lblStatus.Appearance = Appearance20
        Me.lblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(11, 6)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(770, 23)
        Me.lblStatus.TabIndex = 39
        Me.lblStatus.WrapText = False
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool29})
        RibbonGroup7.Key = "Actions"
        ButtonTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup7.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        RibbonGroup12.Key = "Spell Check"
        PopupMenuTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup12.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        RibbonTab3.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup7, RibbonGroup12})
        RibbonTab3.Key = "Events"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab3})
        Me.editToolbar.Ribbon.Visible = True
        Appearance22.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool4.SharedProps.AppearancesLarge.Appearance = Appearance22
        ButtonTool4.SharedProps.Caption = "Close"
        ButtonTool4.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance23.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool5.SharedProps.AppearancesLarge.Appearance = Appearance23
        ButtonTool5.SharedProps.Caption = "Save && Close"
        Appearance24.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        PopupMenuTool2.SharedProps.AppearancesLarge.Appearance = Appearance24
        PopupMenuTool2.SharedProps.Caption = "Spelling"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool30})
        ButtonTool6.SharedProps.Caption = "Check Description"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool4, ButtonTool5, PopupMenuTool2, ButtonTool6})
        '
        'frmProductItemsEdit_Fill_Panel
        '
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.txtSalesPrice)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.txtItemPrice)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.cboProduct)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.txtDiscountAllowed)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblDiscountAllowed)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.cboCurrency)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblCurrency)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblSalesPrice)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblProduct)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblItemPrice)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmProductItemsEdit_Fill_Panel.Controls.Add(Me.lblStatus)
        Me.frmProductItemsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmProductItemsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmProductItemsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmProductItemsEdit_Fill_Panel.Name = "frmProductItemsEdit_Fill_Panel"
        Me.frmProductItemsEdit_Fill_Panel.Size = New System.Drawing.Size(789, 264)
        Me.frmProductItemsEdit_Fill_Panel.TabIndex = 0
        '
        '_frmProductItemsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.Name = "_frmProductItemsEdit_Toolbars_Dock_Area_Left"
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 264)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmProductItemsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(793, 147)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.Name = "_frmProductItemsEdit_Toolbars_Dock_Area_Right"
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 264)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmProductItemsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.Name = "_frmProductItemsEdit_Toolbars_Dock_Area_Top"
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(797, 147)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmProductItemsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 411)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmProductItemsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(797, 4)
        Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmProductItemsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 415)
        Me.Controls.Add(Me.frmProductItemsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmProductItemsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmProductItemsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmProductItemsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmProductItemsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(797, 415)
        Me.Name = "frmProductItemsEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Product Price Items"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmProductItemsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmProductItemsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblSalesPrice As System.Windows.Forms.Label
    Friend WithEvents lblItemPrice As System.Windows.Forms.Label
    Friend WithEvents cboCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents lblDiscountAllowed As System.Windows.Forms.Label
    Friend WithEvents txtDiscountAllowed As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtSalesPrice As System.Windows.Forms.TextBox
    Friend WithEvents txtItemPrice As System.Windows.Forms.TextBox
    Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmProductItemsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmProductItemsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProductItemsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProductItemsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmProductItemsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
End Class
