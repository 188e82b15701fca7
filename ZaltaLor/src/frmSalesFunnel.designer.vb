<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalesFunnel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSalesFunnel))
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim PaintElement1 As Infragistics.UltraChart.Resources.Appearance.PaintElement = New Infragistics.UltraChart.Resources.Appearance.PaintElement
        Dim GradientEffect1 As Infragistics.UltraChart.Resources.Appearance.GradientEffect = New Infragistics.UltraChart.Resources.Appearance.GradientEffect
        Dim View3DAppearance1 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cmdPrint = New System.Windows.Forms.LinkLabel
        Me.UltraExplorerBarContainerControl3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.chartSalesFunnel = New Infragistics.Win.UltraWinChart.UltraChart
        Me.PrintPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        Me.UltraExplorerBarContainerControl3.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        CType(Me.chartSalesFunnel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdPrint)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(18, 40)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(158, 63)
        Me.UltraExplorerBarContainerControl1.TabIndex = 3
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Transparent
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdPrint.Location = New System.Drawing.Point(30, 16)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(93, 26)
        Me.cmdPrint.TabIndex = 6
        Me.cmdPrint.TabStop = True
        Me.cmdPrint.Text = "Print Chart"
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraExplorerBarContainerControl3
        '
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.cboFilter)
        Me.UltraExplorerBarContainerControl3.Location = New System.Drawing.Point(18, 144)
        Me.UltraExplorerBarContainerControl3.Name = "UltraExplorerBarContainerControl3"
        Me.UltraExplorerBarContainerControl3.Size = New System.Drawing.Size(158, 54)
        Me.UltraExplorerBarContainerControl3.TabIndex = 2
        '
        'cboFilter
        '
        Me.cboFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"My Sales Items", "All Sales Items"})
        Me.cboFilter.Location = New System.Drawing.Point(3, 13)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(152, 21)
        Me.cboFilter.TabIndex = 30
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool2.SharedProps.AppearancesLarge.Appearance = Appearance1
        ButtonTool2.SharedProps.Caption = "Close"
        ButtonTool2.SharedProps.DescriptionOnMenu = "Close current window."
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2})
        '
        '_frmSalesFunnel_Toolbars_Dock_Area_Left
        '
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.Name = "_frmSalesFunnel_Toolbars_Dock_Area_Left"
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 627)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesFunnel_Toolbars_Dock_Area_Right
        '
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(857, 51)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.Name = "_frmSalesFunnel_Toolbars_Dock_Area_Right"
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 627)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesFunnel_Toolbars_Dock_Area_Top
        '
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.Name = "_frmSalesFunnel_Toolbars_Dock_Area_Top"
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(861, 51)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmSalesFunnel_Toolbars_Dock_Area_Bottom
        '
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 678)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.Name = "_frmSalesFunnel_Toolbars_Dock_Area_Bottom"
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(861, 4)
        Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl3)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarGroup1.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup1.Settings.ContainerHeight = 63
        UltraExplorerBarGroup1.Text = "Actions"
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl3
        UltraExplorerBarGroup2.Settings.ContainerHeight = 54
        UltraExplorerBarGroup2.Text = "Filters"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2})
        Me.UltraExplorerBar1.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.Sidebar
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(4, 51)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(194, 627)
        Me.UltraExplorerBar1.TabIndex = 35
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2007
        '
        'chartSalesFunnel
        '
        Me.chartSalesFunnel.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.FunnelChart
        Me.chartSalesFunnel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chartSalesFunnel.Axis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        PaintElement1.ElementType = Infragistics.UltraChart.Shared.Styles.PaintElementType.None
        PaintElement1.Fill = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.chartSalesFunnel.Axis.PE = PaintElement1
        Me.chartSalesFunnel.Axis.X.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.X.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartSalesFunnel.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chartSalesFunnel.Axis.X.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chartSalesFunnel.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.X.LineThickness = 1
        Me.chartSalesFunnel.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chartSalesFunnel.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.X.MajorGridLines.Visible = True
        Me.chartSalesFunnel.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chartSalesFunnel.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.X.MinorGridLines.Visible = False
        Me.chartSalesFunnel.Axis.X.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chartSalesFunnel.Axis.X.Visible = True
        Me.chartSalesFunnel.Axis.X2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.X2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chartSalesFunnel.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartSalesFunnel.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.chartSalesFunnel.Axis.X2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.chartSalesFunnel.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.X2.LineThickness = 1
        Me.chartSalesFunnel.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chartSalesFunnel.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.X2.MajorGridLines.Visible = True
        Me.chartSalesFunnel.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chartSalesFunnel.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.X2.MinorGridLines.Visible = False
        Me.chartSalesFunnel.Axis.X2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chartSalesFunnel.Axis.X2.Visible = False
        Me.chartSalesFunnel.Axis.Y.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Y.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartSalesFunnel.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chartSalesFunnel.Axis.Y.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Y.LineThickness = 1
        Me.chartSalesFunnel.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chartSalesFunnel.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Y.MajorGridLines.Visible = True
        Me.chartSalesFunnel.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chartSalesFunnel.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Y.MinorGridLines.Visible = False
        Me.chartSalesFunnel.Axis.Y.TickmarkInterval = 40
        Me.chartSalesFunnel.Axis.Y.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chartSalesFunnel.Axis.Y.Visible = True
        Me.chartSalesFunnel.Axis.Y2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Y2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chartSalesFunnel.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartSalesFunnel.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.chartSalesFunnel.Axis.Y2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Y2.LineThickness = 1
        Me.chartSalesFunnel.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chartSalesFunnel.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Y2.MajorGridLines.Visible = True
        Me.chartSalesFunnel.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chartSalesFunnel.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Y2.MinorGridLines.Visible = False
        Me.chartSalesFunnel.Axis.Y2.TickmarkInterval = 40
        Me.chartSalesFunnel.Axis.Y2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chartSalesFunnel.Axis.Y2.Visible = False
        Me.chartSalesFunnel.Axis.Z.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Z.Labels.FontColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartSalesFunnel.Axis.Z.Labels.ItemFormatString = ""
        Me.chartSalesFunnel.Axis.Z.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Z.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Z.Labels.SeriesLabels.FontColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.chartSalesFunnel.Axis.Z.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Z.LineThickness = 1
        Me.chartSalesFunnel.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chartSalesFunnel.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Z.MajorGridLines.Visible = True
        Me.chartSalesFunnel.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chartSalesFunnel.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Z.MinorGridLines.Visible = False
        Me.chartSalesFunnel.Axis.Z.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chartSalesFunnel.Axis.Z.Visible = True
        Me.chartSalesFunnel.Axis.Z2.Labels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Z2.Labels.FontColor = System.Drawing.Color.Gray
        Me.chartSalesFunnel.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartSalesFunnel.Axis.Z2.Labels.ItemFormatString = ""
        Me.chartSalesFunnel.Axis.Z2.Labels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Z2.Labels.SeriesLabels.Font = New System.Drawing.Font("Verdana", 7.0!)
        Me.chartSalesFunnel.Axis.Z2.Labels.SeriesLabels.FontColor = System.Drawing.Color.Gray
        Me.chartSalesFunnel.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.chartSalesFunnel.Axis.Z2.Labels.SeriesLabels.Layout.Behavior = Infragistics.UltraChart.Shared.Styles.AxisLabelLayoutBehaviors.Auto
        Me.chartSalesFunnel.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.chartSalesFunnel.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.Axis.Z2.LineThickness = 1
        Me.chartSalesFunnel.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.chartSalesFunnel.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Z2.MajorGridLines.Visible = True
        Me.chartSalesFunnel.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.chartSalesFunnel.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.chartSalesFunnel.Axis.Z2.MinorGridLines.Visible = False
        Me.chartSalesFunnel.Axis.Z2.TickmarkStyle = Infragistics.UltraChart.Shared.Styles.AxisTickStyle.Smart
        Me.chartSalesFunnel.Axis.Z2.Visible = True
        Me.chartSalesFunnel.ColorModel.AlphaLevel = CType(255, Byte)
        Me.chartSalesFunnel.ColorModel.ModelStyle = Infragistics.UltraChart.Shared.Styles.ColorModels.CustomLinear
        Me.chartSalesFunnel.Effects.Effects.Add(GradientEffect1)
        Me.chartSalesFunnel.EmptyChartText = "No Data For Sales Funnel."
        Me.chartSalesFunnel.Legend.Location = Infragistics.UltraChart.Shared.Styles.LegendLocation.Bottom
        Me.chartSalesFunnel.Legend.Visible = True
        Me.chartSalesFunnel.Location = New System.Drawing.Point(204, 57)
        Me.chartSalesFunnel.Name = "chartSalesFunnel"
        Me.chartSalesFunnel.Size = New System.Drawing.Size(647, 615)
        Me.chartSalesFunnel.TabIndex = 36
        Me.chartSalesFunnel.TitleBottom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chartSalesFunnel.TitleBottom.HorizontalAlign = System.Drawing.StringAlignment.Center
        Me.chartSalesFunnel.TitleBottom.Text = "Created by DorvoTor"
        Me.chartSalesFunnel.TitleTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.chartSalesFunnel.TitleTop.Text = "Sales Funnel"
        Me.chartSalesFunnel.Tooltips.HighlightFillColor = System.Drawing.Color.DimGray
        Me.chartSalesFunnel.Tooltips.HighlightOutlineColor = System.Drawing.Color.DarkGray
        View3DAppearance1.Perspective = 20.0!
        View3DAppearance1.Scale = 76.0!
        View3DAppearance1.XRotation = -58.0!
        View3DAppearance1.YRotation = 48.0!
        Me.chartSalesFunnel.Transform3D = View3DAppearance1
        '
        'PrintPreview
        '
        Me.PrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreview.Enabled = True
        Me.PrintPreview.Icon = CType(resources.GetObject("PrintPreview.Icon"), System.Drawing.Icon)
        Me.PrintPreview.Name = "PrintPreview"
        Me.PrintPreview.Visible = False
        '
        'frmSalesFunnel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(861, 682)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Controls.Add(Me.chartSalesFunnel)
        Me.Controls.Add(Me._frmSalesFunnel_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSalesFunnel_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSalesFunnel_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSalesFunnel_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSalesFunnel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Funnel"
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl3.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        CType(Me.chartSalesFunnel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmSalesFunnel_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSalesFunnel_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSalesFunnel_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSalesFunnel_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Private WithEvents chartSalesFunnel As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cmdPrint As System.Windows.Forms.LinkLabel
    Friend WithEvents PrintPreview As System.Windows.Forms.PrintPreviewDialog
End Class
