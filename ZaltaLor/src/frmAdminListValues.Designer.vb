<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminListValues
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminListValues))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Activity Types")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("To Do Importance")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Opportunity Status")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Support Cases Status")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accounts Category")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("List Values", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.cmdDeleteMenu = New System.Windows.Forms.LinkLabel()
        Me.cmdEditMenu = New System.Windows.Forms.LinkLabel()
        Me.cmdAddMenu = New System.Windows.Forms.LinkLabel()
        Me.cmdRefreshMenu = New System.Windows.Forms.LinkLabel()
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.lblTotalSelected = New System.Windows.Forms.Label()
        Me.lblTotalItems = New System.Windows.Forms.Label()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.lvwListValues = New System.Windows.Forms.ListView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.tvwListValues = New System.Windows.Forms.TreeView()
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        Me.UltraExplorerBarContainerControl2.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdDeleteMenu)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdEditMenu)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdAddMenu)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdRefreshMenu)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(18, 40)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(158, 147)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'cmdDeleteMenu
        '
        Me.cmdDeleteMenu.BackColor = System.Drawing.Color.Transparent
        Me.cmdDeleteMenu.Image = CType(resources.GetObject("cmdDeleteMenu.Image"), System.Drawing.Image)
        Me.cmdDeleteMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDeleteMenu.Location = New System.Drawing.Point(30, 94)
        Me.cmdDeleteMenu.Name = "cmdDeleteMenu"
        Me.cmdDeleteMenu.Size = New System.Drawing.Size(93, 26)
        Me.cmdDeleteMenu.TabIndex = 8
        Me.cmdDeleteMenu.TabStop = True
        Me.cmdDeleteMenu.Text = "Delete"
        Me.cmdDeleteMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEditMenu
        '
        Me.cmdEditMenu.BackColor = System.Drawing.Color.Transparent
        Me.cmdEditMenu.Image = CType(resources.GetObject("cmdEditMenu.Image"), System.Drawing.Image)
        Me.cmdEditMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEditMenu.Location = New System.Drawing.Point(30, 68)
        Me.cmdEditMenu.Name = "cmdEditMenu"
        Me.cmdEditMenu.Size = New System.Drawing.Size(93, 26)
        Me.cmdEditMenu.TabIndex = 7
        Me.cmdEditMenu.TabStop = True
        Me.cmdEditMenu.Text = "Edit"
        Me.cmdEditMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAddMenu
        '
        Me.cmdAddMenu.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddMenu.Image = CType(resources.GetObject("cmdAddMenu.Image"), System.Drawing.Image)
        Me.cmdAddMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddMenu.Location = New System.Drawing.Point(30, 42)
        Me.cmdAddMenu.Name = "cmdAddMenu"
        Me.cmdAddMenu.Size = New System.Drawing.Size(93, 26)
        Me.cmdAddMenu.TabIndex = 6
        Me.cmdAddMenu.TabStop = True
        Me.cmdAddMenu.Text = "Add"
        Me.cmdAddMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRefreshMenu
        '
        Me.cmdRefreshMenu.BackColor = System.Drawing.Color.Transparent
        Me.cmdRefreshMenu.Image = CType(resources.GetObject("cmdRefreshMenu.Image"), System.Drawing.Image)
        Me.cmdRefreshMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRefreshMenu.Location = New System.Drawing.Point(30, 16)
        Me.cmdRefreshMenu.Name = "cmdRefreshMenu"
        Me.cmdRefreshMenu.Size = New System.Drawing.Size(93, 26)
        Me.cmdRefreshMenu.TabIndex = 5
        Me.cmdRefreshMenu.TabStop = True
        Me.cmdRefreshMenu.Text = "Refresh"
        Me.cmdRefreshMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraExplorerBarContainerControl2
        '
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblTotalSelected)
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblTotalItems)
        Me.UltraExplorerBarContainerControl2.Location = New System.Drawing.Point(18, 228)
        Me.UltraExplorerBarContainerControl2.Name = "UltraExplorerBarContainerControl2"
        Me.UltraExplorerBarContainerControl2.Size = New System.Drawing.Size(158, 88)
        Me.UltraExplorerBarContainerControl2.TabIndex = 1
        '
        'lblTotalSelected
        '
        Me.lblTotalSelected.AutoSize = True
        Me.lblTotalSelected.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalSelected.Location = New System.Drawing.Point(13, 51)
        Me.lblTotalSelected.Name = "lblTotalSelected"
        Me.lblTotalSelected.Size = New System.Drawing.Size(92, 13)
        Me.lblTotalSelected.TabIndex = 3
        Me.lblTotalSelected.Text = "0 Selected Item(s)"
        '
        'lblTotalItems
        '
        Me.lblTotalItems.AutoSize = True
        Me.lblTotalItems.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalItems.Location = New System.Drawing.Point(13, 16)
        Me.lblTotalItems.Name = "lblTotalItems"
        Me.lblTotalItems.Size = New System.Drawing.Size(47, 13)
        Me.lblTotalItems.TabIndex = 2
        Me.lblTotalItems.Text = "0 Item(s)"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(625, 40)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 21
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(525, 40)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(94, 23)
        Me.cmdEdit.TabIndex = 20
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        Me.cmdEdit.Visible = False
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(425, 40)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(94, 23)
        Me.cmdAdd.TabIndex = 19
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        Me.cmdAdd.Visible = False
        '
        'lvwListValues
        '
        Me.lvwListValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwListValues.FullRowSelect = True
        Me.lvwListValues.HideSelection = False
        Me.lvwListValues.Location = New System.Drawing.Point(370, 0)
        Me.lvwListValues.Name = "lvwListValues"
        Me.lvwListValues.Size = New System.Drawing.Size(565, 695)
        Me.lvwListValues.TabIndex = 0
        Me.lvwListValues.UseCompatibleStateImageBehavior = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(834, 660)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 19
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'tvwListValues
        '
        Me.tvwListValues.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvwListValues.HideSelection = False
        Me.tvwListValues.ItemHeight = 20
        Me.tvwListValues.Location = New System.Drawing.Point(194, 0)
        Me.tvwListValues.Name = "tvwListValues"
        TreeNode1.Name = "rootActivities"
        TreeNode1.Tag = "activities_types"
        TreeNode1.Text = "Activity Types"
        TreeNode2.Name = "rootToDo"
        TreeNode2.Tag = "todo_importance"
        TreeNode2.Text = "To Do Importance"
        TreeNode3.Name = "rootOpp"
        TreeNode3.Tag = "oppertunities_status"
        TreeNode3.Text = "Opportunity Status"
        TreeNode4.Name = "rootSupportCase"
        TreeNode4.Tag = "supportcase_status"
        TreeNode4.Text = "Support Cases Status"
        TreeNode5.Name = "rootAccounts"
        TreeNode5.Tag = "customers_cat"
        TreeNode5.Text = "Accounts Category"
        TreeNode6.Name = "rootListValues"
        TreeNode6.NodeFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TreeNode6.Text = "List Values"
        Me.tvwListValues.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6})
        Me.tvwListValues.Size = New System.Drawing.Size(176, 695)
        Me.tvwListValues.TabIndex = 18
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl2)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarGroup1.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup1.Settings.ContainerHeight = 147
        UltraExplorerBarGroup1.Text = "Actions"
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl2
        UltraExplorerBarGroup2.Settings.ContainerHeight = 88
        UltraExplorerBarGroup2.Text = "Status"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2})
        Me.UltraExplorerBar1.GroupSettings.Style = CType(6, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(194, 695)
        Me.UltraExplorerBar1.TabIndex = 35
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = CType(6, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle)
        '
        'frmAdminListValues
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 695)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lvwListValues)
        Me.Controls.Add(Me.tvwListValues)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(507, 312)
        Me.Name = "frmAdminListValues"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List Values"
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.PerformLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lvwListValues As System.Windows.Forms.ListView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents tvwListValues As System.Windows.Forms.TreeView
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cmdDeleteMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEditMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdRefreshMenu As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents lblTotalSelected As System.Windows.Forms.Label
    Friend WithEvents lblTotalItems As System.Windows.Forms.Label
End Class
