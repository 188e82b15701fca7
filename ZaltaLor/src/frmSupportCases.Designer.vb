<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupportCases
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSupportCases))
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.lblSummary = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New RichTextBoxExtended.RichTextBoxExtended
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtResolution = New RichTextBoxExtended.RichTextBoxExtended
        Me.lblResolution = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtWorkaround = New RichTextBoxExtended.RichTextBoxExtended
        Me.lblWorkaround = New System.Windows.Forms.Label
        Me.UltraExplorerBarContainerControl1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cmdGoTo = New System.Windows.Forms.LinkLabel
        Me.cmdAssign = New System.Windows.Forms.LinkLabel
        Me.cmdDelete = New System.Windows.Forms.LinkLabel
        Me.cmdEdit = New System.Windows.Forms.LinkLabel
        Me.cmdAdd = New System.Windows.Forms.LinkLabel
        Me.cmdRefresh = New System.Windows.Forms.LinkLabel
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.lblTotalSelected = New System.Windows.Forms.Label
        Me.lblTotalItems = New System.Windows.Forms.Label
        Me.UltraExplorerBarContainerControl3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.imgFolderList = New System.Windows.Forms.ImageList(Me.components)
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGoTo = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGroupBy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupNone = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuGroupStatus = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupProduct = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupAssigned = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuShowLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHideLeft = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.cmdAssignTo = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickDetails = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRefreshDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundWorkerDetails = New System.ComponentModel.BackgroundWorker
        Me.tvwTreeview = New System.Windows.Forms.TreeView
        Me.lvwSupportCases = New System.Windows.Forms.ListView
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.UltraTabControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraExplorerBar1 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraExplorerBarContainerControl1.SuspendLayout()
        Me.UltraExplorerBarContainerControl2.SuspendLayout()
        Me.UltraExplorerBarContainerControl3.SuspendLayout()
        Me.RightClickMenu.SuspendLayout()
        Me.RightClickDetails.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraTabControl1.SuspendLayout()
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExplorerBar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.txtSummary)
        Me.UltraTabPageControl1.Controls.Add(Me.lblSummary)
        Me.UltraTabPageControl1.Controls.Add(Me.lblDescription)
        Me.UltraTabPageControl1.Controls.Add(Me.txtDescription)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(611, 250)
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Location = New System.Drawing.Point(94, 16)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.ReadOnly = True
        Me.txtSummary.Size = New System.Drawing.Size(512, 20)
        Me.txtSummary.TabIndex = 8
        '
        'lblSummary
        '
        Me.lblSummary.AutoSize = True
        Me.lblSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblSummary.Location = New System.Drawing.Point(13, 19)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(50, 13)
        Me.lblSummary.TabIndex = 7
        Me.lblSummary.Text = "Summary"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(13, 45)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 9
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsTab = False
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.AutoWordSelection = False
        Me.txtDescription.BulletIndent = 0
        Me.txtDescription.DefaultFontName = "Arial"
        Me.txtDescription.DefaultFontSize = 12.0!
        Me.txtDescription.DetectUrls = True
        Me.txtDescription.HideSelection = False
        Me.txtDescription.Lines = New String(-1) {}
        Me.txtDescription.Location = New System.Drawing.Point(94, 42)
        Me.txtDescription.Location_AlignToolbar = New System.Drawing.Point(3, 0)
        Me.txtDescription.Location_BoldToolbar = New System.Drawing.Point(3, 0)
        Me.txtDescription.Location_FontToolbar = New System.Drawing.Point(3, 0)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.RichText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
            "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtDescription.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both
        Me.txtDescription.ShortcutsEnabled = True
        Me.txtDescription.ShowFormattingToolbar = False
        Me.txtDescription.Size = New System.Drawing.Size(512, 202)
        Me.txtDescription.TabIndex = 36
        Me.txtDescription.WordWrap = True
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.txtResolution)
        Me.UltraTabPageControl2.Controls.Add(Me.lblResolution)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(611, 250)
        '
        'txtResolution
        '
        Me.txtResolution.AcceptsTab = False
        Me.txtResolution.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtResolution.AutoWordSelection = False
        Me.txtResolution.BulletIndent = 0
        Me.txtResolution.DefaultFontName = "Arial"
        Me.txtResolution.DefaultFontSize = 12.0!
        Me.txtResolution.DetectUrls = True
        Me.txtResolution.HideSelection = False
        Me.txtResolution.Lines = New String(-1) {}
        Me.txtResolution.Location = New System.Drawing.Point(92, 17)
        Me.txtResolution.Location_AlignToolbar = New System.Drawing.Point(3, 0)
        Me.txtResolution.Location_BoldToolbar = New System.Drawing.Point(3, 0)
        Me.txtResolution.Location_FontToolbar = New System.Drawing.Point(3, 0)
        Me.txtResolution.Name = "txtResolution"
        Me.txtResolution.ReadOnly = True
        Me.txtResolution.RichText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
            "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtResolution.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both
        Me.txtResolution.ShortcutsEnabled = True
        Me.txtResolution.ShowFormattingToolbar = False
        Me.txtResolution.Size = New System.Drawing.Size(510, 247)
        Me.txtResolution.TabIndex = 37
        Me.txtResolution.WordWrap = True
        '
        'lblResolution
        '
        Me.lblResolution.AutoSize = True
        Me.lblResolution.BackColor = System.Drawing.Color.Transparent
        Me.lblResolution.Location = New System.Drawing.Point(8, 17)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(57, 13)
        Me.lblResolution.TabIndex = 7
        Me.lblResolution.Text = "Resolution"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.txtWorkaround)
        Me.UltraTabPageControl3.Controls.Add(Me.lblWorkaround)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(611, 250)
        '
        'txtWorkaround
        '
        Me.txtWorkaround.AcceptsTab = False
        Me.txtWorkaround.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWorkaround.AutoWordSelection = False
        Me.txtWorkaround.BulletIndent = 0
        Me.txtWorkaround.DefaultFontName = "Arial"
        Me.txtWorkaround.DefaultFontSize = 12.0!
        Me.txtWorkaround.DetectUrls = True
        Me.txtWorkaround.HideSelection = False
        Me.txtWorkaround.Lines = New String(-1) {}
        Me.txtWorkaround.Location = New System.Drawing.Point(92, 17)
        Me.txtWorkaround.Location_AlignToolbar = New System.Drawing.Point(3, 0)
        Me.txtWorkaround.Location_BoldToolbar = New System.Drawing.Point(3, 0)
        Me.txtWorkaround.Location_FontToolbar = New System.Drawing.Point(3, 0)
        Me.txtWorkaround.Name = "txtWorkaround"
        Me.txtWorkaround.ReadOnly = True
        Me.txtWorkaround.RichText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
            "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtWorkaround.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both
        Me.txtWorkaround.ShortcutsEnabled = True
        Me.txtWorkaround.ShowFormattingToolbar = False
        Me.txtWorkaround.Size = New System.Drawing.Size(510, 247)
        Me.txtWorkaround.TabIndex = 37
        Me.txtWorkaround.WordWrap = True
        '
        'lblWorkaround
        '
        Me.lblWorkaround.AutoSize = True
        Me.lblWorkaround.BackColor = System.Drawing.Color.Transparent
        Me.lblWorkaround.Location = New System.Drawing.Point(8, 17)
        Me.lblWorkaround.Name = "lblWorkaround"
        Me.lblWorkaround.Size = New System.Drawing.Size(66, 13)
        Me.lblWorkaround.TabIndex = 5
        Me.lblWorkaround.Text = "Workaround"
        '
        'UltraExplorerBarContainerControl1
        '
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdGoTo)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdAssign)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdDelete)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdEdit)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdAdd)
        Me.UltraExplorerBarContainerControl1.Controls.Add(Me.cmdRefresh)
        Me.UltraExplorerBarContainerControl1.Location = New System.Drawing.Point(18, 40)
        Me.UltraExplorerBarContainerControl1.Name = "UltraExplorerBarContainerControl1"
        Me.UltraExplorerBarContainerControl1.Size = New System.Drawing.Size(158, 201)
        Me.UltraExplorerBarContainerControl1.TabIndex = 0
        '
        'cmdGoTo
        '
        Me.cmdGoTo.BackColor = System.Drawing.Color.Transparent
        Me.cmdGoTo.Image = CType(resources.GetObject("cmdGoTo.Image"), System.Drawing.Image)
        Me.cmdGoTo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGoTo.Location = New System.Drawing.Point(30, 159)
        Me.cmdGoTo.Name = "cmdGoTo"
        Me.cmdGoTo.Size = New System.Drawing.Size(93, 26)
        Me.cmdGoTo.TabIndex = 10
        Me.cmdGoTo.TabStop = True
        Me.cmdGoTo.Text = "Go To"
        Me.cmdGoTo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAssign
        '
        Me.cmdAssign.BackColor = System.Drawing.Color.Transparent
        Me.cmdAssign.Image = CType(resources.GetObject("cmdAssign.Image"), System.Drawing.Image)
        Me.cmdAssign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAssign.Location = New System.Drawing.Point(30, 133)
        Me.cmdAssign.Name = "cmdAssign"
        Me.cmdAssign.Size = New System.Drawing.Size(93, 26)
        Me.cmdAssign.TabIndex = 9
        Me.cmdAssign.TabStop = True
        Me.cmdAssign.Text = "Assign To"
        Me.cmdAssign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.Transparent
        Me.cmdDelete.Image = CType(resources.GetObject("cmdDelete.Image"), System.Drawing.Image)
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(30, 94)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(93, 26)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.TabStop = True
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.Color.Transparent
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEdit.Location = New System.Drawing.Point(30, 68)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(93, 26)
        Me.cmdEdit.TabIndex = 7
        Me.cmdEdit.TabStop = True
        Me.cmdEdit.Text = "Edit"
        Me.cmdEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAdd.Location = New System.Drawing.Point(30, 42)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(93, 26)
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.TabStop = True
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdRefresh
        '
        Me.cmdRefresh.BackColor = System.Drawing.Color.Transparent
        Me.cmdRefresh.Image = CType(resources.GetObject("cmdRefresh.Image"), System.Drawing.Image)
        Me.cmdRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdRefresh.Location = New System.Drawing.Point(30, 16)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(93, 26)
        Me.cmdRefresh.TabIndex = 5
        Me.cmdRefresh.TabStop = True
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraExplorerBarContainerControl2
        '
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblTotalSelected)
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblTotalItems)
        Me.UltraExplorerBarContainerControl2.Location = New System.Drawing.Point(18, 282)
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
        'UltraExplorerBarContainerControl3
        '
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.cboFilter)
        Me.UltraExplorerBarContainerControl3.Location = New System.Drawing.Point(18, 411)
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
        Me.cboFilter.Location = New System.Drawing.Point(3, 13)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(152, 21)
        Me.cboFilter.TabIndex = 22
        Me.cboFilter.Visible = False
        '
        'imgFolderList
        '
        Me.imgFolderList.ImageStream = CType(resources.GetObject("imgFolderList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFolderList.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFolderList.Images.SetKeyName(0, "Folder 2.ico")
        Me.imgFolderList.Images.SetKeyName(1, "Folder.ico")
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefresh, Me.ToolStripMenuItem1, Me.mnuAdd, Me.mnuEdit, Me.mnuDelete, Me.ToolStripMenuItem2, Me.mnuGoTo, Me.ToolStripMenuItem3, Me.mnuGroupBy, Me.ToolStripMenuItem4, Me.mnuShowLeft, Me.mnuHideLeft, Me.ToolStripMenuItem7, Me.cmdAssignTo})
        Me.RightClickMenu.Name = "RightClickMenu"
        Me.RightClickMenu.Size = New System.Drawing.Size(150, 232)
        '
        'mnuRefresh
        '
        Me.mnuRefresh.Image = CType(resources.GetObject("mnuRefresh.Image"), System.Drawing.Image)
        Me.mnuRefresh.Name = "mnuRefresh"
        Me.mnuRefresh.Size = New System.Drawing.Size(149, 22)
        Me.mnuRefresh.Text = "Refresh"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 6)
        '
        'mnuAdd
        '
        Me.mnuAdd.Image = CType(resources.GetObject("mnuAdd.Image"), System.Drawing.Image)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(149, 22)
        Me.mnuAdd.Text = "Add"
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = CType(resources.GetObject("mnuEdit.Image"), System.Drawing.Image)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(149, 22)
        Me.mnuEdit.Text = "Edit"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(149, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(146, 6)
        '
        'mnuGoTo
        '
        Me.mnuGoTo.Image = CType(resources.GetObject("mnuGoTo.Image"), System.Drawing.Image)
        Me.mnuGoTo.Name = "mnuGoTo"
        Me.mnuGoTo.Size = New System.Drawing.Size(149, 22)
        Me.mnuGoTo.Text = "Go To Case"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(146, 6)
        '
        'mnuGroupBy
        '
        Me.mnuGroupBy.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGroupNone, Me.ToolStripMenuItem5, Me.mnuGroupStatus, Me.mnuGroupProduct, Me.mnuGroupAssigned})
        Me.mnuGroupBy.Name = "mnuGroupBy"
        Me.mnuGroupBy.Size = New System.Drawing.Size(149, 22)
        Me.mnuGroupBy.Text = "Group By"
        '
        'mnuGroupNone
        '
        Me.mnuGroupNone.Name = "mnuGroupNone"
        Me.mnuGroupNone.Size = New System.Drawing.Size(132, 22)
        Me.mnuGroupNone.Text = "None"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(129, 6)
        '
        'mnuGroupStatus
        '
        Me.mnuGroupStatus.Name = "mnuGroupStatus"
        Me.mnuGroupStatus.Size = New System.Drawing.Size(132, 22)
        Me.mnuGroupStatus.Text = "Status"
        '
        'mnuGroupProduct
        '
        Me.mnuGroupProduct.Name = "mnuGroupProduct"
        Me.mnuGroupProduct.Size = New System.Drawing.Size(132, 22)
        Me.mnuGroupProduct.Text = "Product"
        '
        'mnuGroupAssigned
        '
        Me.mnuGroupAssigned.Name = "mnuGroupAssigned"
        Me.mnuGroupAssigned.Size = New System.Drawing.Size(132, 22)
        Me.mnuGroupAssigned.Text = "Assigned To"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(146, 6)
        '
        'mnuShowLeft
        '
        Me.mnuShowLeft.Name = "mnuShowLeft"
        Me.mnuShowLeft.Size = New System.Drawing.Size(149, 22)
        Me.mnuShowLeft.Text = "Show Left Pane"
        '
        'mnuHideLeft
        '
        Me.mnuHideLeft.Name = "mnuHideLeft"
        Me.mnuHideLeft.Size = New System.Drawing.Size(149, 22)
        Me.mnuHideLeft.Text = "Hide Left Pane"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(146, 6)
        '
        'cmdAssignTo
        '
        Me.cmdAssignTo.Name = "cmdAssignTo"
        Me.cmdAssignTo.Size = New System.Drawing.Size(149, 22)
        Me.cmdAssignTo.Text = "Assign To"
        '
        'RightClickDetails
        '
        Me.RightClickDetails.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRefreshDetails, Me.ToolStripMenuItem6, Me.mnuEditDetails, Me.mnuDeleteDetails})
        Me.RightClickDetails.Name = "RightClickDetails"
        Me.RightClickDetails.Size = New System.Drawing.Size(113, 76)
        '
        'mnuRefreshDetails
        '
        Me.mnuRefreshDetails.Image = CType(resources.GetObject("mnuRefreshDetails.Image"), System.Drawing.Image)
        Me.mnuRefreshDetails.Name = "mnuRefreshDetails"
        Me.mnuRefreshDetails.Size = New System.Drawing.Size(112, 22)
        Me.mnuRefreshDetails.Text = "Refresh"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(109, 6)
        '
        'mnuEditDetails
        '
        Me.mnuEditDetails.Image = CType(resources.GetObject("mnuEditDetails.Image"), System.Drawing.Image)
        Me.mnuEditDetails.Name = "mnuEditDetails"
        Me.mnuEditDetails.Size = New System.Drawing.Size(112, 22)
        Me.mnuEditDetails.Text = "Edit"
        '
        'mnuDeleteDetails
        '
        Me.mnuDeleteDetails.Image = CType(resources.GetObject("mnuDeleteDetails.Image"), System.Drawing.Image)
        Me.mnuDeleteDetails.Name = "mnuDeleteDetails"
        Me.mnuDeleteDetails.Size = New System.Drawing.Size(112, 22)
        Me.mnuDeleteDetails.Text = "Delete"
        '
        'BackgroundWorkerDetails
        '
        Me.BackgroundWorkerDetails.WorkerSupportsCancellation = True
        '
        'tvwTreeview
        '
        Me.tvwTreeview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwTreeview.FullRowSelect = True
        Me.tvwTreeview.HideSelection = False
        Me.tvwTreeview.ImageIndex = 0
        Me.tvwTreeview.ImageList = Me.imgFolderList
        Me.tvwTreeview.Location = New System.Drawing.Point(0, 0)
        Me.tvwTreeview.Name = "tvwTreeview"
        Me.tvwTreeview.SelectedImageIndex = 0
        Me.tvwTreeview.Size = New System.Drawing.Size(155, 598)
        Me.tvwTreeview.TabIndex = 41
        '
        'lvwSupportCases
        '
        Me.lvwSupportCases.AllowColumnReorder = True
        Me.lvwSupportCases.ContextMenuStrip = Me.RightClickMenu
        Me.lvwSupportCases.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwSupportCases.FullRowSelect = True
        Me.lvwSupportCases.HideSelection = False
        Me.lvwSupportCases.Location = New System.Drawing.Point(0, 0)
        Me.lvwSupportCases.Name = "lvwSupportCases"
        Me.lvwSupportCases.Size = New System.Drawing.Size(613, 321)
        Me.lvwSupportCases.TabIndex = 42
        Me.lvwSupportCases.UseCompatibleStateImageBehavior = False
        Me.lvwSupportCases.View = System.Windows.Forms.View.Details
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(194, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.tvwTreeview)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(772, 598)
        Me.SplitContainer1.SplitterDistance = 155
        Me.SplitContainer1.TabIndex = 44
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lvwSupportCases)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.UltraTabControl1)
        Me.SplitContainer2.Size = New System.Drawing.Size(613, 598)
        Me.SplitContainer2.SplitterDistance = 321
        Me.SplitContainer2.TabIndex = 0
        '
        'UltraTabControl1
        '
        Me.UltraTabControl1.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl1)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl2)
        Me.UltraTabControl1.Controls.Add(Me.UltraTabPageControl3)
        Me.UltraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.UltraTabControl1.Name = "UltraTabControl1"
        Me.UltraTabControl1.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.UltraTabControl1.Size = New System.Drawing.Size(613, 273)
        Me.UltraTabControl1.Style = CType(13, Infragistics.Win.UltraWinTabControl.UltraTabControlStyle)
        Me.UltraTabControl1.TabIndex = 0
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "Detail"
        UltraTab2.TabPage = Me.UltraTabPageControl2
        UltraTab2.Text = "Resolution"
        UltraTab3.TabPage = Me.UltraTabPageControl3
        UltraTab3.Text = "Workaround"
        Me.UltraTabControl1.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3})
        Me.UltraTabControl1.ViewStyle = CType(4, Infragistics.Win.UltraWinTabControl.ViewStyle)
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(611, 250)
        '
        'UltraExplorerBar1
        '
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl1)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl2)
        Me.UltraExplorerBar1.Controls.Add(Me.UltraExplorerBarContainerControl3)
        Me.UltraExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        UltraExplorerBarGroup1.Container = Me.UltraExplorerBarContainerControl1
        UltraExplorerBarGroup1.Settings.ContainerHeight = 201
        UltraExplorerBarGroup1.Text = "Actions"
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl2
        UltraExplorerBarGroup2.Settings.ContainerHeight = 88
        UltraExplorerBarGroup2.Text = "Status"
        UltraExplorerBarGroup3.Container = Me.UltraExplorerBarContainerControl3
        UltraExplorerBarGroup3.Settings.ContainerHeight = 54
        UltraExplorerBarGroup3.Text = "Filters"
        UltraExplorerBarGroup3.Visible = False
        Me.UltraExplorerBar1.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3})
        Me.UltraExplorerBar1.GroupSettings.Style = CType(6, Infragistics.Win.UltraWinExplorerBar.GroupStyle)
        Me.UltraExplorerBar1.Location = New System.Drawing.Point(0, 0)
        Me.UltraExplorerBar1.Name = "UltraExplorerBar1"
        Me.UltraExplorerBar1.Size = New System.Drawing.Size(194, 598)
        Me.UltraExplorerBar1.TabIndex = 45
        Me.UltraExplorerBar1.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraExplorerBar1.ViewStyle = CType(6, Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle)
        '
        'frmSupportCases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 598)
        Me.ContextMenuStrip = Me.RightClickMenu
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.UltraExplorerBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(628, 473)
        Me.Name = "frmSupportCases"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Support Cases"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.UltraExplorerBarContainerControl1.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.ResumeLayout(False)
        Me.UltraExplorerBarContainerControl2.PerformLayout()
        Me.UltraExplorerBarContainerControl3.ResumeLayout(False)
        Me.RightClickMenu.ResumeLayout(False)
        Me.RightClickDetails.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.UltraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraTabControl1.ResumeLayout(False)
        CType(Me.UltraExplorerBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExplorerBar1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGoTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuShowLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHideLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupBy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupProduct As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGroupAssigned As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGroupNone As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackgroundWorkerDetails As System.ComponentModel.BackgroundWorker
    Friend WithEvents RightClickDetails As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRefreshDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEditDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgFolderList As System.Windows.Forms.ImageList
    Friend WithEvents tvwTreeview As System.Windows.Forms.TreeView
    Friend WithEvents lvwSupportCases As System.Windows.Forms.ListView
    Friend WithEvents txtResolution As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents txtWorkaround As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents lblWorkaround As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdAssignTo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltraTabControl1 As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDescription As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraExplorerBar1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
    Friend WithEvents UltraExplorerBarContainerControl1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cmdAssign As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdDelete As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdEdit As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAdd As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdRefresh As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraExplorerBarContainerControl2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents lblTotalSelected As System.Windows.Forms.Label
    Friend WithEvents lblTotalItems As System.Windows.Forms.Label
    Friend WithEvents UltraExplorerBarContainerControl3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents cmdGoTo As System.Windows.Forms.LinkLabel
End Class
