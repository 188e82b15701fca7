<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminActionPlans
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.grpActions = New System.Windows.Forms.GroupBox
        Me.cmdRefresh = New System.Windows.Forms.LinkLabel
        Me.cmdAdd = New System.Windows.Forms.LinkLabel
        Me.cmdEdit = New System.Windows.Forms.LinkLabel
        Me.cmdDelete = New System.Windows.Forms.LinkLabel
        Me.cmdGenerate = New System.Windows.Forms.LinkLabel
        Me.grpStatus = New System.Windows.Forms.GroupBox
        Me.lblTotalItems = New System.Windows.Forms.Label
        Me.lblTotalSelected = New System.Windows.Forms.Label
        Me.lvwActionPlans = New System.Windows.Forms.ListView
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.grpActions.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        Me.RightClickMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpStatus)
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpActions)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lvwActionPlans)
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.SplitterDistance = 180
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Size = New System.Drawing.Size(900, 600)
        '
        'grpActions
        '
        Me.grpActions.Controls.Add(Me.cmdGenerate)
        Me.grpActions.Controls.Add(Me.cmdDelete)
        Me.grpActions.Controls.Add(Me.cmdEdit)
        Me.grpActions.Controls.Add(Me.cmdAdd)
        Me.grpActions.Controls.Add(Me.cmdRefresh)
        Me.grpActions.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpActions.Name = "grpActions"
        Me.grpActions.Size = New System.Drawing.Size(180, 124)
        Me.grpActions.TabIndex = 0
        Me.grpActions.Text = "Actions"
        '
        'cmdRefresh
        '
        Me.cmdRefresh.AutoSize = True
        Me.cmdRefresh.TabStop = True
        Me.cmdRefresh.Location = New System.Drawing.Point(12, 20)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.TabIndex = 0
        Me.cmdRefresh.Text = "Refresh"
        '
        'cmdAdd
        '
        Me.cmdAdd.AutoSize = True
        Me.cmdAdd.TabStop = True
        Me.cmdAdd.Location = New System.Drawing.Point(12, 40)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.TabIndex = 1
        Me.cmdAdd.Text = "Add"
        '
        'cmdEdit
        '
        Me.cmdEdit.AutoSize = True
        Me.cmdEdit.TabStop = True
        Me.cmdEdit.Location = New System.Drawing.Point(12, 60)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.TabIndex = 2
        Me.cmdEdit.Text = "Edit"
        '
        'cmdDelete
        '
        Me.cmdDelete.AutoSize = True
        Me.cmdDelete.TabStop = True
        Me.cmdDelete.Location = New System.Drawing.Point(12, 80)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "Delete"
        '
        'cmdGenerate
        '
        Me.cmdGenerate.AutoSize = True
        Me.cmdGenerate.TabStop = True
        Me.cmdGenerate.Location = New System.Drawing.Point(12, 100)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.TabIndex = 4
        Me.cmdGenerate.Text = "Generate"
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.lblTotalSelected)
        Me.grpStatus.Controls.Add(Me.lblTotalItems)
        Me.grpStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(180, 62)
        Me.grpStatus.TabIndex = 1
        Me.grpStatus.Text = "Status"
        '
        'lblTotalItems
        '
        Me.lblTotalItems.AutoSize = True
        Me.lblTotalItems.Location = New System.Drawing.Point(12, 20)
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.TabIndex = 0
        Me.lblTotalItems.Text = "0 Item(s)"
        '
        'lblTotalSelected
        '
        Me.lblTotalSelected.AutoSize = True
        Me.lblTotalSelected.Location = New System.Drawing.Point(12, 40)
        Me.lblTotalSelected.Name = "lblTotalSelected"
        Me.lblTotalSelected.TabIndex = 1
        Me.lblTotalSelected.Text = "0 Selected Item(s)"
        '
        'lvwActionPlans
        '
        Me.lvwActionPlans.ContextMenuStrip = Me.RightClickMenu
        Me.lvwActionPlans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwActionPlans.FullRowSelect = True
        Me.lvwActionPlans.HideSelection = False
        Me.lvwActionPlans.UseCompatibleStateImageBehavior = False
        Me.lvwActionPlans.View = System.Windows.Forms.View.Details
        Me.lvwActionPlans.Location = New System.Drawing.Point(0, 0)
        Me.lvwActionPlans.Name = "lvwActionPlans"
        Me.lvwActionPlans.TabIndex = 0
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.ToolStripMenuItem1, Me.mnuAdd, Me.mnuEdit, Me.mnuDelete})
        Me.RightClickMenu.Name = "RightClickMenu"
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Text = "Refresh"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Text = "Add"
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Text = "Edit"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "Delete"
        '
        'frmAdminActionPlans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmAdminActionPlans"
        Me.Text = "Action Plans"
        Me.RightClickMenu.ResumeLayout(False)
        Me.grpStatus.ResumeLayout(False)
        Me.grpStatus.PerformLayout()
        Me.grpActions.ResumeLayout(False)
        Me.grpActions.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grpActions As System.Windows.Forms.GroupBox
    Friend WithEvents cmdRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdGenerate As System.Windows.Forms.LinkLabel
    Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalItems As System.Windows.Forms.Label
    Friend WithEvents lblTotalSelected As System.Windows.Forms.Label
    Friend WithEvents lvwActionPlans As System.Windows.Forms.ListView
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
End Class
