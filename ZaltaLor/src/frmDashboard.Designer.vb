<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboard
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
        Dim DoughnutChartAppearance1 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim View3DAppearance3 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim View3DAppearance4 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim View3DAppearance5 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim View3DAppearance6 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim DoughnutChartAppearance2 As Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance = New Infragistics.UltraChart.Resources.Appearance.DoughnutChartAppearance
        Dim View3DAppearance1 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim View3DAppearance2 As Infragistics.UltraChart.Resources.Appearance.View3DAppearance = New Infragistics.UltraChart.Resources.Appearance.View3DAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDashboard))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.LeadsByCountry = New Infragistics.Win.UltraWinChart.UltraChart
        Me.OppsByCountry = New Infragistics.Win.UltraWinChart.UltraChart
        Me.OppsByStatus = New Infragistics.Win.UltraWinChart.UltraChart
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.CaseByAssignment = New Infragistics.Win.UltraWinChart.UltraChart
        Me.CasesByProduct = New Infragistics.Win.UltraWinChart.UltraChart
        Me.CaseByStatus = New Infragistics.Win.UltraWinChart.UltraChart
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.LeadsByCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OppsByCountry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OppsByStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.CaseByAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CasesByProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CaseByStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(929, 674)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(921, 648)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Sales"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.LeadsByCountry)
        Me.TableLayoutPanel1.Controls.Add(Me.OppsByCountry)
        Me.TableLayoutPanel1.Controls.Add(Me.OppsByStatus, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(915, 642)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'LeadsByCountry
        '
        Me.LeadsByCountry.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackColumnChart
        Me.LeadsByCountry.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.LeadsByCountry.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.LeadsByCountry.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.LeadsByCountry.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.LeadsByCountry.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.LeadsByCountry.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.X.MajorGridLines.Visible = True
        Me.LeadsByCountry.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.LeadsByCountry.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.X.MinorGridLines.Visible = False
        Me.LeadsByCountry.Axis.X.Visible = False
        Me.LeadsByCountry.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.LeadsByCountry.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.LeadsByCountry.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.LeadsByCountry.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.LeadsByCountry.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.LeadsByCountry.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.X2.MajorGridLines.Visible = True
        Me.LeadsByCountry.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.LeadsByCountry.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.X2.MinorGridLines.Visible = False
        Me.LeadsByCountry.Axis.X2.Visible = False
        Me.LeadsByCountry.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.LeadsByCountry.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.LeadsByCountry.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.LeadsByCountry.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.LeadsByCountry.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.LeadsByCountry.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Y.MajorGridLines.Visible = True
        Me.LeadsByCountry.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.LeadsByCountry.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Y.MinorGridLines.Visible = False
        Me.LeadsByCountry.Axis.Y.Visible = False
        Me.LeadsByCountry.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.LeadsByCountry.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.LeadsByCountry.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.LeadsByCountry.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.LeadsByCountry.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.LeadsByCountry.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Y2.MajorGridLines.Visible = True
        Me.LeadsByCountry.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.LeadsByCountry.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Y2.MinorGridLines.Visible = False
        Me.LeadsByCountry.Axis.Y2.Visible = False
        Me.LeadsByCountry.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.LeadsByCountry.Axis.Z.Labels.ItemFormatString = ""
        Me.LeadsByCountry.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.LeadsByCountry.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.LeadsByCountry.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Z.MajorGridLines.Visible = True
        Me.LeadsByCountry.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.LeadsByCountry.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Z.MinorGridLines.Visible = False
        Me.LeadsByCountry.Axis.Z.Visible = False
        Me.LeadsByCountry.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.LeadsByCountry.Axis.Z2.Labels.ItemFormatString = ""
        Me.LeadsByCountry.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.LeadsByCountry.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.LeadsByCountry.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.LeadsByCountry.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.LeadsByCountry.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Z2.MajorGridLines.Visible = True
        Me.LeadsByCountry.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.LeadsByCountry.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.LeadsByCountry.Axis.Z2.MinorGridLines.Visible = False
        Me.LeadsByCountry.Axis.Z2.Visible = False
        Me.LeadsByCountry.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LeadsByCountry.Border.Thickness = 0
        Me.LeadsByCountry.ColorModel.AlphaLevel = CType(255, Byte)
        Me.LeadsByCountry.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.LeadsByCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LeadsByCountry.EmptyChartText = "Data Not Available."
        Me.LeadsByCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LeadsByCountry.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.LeadsByCountry.Legend.BorderThickness = 0
        Me.LeadsByCountry.Legend.Visible = True
        Me.LeadsByCountry.Location = New System.Drawing.Point(3, 3)
        Me.LeadsByCountry.Name = "LeadsByCountry"
        Me.LeadsByCountry.Size = New System.Drawing.Size(451, 315)
        Me.LeadsByCountry.TabIndex = 0
        Me.LeadsByCountry.TitleTop.Text = "Leads By Country"
        Me.LeadsByCountry.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance3.Scale = 80
        View3DAppearance3.XRotation = 40
        Me.LeadsByCountry.Transform3D = View3DAppearance3
        '
        'OppsByCountry
        '
        Me.OppsByCountry.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackColumnChart
        Me.OppsByCountry.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByCountry.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.OppsByCountry.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.OppsByCountry.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByCountry.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByCountry.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.X.MajorGridLines.Visible = True
        Me.OppsByCountry.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByCountry.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.X.MinorGridLines.Visible = False
        Me.OppsByCountry.Axis.X.Visible = False
        Me.OppsByCountry.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByCountry.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.OppsByCountry.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.OppsByCountry.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByCountry.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByCountry.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.X2.MajorGridLines.Visible = True
        Me.OppsByCountry.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByCountry.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.X2.MinorGridLines.Visible = False
        Me.OppsByCountry.Axis.X2.Visible = False
        Me.OppsByCountry.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByCountry.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.OppsByCountry.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.OppsByCountry.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByCountry.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByCountry.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Y.MajorGridLines.Visible = True
        Me.OppsByCountry.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByCountry.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Y.MinorGridLines.Visible = False
        Me.OppsByCountry.Axis.Y.Visible = False
        Me.OppsByCountry.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByCountry.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.OppsByCountry.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.OppsByCountry.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByCountry.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByCountry.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Y2.MajorGridLines.Visible = True
        Me.OppsByCountry.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByCountry.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Y2.MinorGridLines.Visible = False
        Me.OppsByCountry.Axis.Y2.Visible = False
        Me.OppsByCountry.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByCountry.Axis.Z.Labels.ItemFormatString = ""
        Me.OppsByCountry.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByCountry.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByCountry.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Z.MajorGridLines.Visible = True
        Me.OppsByCountry.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByCountry.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Z.MinorGridLines.Visible = False
        Me.OppsByCountry.Axis.Z.Visible = False
        Me.OppsByCountry.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByCountry.Axis.Z2.Labels.ItemFormatString = ""
        Me.OppsByCountry.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByCountry.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByCountry.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByCountry.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByCountry.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Z2.MajorGridLines.Visible = True
        Me.OppsByCountry.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByCountry.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByCountry.Axis.Z2.MinorGridLines.Visible = False
        Me.OppsByCountry.Axis.Z2.Visible = False
        Me.OppsByCountry.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OppsByCountry.Border.Thickness = 0
        Me.OppsByCountry.ColorModel.AlphaLevel = CType(255, Byte)
        Me.OppsByCountry.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.OppsByCountry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OppsByCountry.EmptyChartText = "Data Not Available."
        Me.OppsByCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OppsByCountry.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.OppsByCountry.Legend.BorderThickness = 0
        Me.OppsByCountry.Legend.Visible = True
        Me.OppsByCountry.Location = New System.Drawing.Point(460, 3)
        Me.OppsByCountry.Name = "OppsByCountry"
        Me.OppsByCountry.Size = New System.Drawing.Size(452, 315)
        Me.OppsByCountry.TabIndex = 2
        Me.OppsByCountry.TitleTop.Text = "Opps By Country"
        Me.OppsByCountry.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance4.Scale = 80
        View3DAppearance4.XRotation = 40
        Me.OppsByCountry.Transform3D = View3DAppearance4
        '
        'OppsByStatus
        '
        Me.OppsByStatus.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackColumnChart
        Me.OppsByStatus.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByStatus.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.OppsByStatus.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.OppsByStatus.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByStatus.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByStatus.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.X.MajorGridLines.Visible = True
        Me.OppsByStatus.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByStatus.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.X.MinorGridLines.Visible = False
        Me.OppsByStatus.Axis.X.Visible = False
        Me.OppsByStatus.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByStatus.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.OppsByStatus.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.OppsByStatus.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByStatus.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByStatus.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.X2.MajorGridLines.Visible = True
        Me.OppsByStatus.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByStatus.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.X2.MinorGridLines.Visible = False
        Me.OppsByStatus.Axis.X2.Visible = False
        Me.OppsByStatus.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByStatus.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.OppsByStatus.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.OppsByStatus.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByStatus.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByStatus.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Y.MajorGridLines.Visible = True
        Me.OppsByStatus.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByStatus.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Y.MinorGridLines.Visible = False
        Me.OppsByStatus.Axis.Y.Visible = False
        Me.OppsByStatus.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByStatus.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.OppsByStatus.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.OppsByStatus.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByStatus.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByStatus.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Y2.MajorGridLines.Visible = True
        Me.OppsByStatus.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByStatus.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Y2.MinorGridLines.Visible = False
        Me.OppsByStatus.Axis.Y2.Visible = False
        Me.OppsByStatus.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByStatus.Axis.Z.Labels.ItemFormatString = ""
        Me.OppsByStatus.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.OppsByStatus.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByStatus.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Z.MajorGridLines.Visible = True
        Me.OppsByStatus.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByStatus.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Z.MinorGridLines.Visible = False
        Me.OppsByStatus.Axis.Z.Visible = False
        Me.OppsByStatus.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByStatus.Axis.Z2.Labels.ItemFormatString = ""
        Me.OppsByStatus.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.OppsByStatus.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.OppsByStatus.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.OppsByStatus.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.OppsByStatus.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Z2.MajorGridLines.Visible = True
        Me.OppsByStatus.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.OppsByStatus.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.OppsByStatus.Axis.Z2.MinorGridLines.Visible = False
        Me.OppsByStatus.Axis.Z2.Visible = False
        Me.OppsByStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OppsByStatus.Border.Thickness = 0
        Me.OppsByStatus.ColorModel.AlphaLevel = CType(255, Byte)
        Me.OppsByStatus.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.OppsByStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OppsByStatus.EmptyChartText = "Data Not Available."
        Me.OppsByStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OppsByStatus.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.OppsByStatus.Legend.BorderThickness = 0
        Me.OppsByStatus.Legend.Visible = True
        Me.OppsByStatus.Location = New System.Drawing.Point(3, 324)
        Me.OppsByStatus.Name = "OppsByStatus"
        Me.OppsByStatus.Size = New System.Drawing.Size(451, 315)
        Me.OppsByStatus.TabIndex = 6
        Me.OppsByStatus.TitleTop.Text = "Opps By Status"
        Me.OppsByStatus.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance6.Scale = 80
        View3DAppearance6.XRotation = 40
        Me.OppsByStatus.Transform3D = View3DAppearance6
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(921, 648)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Customer Service"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.CaseByAssignment, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.CasesByProduct, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.CaseByStatus)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(915, 642)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'CaseByAssignment
        '
        Me.CaseByAssignment.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.StackColumnChart
        Me.CaseByAssignment.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByAssignment.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.CaseByAssignment.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.CaseByAssignment.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByAssignment.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByAssignment.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.X.MajorGridLines.Visible = True
        Me.CaseByAssignment.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByAssignment.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.X.MinorGridLines.Visible = False
        Me.CaseByAssignment.Axis.X.Visible = False
        Me.CaseByAssignment.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByAssignment.Axis.X2.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.CaseByAssignment.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.CaseByAssignment.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByAssignment.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByAssignment.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.X2.MajorGridLines.Visible = True
        Me.CaseByAssignment.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByAssignment.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.X2.MinorGridLines.Visible = False
        Me.CaseByAssignment.Axis.X2.Visible = False
        Me.CaseByAssignment.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByAssignment.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.CaseByAssignment.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.CaseByAssignment.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByAssignment.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByAssignment.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Y.MajorGridLines.Visible = True
        Me.CaseByAssignment.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByAssignment.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Y.MinorGridLines.Visible = False
        Me.CaseByAssignment.Axis.Y.Visible = False
        Me.CaseByAssignment.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByAssignment.Axis.Y2.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.CaseByAssignment.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.CaseByAssignment.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByAssignment.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByAssignment.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Y2.MajorGridLines.Visible = True
        Me.CaseByAssignment.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByAssignment.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Y2.MinorGridLines.Visible = False
        Me.CaseByAssignment.Axis.Y2.Visible = False
        Me.CaseByAssignment.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByAssignment.Axis.Z.Labels.ItemFormatString = ""
        Me.CaseByAssignment.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByAssignment.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByAssignment.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Z.MajorGridLines.Visible = True
        Me.CaseByAssignment.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByAssignment.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Z.MinorGridLines.Visible = False
        Me.CaseByAssignment.Axis.Z.Visible = False
        Me.CaseByAssignment.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByAssignment.Axis.Z2.Labels.ItemFormatString = ""
        Me.CaseByAssignment.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByAssignment.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByAssignment.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByAssignment.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByAssignment.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Z2.MajorGridLines.Visible = True
        Me.CaseByAssignment.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByAssignment.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByAssignment.Axis.Z2.MinorGridLines.Visible = False
        Me.CaseByAssignment.Axis.Z2.Visible = False
        Me.CaseByAssignment.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CaseByAssignment.Border.Thickness = 0
        Me.CaseByAssignment.ColorModel.AlphaLevel = CType(255, Byte)
        Me.CaseByAssignment.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.CaseByAssignment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseByAssignment.EmptyChartText = "Data Not Available."
        Me.CaseByAssignment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaseByAssignment.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.CaseByAssignment.Legend.BorderThickness = 0
        Me.CaseByAssignment.Legend.Visible = True
        Me.CaseByAssignment.Location = New System.Drawing.Point(3, 324)
        Me.CaseByAssignment.Name = "CaseByAssignment"
        Me.CaseByAssignment.Size = New System.Drawing.Size(451, 315)
        Me.CaseByAssignment.TabIndex = 8
        Me.CaseByAssignment.TitleTop.Text = "Cases By Assignment"
        Me.CaseByAssignment.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance5.Scale = 80
        View3DAppearance5.XRotation = 40
        Me.CaseByAssignment.Transform3D = View3DAppearance5
        '
        'CasesByProduct
        '
        Me.CasesByProduct.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart3D
        Me.CasesByProduct.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.CasesByProduct.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CasesByProduct.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.CasesByProduct.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CasesByProduct.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CasesByProduct.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.X.MajorGridLines.Visible = True
        Me.CasesByProduct.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CasesByProduct.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.X.MinorGridLines.Visible = False
        Me.CasesByProduct.Axis.X.Visible = True
        Me.CasesByProduct.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CasesByProduct.Axis.X2.Labels.ItemFormatString = ""
        Me.CasesByProduct.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CasesByProduct.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.CasesByProduct.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CasesByProduct.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CasesByProduct.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CasesByProduct.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.X2.MajorGridLines.Visible = True
        Me.CasesByProduct.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CasesByProduct.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.X2.MinorGridLines.Visible = False
        Me.CasesByProduct.Axis.X2.Visible = False
        Me.CasesByProduct.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CasesByProduct.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.CasesByProduct.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.CasesByProduct.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CasesByProduct.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CasesByProduct.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Y.MajorGridLines.Visible = True
        Me.CasesByProduct.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CasesByProduct.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Y.MinorGridLines.Visible = False
        Me.CasesByProduct.Axis.Y.Visible = True
        Me.CasesByProduct.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Y2.Labels.ItemFormatString = ""
        Me.CasesByProduct.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.CasesByProduct.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CasesByProduct.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Y2.MajorGridLines.Visible = True
        Me.CasesByProduct.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CasesByProduct.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Y2.MinorGridLines.Visible = False
        Me.CasesByProduct.Axis.Y2.Visible = False
        Me.CasesByProduct.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Z.Labels.ItemFormatString = ""
        Me.CasesByProduct.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CasesByProduct.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Z.MajorGridLines.Visible = True
        Me.CasesByProduct.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CasesByProduct.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Z.MinorGridLines.Visible = False
        Me.CasesByProduct.Axis.Z.Visible = False
        Me.CasesByProduct.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Z2.Labels.ItemFormatString = ""
        Me.CasesByProduct.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CasesByProduct.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CasesByProduct.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CasesByProduct.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CasesByProduct.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Z2.MajorGridLines.Visible = True
        Me.CasesByProduct.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CasesByProduct.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CasesByProduct.Axis.Z2.MinorGridLines.Visible = False
        Me.CasesByProduct.Axis.Z2.Visible = False
        Me.CasesByProduct.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CasesByProduct.Border.Color = System.Drawing.Color.Transparent
        Me.CasesByProduct.Border.Thickness = 0
        Me.CasesByProduct.ColorModel.AlphaLevel = CType(255, Byte)
        Me.CasesByProduct.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.CasesByProduct.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CasesByProduct.DoughnutChart3D = DoughnutChartAppearance1
        Me.CasesByProduct.EmptyChartText = "Data Not Available."
        Me.CasesByProduct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CasesByProduct.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.CasesByProduct.Legend.BorderThickness = 0
        Me.CasesByProduct.Legend.Visible = True
        Me.CasesByProduct.Location = New System.Drawing.Point(460, 3)
        Me.CasesByProduct.Name = "CasesByProduct"
        Me.CasesByProduct.Size = New System.Drawing.Size(452, 315)
        Me.CasesByProduct.TabIndex = 3
        Me.CasesByProduct.TitleTop.Text = "Cases By Product"
        Me.CasesByProduct.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance1.Scale = 80
        View3DAppearance1.XRotation = 50
        Me.CasesByProduct.Transform3D = View3DAppearance1
        '
        'CaseByStatus
        '
        Me.CaseByStatus.ChartType = Infragistics.UltraChart.Shared.Styles.ChartType.DoughnutChart3D
        Me.CaseByStatus.Axis.X.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.X.Labels.ItemFormatString = "<ITEM_LABEL>"
        Me.CaseByStatus.Axis.X.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CaseByStatus.Axis.X.Labels.SeriesLabels.FormatString = ""
        Me.CaseByStatus.Axis.X.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.X.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CaseByStatus.Axis.X.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.X.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.X.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.X.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByStatus.Axis.X.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.X.MajorGridLines.Visible = True
        Me.CaseByStatus.Axis.X.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.X.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByStatus.Axis.X.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.X.MinorGridLines.Visible = False
        Me.CaseByStatus.Axis.X.Visible = True
        Me.CaseByStatus.Axis.X2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByStatus.Axis.X2.Labels.ItemFormatString = ""
        Me.CaseByStatus.Axis.X2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CaseByStatus.Axis.X2.Labels.SeriesLabels.FormatString = ""
        Me.CaseByStatus.Axis.X2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByStatus.Axis.X2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.Horizontal
        Me.CaseByStatus.Axis.X2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.X2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.X2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.X2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByStatus.Axis.X2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.X2.MajorGridLines.Visible = True
        Me.CaseByStatus.Axis.X2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.X2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByStatus.Axis.X2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.X2.MinorGridLines.Visible = False
        Me.CaseByStatus.Axis.X2.Visible = False
        Me.CaseByStatus.Axis.Y.Labels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByStatus.Axis.Y.Labels.ItemFormatString = "<DATA_VALUE:00.##>"
        Me.CaseByStatus.Axis.Y.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Y.Labels.SeriesLabels.FormatString = ""
        Me.CaseByStatus.Axis.Y.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Far
        Me.CaseByStatus.Axis.Y.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Y.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Y.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Y.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Y.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByStatus.Axis.Y.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Y.MajorGridLines.Visible = True
        Me.CaseByStatus.Axis.Y.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Y.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByStatus.Axis.Y.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Y.MinorGridLines.Visible = False
        Me.CaseByStatus.Axis.Y.Visible = True
        Me.CaseByStatus.Axis.Y2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Y2.Labels.ItemFormatString = ""
        Me.CaseByStatus.Axis.Y2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Y2.Labels.SeriesLabels.FormatString = ""
        Me.CaseByStatus.Axis.Y2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Y2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Y2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Y2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Y2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Y2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByStatus.Axis.Y2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Y2.MajorGridLines.Visible = True
        Me.CaseByStatus.Axis.Y2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Y2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByStatus.Axis.Y2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Y2.MinorGridLines.Visible = False
        Me.CaseByStatus.Axis.Y2.Visible = False
        Me.CaseByStatus.Axis.Z.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Z.Labels.ItemFormatString = ""
        Me.CaseByStatus.Axis.Z.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Z.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Z.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Z.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Z.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Z.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Z.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByStatus.Axis.Z.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Z.MajorGridLines.Visible = True
        Me.CaseByStatus.Axis.Z.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Z.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByStatus.Axis.Z.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Z.MinorGridLines.Visible = False
        Me.CaseByStatus.Axis.Z.Visible = False
        Me.CaseByStatus.Axis.Z2.Labels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Z2.Labels.ItemFormatString = ""
        Me.CaseByStatus.Axis.Z2.Labels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Z2.Labels.SeriesLabels.HorizontalAlign = System.Drawing.StringAlignment.Near
        Me.CaseByStatus.Axis.Z2.Labels.SeriesLabels.Orientation = Infragistics.UltraChart.Shared.Styles.TextOrientation.VerticalLeftFacing
        Me.CaseByStatus.Axis.Z2.Labels.SeriesLabels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Z2.Labels.VerticalAlign = System.Drawing.StringAlignment.Center
        Me.CaseByStatus.Axis.Z2.MajorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Z2.MajorGridLines.Color = System.Drawing.Color.Gainsboro
        Me.CaseByStatus.Axis.Z2.MajorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Z2.MajorGridLines.Visible = True
        Me.CaseByStatus.Axis.Z2.MinorGridLines.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Axis.Z2.MinorGridLines.Color = System.Drawing.Color.LightGray
        Me.CaseByStatus.Axis.Z2.MinorGridLines.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dot
        Me.CaseByStatus.Axis.Z2.MinorGridLines.Visible = False
        Me.CaseByStatus.Axis.Z2.Visible = False
        Me.CaseByStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CaseByStatus.Border.Color = System.Drawing.Color.Transparent
        Me.CaseByStatus.Border.Thickness = 0
        Me.CaseByStatus.ColorModel.AlphaLevel = CType(255, Byte)
        Me.CaseByStatus.Data.EmptyStyle.LineStyle.DrawStyle = Infragistics.UltraChart.Shared.Styles.LineDrawStyle.Dash
        Me.CaseByStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CaseByStatus.DoughnutChart3D = DoughnutChartAppearance2
        Me.CaseByStatus.EmptyChartText = "Data Not Available."
        Me.CaseByStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaseByStatus.Legend.BackgroundColor = System.Drawing.Color.Transparent
        Me.CaseByStatus.Legend.BorderThickness = 0
        Me.CaseByStatus.Legend.Visible = True
        Me.CaseByStatus.Location = New System.Drawing.Point(3, 3)
        Me.CaseByStatus.Name = "CaseByStatus"
        Me.CaseByStatus.Size = New System.Drawing.Size(451, 315)
        Me.CaseByStatus.TabIndex = 0
        Me.CaseByStatus.TitleTop.Text = "Cases By Status"
        Me.CaseByStatus.Tooltips.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        View3DAppearance2.Scale = 80
        View3DAppearance2.XRotation = 50
        Me.CaseByStatus.Transform3D = View3DAppearance2
        '
        'frmDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(929, 674)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDashboard"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dashboard"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.LeadsByCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OppsByCountry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OppsByStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.CaseByAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CasesByProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CaseByStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents LeadsByCountry As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents OppsByCountry As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents OppsByStatus As Infragistics.Win.UltraWinChart.UltraChart
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents CaseByStatus As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents CasesByProduct As Infragistics.Win.UltraWinChart.UltraChart
    Private WithEvents CaseByAssignment As Infragistics.Win.UltraWinChart.UltraChart
End Class
