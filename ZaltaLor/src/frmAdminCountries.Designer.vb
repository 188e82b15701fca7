<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdminCountries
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
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdminCountries))
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.lvwCountries = New System.Windows.Forms.ListView
        Me.cmdClose = New System.Windows.Forms.Button
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cmdDeleteMenu = New System.Windows.Forms.LinkLabel
        Me.cmdEditMenu = New System.Windows.Forms.LinkLabel
        Me.cmdAddMenu = New System.Windows.Forms.LinkLabel
        Me.cmdRefreshMenu = New System.Windows.Forms.LinkLabel
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lblTotalSelected = New System.Windows.Forms.Label
        Me.lblTotalItems = New System.Windows.Forms.Label
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        Me.UltraExplorerBarContainerControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(524, 73)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Inactivate"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(424, 73)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(94, 23)
        Me.cmdEdit.TabIndex = 3
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        Me.cmdEdit.Visible = False
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(324, 73)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(94, 23)
        Me.cmdAdd.TabIndex = 2
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        Me.cmdAdd.Visible = False
        '
        'lvwCountries
        '
        Me.lvwCountries.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwCountries.FullRowSelect = True
        Me.lvwCountries.Location = New System.Drawing.Point(194, 0)
        Me.lvwCountries.Name = "lvwCountries"
        Me.lvwCountries.Size = New System.Drawing.Size(779, 749)
        Me.lvwCountries.TabIndex = 1
        Me.lvwCountries.UseCompatibleStateImageBehavior = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(867, 716)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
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
        Me.UltraExplorerBar1.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(194, 749)
        Me.UltraExplorerBar1.TabIndex = 41
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.OutlookNavigationPane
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
        Me.cmdDeleteMenu.Text = "Inactivate"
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
        'frmAdminCountries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(973, 749)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lvwCountries)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(338, 297)
        Me.Name = "frmAdminCountries"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Countries"
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents lvwCountries As System.Windows.Forms.ListView
    Friend WithEvents cmdClose As System.Windows.Forms.Button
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
