<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAttachProgressViewer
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
        Me.lblName = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.BackgroundWorkerDownload = New System.ComponentModel.BackgroundWorker
        Me.pbrProgress = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmAttachProgressViewer_Fill_Panel = New System.Windows.Forms.Panel
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmAttachProgressViewer_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(12, 55)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(110, 13)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "File Name In Progress"
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.BackColor = System.Drawing.Color.Transparent
        Me.lblSize.Location = New System.Drawing.Point(12, 84)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(65, 13)
        Me.lblSize.TabIndex = 2
        Me.lblSize.Text = "00000 bytes"
        '
        'BackgroundWorkerDownload
        '
        Me.BackgroundWorkerDownload.WorkerReportsProgress = True
        '
        'pbrProgress
        '
        Me.pbrProgress.Location = New System.Drawing.Point(15, 12)
        Me.pbrProgress.Name = "pbrProgress"
        Me.pbrProgress.Size = New System.Drawing.Size(273, 22)
        Me.pbrProgress.TabIndex = 3
        Me.pbrProgress.Text = "[Formatted]"
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.Visible = True
        '
        'frmAttachProgressViewer_Fill_Panel
        '
        Me.frmAttachProgressViewer_Fill_Panel.Controls.Add(Me.pbrProgress)
        Me.frmAttachProgressViewer_Fill_Panel.Controls.Add(Me.lblSize)
        Me.frmAttachProgressViewer_Fill_Panel.Controls.Add(Me.lblName)
        Me.frmAttachProgressViewer_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmAttachProgressViewer_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmAttachProgressViewer_Fill_Panel.Location = New System.Drawing.Point(4, 51)
        Me.frmAttachProgressViewer_Fill_Panel.Name = "frmAttachProgressViewer_Fill_Panel"
        Me.frmAttachProgressViewer_Fill_Panel.Size = New System.Drawing.Size(306, 120)
        Me.frmAttachProgressViewer_Fill_Panel.TabIndex = 0
        '
        '_frmAttachProgressViewer_Toolbars_Dock_Area_Left
        '
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 51)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.Name = "_frmAttachProgressViewer_Toolbars_Dock_Area_Left"
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 120)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmAttachProgressViewer_Toolbars_Dock_Area_Right
        '
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(310, 51)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.Name = "_frmAttachProgressViewer_Toolbars_Dock_Area_Right"
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 120)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmAttachProgressViewer_Toolbars_Dock_Area_Top
        '
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.Name = "_frmAttachProgressViewer_Toolbars_Dock_Area_Top"
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(314, 51)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmAttachProgressViewer_Toolbars_Dock_Area_Bottom
        '
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 171)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.Name = "_frmAttachProgressViewer_Toolbars_Dock_Area_Bottom"
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(314, 4)
        Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmAttachProgressViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 175)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmAttachProgressViewer_Fill_Panel)
        Me.Controls.Add(Me._frmAttachProgressViewer_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAttachProgressViewer_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAttachProgressViewer_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAttachProgressViewer_Toolbars_Dock_Area_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAttachProgressViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attachment Progress"
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmAttachProgressViewer_Fill_Panel.ResumeLayout(False)
        Me.frmAttachProgressViewer_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorkerDownload As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbrProgress As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmAttachProgressViewer_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmAttachProgressViewer_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachProgressViewer_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachProgressViewer_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmAttachProgressViewer_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
