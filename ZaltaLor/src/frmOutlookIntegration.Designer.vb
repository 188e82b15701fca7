<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOutlookIntegration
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOutlookIntegration))
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem()
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup()
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Import as Activity", Infragistics.Win.ToolTipImage.Default, "Import", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Import as Account", Infragistics.Win.ToolTipImage.Default, "Import", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Import as Contact", Infragistics.Win.ToolTipImage.Default, "Import", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Import as Lead", Infragistics.Win.ToolTipImage.Default, "Import", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Import as Support Case", Infragistics.Win.ToolTipImage.Default, "Import", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.pbMailProgress = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.tvwTreeview = New System.Windows.Forms.TreeView()
        Me.imgListOutlook = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.lblHeader = New Infragistics.Win.Misc.UltraLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lvwItems = New System.Windows.Forms.ListView()
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAddCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddLead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddActivity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContactImportAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContactImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtBody = New System.Windows.Forms.TextBox()
        Me.cmdAddActivity = New System.Windows.Forms.LinkLabel()
        Me.cmdAddAccount = New System.Windows.Forms.LinkLabel()
        Me.cmdAddContact = New System.Windows.Forms.LinkLabel()
        Me.cmdAddLead = New System.Windows.Forms.LinkLabel()
        Me.cmdAddCase = New System.Windows.Forms.LinkLabel()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.lblcc = New System.Windows.Forms.Label()
        Me.lblTo = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblSubject = New System.Windows.Forms.Label()
        Me.LinkLabelToolTip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.RightClickMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.pbMailProgress)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.tvwTreeview)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(3, 28)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(205, 527)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'pbMailProgress
        '
        Me.pbMailProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMailProgress.Location = New System.Drawing.Point(0, 507)
        Me.pbMailProgress.Name = "pbMailProgress"
        Me.pbMailProgress.Size = New System.Drawing.Size(205, 17)
        Me.pbMailProgress.TabIndex = 1
        Me.pbMailProgress.Text = "[Formatted]"
        '
        'tvwTreeview
        '
        Me.tvwTreeview.AllowDrop = True
        Me.tvwTreeview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvwTreeview.HideSelection = False
        Me.tvwTreeview.ImageIndex = 0
        Me.tvwTreeview.ImageList = Me.imgListOutlook
        Me.tvwTreeview.Location = New System.Drawing.Point(0, 0)
        Me.tvwTreeview.Name = "tvwTreeview"
        Me.tvwTreeview.SelectedImageIndex = 0
        Me.tvwTreeview.Size = New System.Drawing.Size(205, 501)
        Me.tvwTreeview.TabIndex = 0
        '
        'imgListOutlook
        '
        Me.imgListOutlook.ImageStream = CType(resources.GetObject("imgListOutlook.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListOutlook.TransparentColor = System.Drawing.Color.Transparent
        Me.imgListOutlook.Images.SetKeyName(0, "Folder.ico")
        Me.imgListOutlook.Images.SetKeyName(1, "ChildFolder.ico")
        Me.imgListOutlook.Images.SetKeyName(2, "DeletedItems.ico")
        Me.imgListOutlook.Images.SetKeyName(3, "Drafts.ico")
        Me.imgListOutlook.Images.SetKeyName(4, "UnopenedMail.ico")
        Me.imgListOutlook.Images.SetKeyName(5, "HighImportance.bmp")
        Me.imgListOutlook.Images.SetKeyName(6, "Inbox.ico")
        Me.imgListOutlook.Images.SetKeyName(7, "JunkMail.ico")
        Me.imgListOutlook.Images.SetKeyName(8, "LowImportance.bmp")
        Me.imgListOutlook.Images.SetKeyName(9, "Mailbox.ico")
        Me.imgListOutlook.Images.SetKeyName(10, "OpenedMail.ico")
        Me.imgListOutlook.Images.SetKeyName(11, "Outbox.ico")
        Me.imgListOutlook.Images.SetKeyName(12, "Search.ico")
        Me.imgListOutlook.Images.SetKeyName(13, "SentItems.ico")
        Me.imgListOutlook.Images.SetKeyName(14, "Contact.gif")
        Me.imgListOutlook.Images.SetKeyName(15, "Calender-New.gif")
        Me.imgListOutlook.Images.SetKeyName(16, "Clipboard-New.gif")
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarGroup1.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup1.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1})
        UltraExplorerBarGroup1.Text = "Mail"
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1})
        Me.UltraExplorerBar1.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.ControlContainer
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(211, 617)
        Me.UltraExplorerBar1.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.OutlookNavigationPane
        Me.UltraExplorerBar1.TabIndex = 0
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[True]
        Me.UltraExplorerBar1.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.Office2007
        '
        'lblHeader
        '
        Me.lblHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(211, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(671, 27)
        Me.lblHeader.TabIndex = 5
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(211, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lvwItems)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBody)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdAddActivity)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdAddAccount)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdAddContact)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdAddLead)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cmdAddCase)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblStatus)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblcc)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblTo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblFrom)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSubject)
        Me.SplitContainer1.Size = New System.Drawing.Size(671, 590)
        Me.SplitContainer1.SplitterDistance = 328
        Me.SplitContainer1.TabIndex = 6
        '
        'lvwItems
        '
        Me.lvwItems.AllowDrop = True
        Me.lvwItems.ContextMenuStrip = Me.RightClickMenu
        Me.lvwItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwItems.FullRowSelect = True
        Me.lvwItems.HideSelection = False
        Me.lvwItems.Location = New System.Drawing.Point(0, 0)
        Me.lvwItems.MultiSelect = False
        Me.lvwItems.Name = "lvwItems"
        Me.lvwItems.Size = New System.Drawing.Size(328, 590)
        Me.lvwItems.SmallImageList = Me.imgListOutlook
        Me.lvwItems.TabIndex = 0
        Me.lvwItems.UseCompatibleStateImageBehavior = False
        Me.lvwItems.View = System.Windows.Forms.View.Details
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.mnuSep1, Me.mnuAddCase, Me.mnuAddLead, Me.mnuAddContact, Me.mnuAddAccount, Me.mnuAddActivity, Me.mnuContactImportAll, Me.mnuContactImport})
        Me.RightClickMenu.Name = "RightClickMenu"
        Me.RightClickMenu.Size = New System.Drawing.Size(189, 208)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Image = CType(resources.GetObject("mnuRefresh.Image"), System.Drawing.Image)
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(188, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuSep1
        '
        Me.mnuSep1.Name = "mnuSep1"
        Me.mnuSep1.Size = New System.Drawing.Size(185, 6)
        '
        'mnuAddCase
        '
        Me.mnuAddCase.Name = "mnuAddCase"
        Me.mnuAddCase.Size = New System.Drawing.Size(188, 22)
        Me.mnuAddCase.Text = "Import as Support Case"
        '
        'mnuAddLead
        '
        Me.mnuAddLead.Name = "mnuAddLead"
        Me.mnuAddLead.Size = New System.Drawing.Size(188, 22)
        Me.mnuAddLead.Text = "Import as Lead"
        '
        'mnuAddContact
        '
        Me.mnuAddContact.Name = "mnuAddContact"
        Me.mnuAddContact.Size = New System.Drawing.Size(188, 22)
        Me.mnuAddContact.Text = "Import as Contact"
        '
        'mnuAddAccount
        '
        Me.mnuAddAccount.Name = "mnuAddAccount"
        Me.mnuAddAccount.Size = New System.Drawing.Size(188, 22)
        Me.mnuAddAccount.Text = "Import as Account"
        '
        'mnuAddActivity
        '
        Me.mnuAddActivity.Name = "mnuAddActivity"
        Me.mnuAddActivity.Size = New System.Drawing.Size(188, 22)
        Me.mnuAddActivity.Text = "Import as Activity"
        '
        'mnuContactImportAll
        '
        Me.mnuContactImportAll.Name = "mnuContactImportAll"
        Me.mnuContactImportAll.Size = New System.Drawing.Size(188, 22)
        Me.mnuContactImportAll.Text = "Import All Contacts"
        '
        'mnuContactImport
        '
        Me.mnuContactImport.Name = "mnuContactImport"
        Me.mnuContactImport.Size = New System.Drawing.Size(188, 22)
        Me.mnuContactImport.Text = "Import Contact"
        '
        'txtBody
        '
        Me.txtBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.ContextMenuStrip = Me.RightClickMenu
        Me.txtBody.Location = New System.Drawing.Point(6, 150)
        Me.txtBody.Multiline = True
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Size = New System.Drawing.Size(330, 437)
        Me.txtBody.TabIndex = 50
        '
        'cmdAddActivity
        '
        Me.cmdAddActivity.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddActivity.Image = CType(resources.GetObject("cmdAddActivity.Image"), System.Drawing.Image)
        Me.cmdAddActivity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddActivity.Location = New System.Drawing.Point(259, 3)
        Me.cmdAddActivity.Name = "cmdAddActivity"
        Me.cmdAddActivity.Size = New System.Drawing.Size(58, 26)
        Me.cmdAddActivity.TabIndex = 49
        Me.cmdAddActivity.TabStop = True
        Me.cmdAddActivity.Text = "Import"
        Me.cmdAddActivity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo1.ToolTipText = "Import as Activity"
        UltraToolTipInfo1.ToolTipTitle = "Import"
        Me.LinkLabelToolTip.SetUltraToolTip(Me.cmdAddActivity, UltraToolTipInfo1)
        '
        'cmdAddAccount
        '
        Me.cmdAddAccount.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddAccount.Image = CType(resources.GetObject("cmdAddAccount.Image"), System.Drawing.Image)
        Me.cmdAddAccount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddAccount.Location = New System.Drawing.Point(195, 3)
        Me.cmdAddAccount.Name = "cmdAddAccount"
        Me.cmdAddAccount.Size = New System.Drawing.Size(58, 26)
        Me.cmdAddAccount.TabIndex = 48
        Me.cmdAddAccount.TabStop = True
        Me.cmdAddAccount.Text = "Import"
        Me.cmdAddAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo2.ToolTipText = "Import as Account"
        UltraToolTipInfo2.ToolTipTitle = "Import"
        Me.LinkLabelToolTip.SetUltraToolTip(Me.cmdAddAccount, UltraToolTipInfo2)
        '
        'cmdAddContact
        '
        Me.cmdAddContact.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddContact.Image = CType(resources.GetObject("cmdAddContact.Image"), System.Drawing.Image)
        Me.cmdAddContact.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddContact.Location = New System.Drawing.Point(131, 3)
        Me.cmdAddContact.Name = "cmdAddContact"
        Me.cmdAddContact.Size = New System.Drawing.Size(58, 26)
        Me.cmdAddContact.TabIndex = 47
        Me.cmdAddContact.TabStop = True
        Me.cmdAddContact.Text = "Import"
        Me.cmdAddContact.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo3.ToolTipText = "Import as Contact"
        UltraToolTipInfo3.ToolTipTitle = "Import"
        Me.LinkLabelToolTip.SetUltraToolTip(Me.cmdAddContact, UltraToolTipInfo3)
        '
        'cmdAddLead
        '
        Me.cmdAddLead.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddLead.Image = CType(resources.GetObject("cmdAddLead.Image"), System.Drawing.Image)
        Me.cmdAddLead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddLead.Location = New System.Drawing.Point(67, 3)
        Me.cmdAddLead.Name = "cmdAddLead"
        Me.cmdAddLead.Size = New System.Drawing.Size(58, 26)
        Me.cmdAddLead.TabIndex = 46
        Me.cmdAddLead.TabStop = True
        Me.cmdAddLead.Text = "Import"
        Me.cmdAddLead.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo4.ToolTipText = "Import as Lead"
        UltraToolTipInfo4.ToolTipTitle = "Import"
        Me.LinkLabelToolTip.SetUltraToolTip(Me.cmdAddLead, UltraToolTipInfo4)
        '
        'cmdAddCase
        '
        Me.cmdAddCase.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddCase.Image = CType(resources.GetObject("cmdAddCase.Image"), System.Drawing.Image)
        Me.cmdAddCase.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddCase.Location = New System.Drawing.Point(3, 3)
        Me.cmdAddCase.Name = "cmdAddCase"
        Me.cmdAddCase.Size = New System.Drawing.Size(58, 26)
        Me.cmdAddCase.TabIndex = 45
        Me.cmdAddCase.TabStop = True
        Me.cmdAddCase.Text = "Import"
        Me.cmdAddCase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        UltraToolTipInfo5.ToolTipText = "Import as Support Case"
        UltraToolTipInfo5.ToolTipTitle = "Import"
        Me.LinkLabelToolTip.SetUltraToolTip(Me.cmdAddCase, UltraToolTipInfo5)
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
        Me.lblStatus.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Dotted
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(6, 88)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(330, 20)
        Me.lblStatus.TabIndex = 44
        Me.lblStatus.WrapText = False
        '
        'lblcc
        '
        Me.lblcc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblcc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcc.Location = New System.Drawing.Point(3, 129)
        Me.lblcc.Name = "lblcc"
        Me.lblcc.Size = New System.Drawing.Size(333, 18)
        Me.lblcc.TabIndex = 4
        Me.lblcc.Text = "Cc:"
        '
        'lblTo
        '
        Me.lblTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTo.Location = New System.Drawing.Point(3, 111)
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Size = New System.Drawing.Size(333, 18)
        Me.lblTo.TabIndex = 3
        Me.lblTo.Text = "To:"
        '
        'lblFrom
        '
        Me.lblFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(3, 67)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(333, 18)
        Me.lblFrom.TabIndex = 1
        '
        'lblSubject
        '
        Me.lblSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSubject.ContextMenuStrip = Me.RightClickMenu
        Me.lblSubject.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.Location = New System.Drawing.Point(3, 42)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(333, 25)
        Me.lblSubject.TabIndex = 0
        '
        'LinkLabelToolTip
        '
        Me.LinkLabelToolTip.ContainingControl = Me
        Me.LinkLabelToolTip.DisplayStyle = Infragistics.Win.ToolTipDisplayStyle.BalloonTip
        Me.LinkLabelToolTip.ToolTipImage = Infragistics.Win.ToolTipImage.Error
        '
        'frmOutlookIntegration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(882, 617)
        Me.ContextMenuStrip = Me.RightClickMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOutlookIntegration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outlook Integration"
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.RightClickMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Private WithEvents lblHeader As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents tvwTreeview As System.Windows.Forms.TreeView
    Friend WithEvents imgListOutlook As System.Windows.Forms.ImageList
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lvwItems As System.Windows.Forms.ListView
    Friend WithEvents pbMailProgress As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents lblcc As System.Windows.Forms.Label
    Friend WithEvents lblTo As System.Windows.Forms.Label
    Private WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdAddCase As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddLead As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddContact As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddAccount As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddActivity As System.Windows.Forms.LinkLabel
    Friend WithEvents txtBody As System.Windows.Forms.TextBox
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAddCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddLead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddActivity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContactImportAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContactImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabelToolTip As Infragistics.Win.UltraWinToolTip.UltraToolTipManager
End Class
