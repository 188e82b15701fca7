<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSupportCaseEdit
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
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.lblSummary = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.lblStatusName = New System.Windows.Forms.Label
        Me.cboStatus = New System.Windows.Forms.ComboBox
        Me.lblProduct = New System.Windows.Forms.Label
        Me.cboProduct = New System.Windows.Forms.ComboBox
        Me.lblAssignedTo = New System.Windows.Forms.Label
        Me.cboAssignedTo = New System.Windows.Forms.ComboBox
        Me.lblFoundBy = New System.Windows.Forms.Label
        Me.cboFoundBy = New System.Windows.Forms.ComboBox
        Me.lblEnteredBy = New System.Windows.Forms.Label
        Me.cboEnteredBy = New System.Windows.Forms.ComboBox
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.pgDescription = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtDescription = New RichTextBoxExtended.RichTextBoxExtended
        Me.pgReproduce = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtReproduce = New RichTextBoxExtended.RichTextBoxExtended
        Me.pgWorkaround = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtWorkaround = New RichTextBoxExtended.RichTextBoxExtended
        Me.pgResolution = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtResolution = New RichTextBoxExtended.RichTextBoxExtended
        Me.pgAccounts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwAccounts = New System.Windows.Forms.ListView
        Me.cmdLinkAccount = New System.Windows.Forms.Button
        Me.pgContacts = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwContacts = New System.Windows.Forms.ListView
        Me.cmdLinkContact = New System.Windows.Forms.Button
        Me.pgCustomFields = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pgHistory = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwHistory = New System.Windows.Forms.ListView
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        Me.pgDescription.SuspendLayout()
        Me.pgReproduce.SuspendLayout()
        Me.pgWorkaround.SuspendLayout()
        Me.pgResolution.SuspendLayout()
        Me.pgAccounts.SuspendLayout()
        Me.pgContacts.SuspendLayout()
        Me.pgCustomFields.SuspendLayout()
        Me.pgHistory.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSummary
        '
        Me.lblSummary.AutoSize = True
        Me.lblSummary.Location = New System.Drawing.Point(12, 15)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.TabIndex = 0
        Me.lblSummary.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Location = New System.Drawing.Point(100, 12)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(548, 20)
        Me.txtSummary.TabIndex = 1
        '
        'lblStatusName
        '
        Me.lblStatusName.AutoSize = True
        Me.lblStatusName.Location = New System.Drawing.Point(12, 45)
        Me.lblStatusName.Name = "lblStatusName"
        Me.lblStatusName.TabIndex = 2
        Me.lblStatusName.Text = "Status:"
        '
        'cboStatus
        '
        Me.cboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStatus.FormattingEnabled = True
        Me.cboStatus.Location = New System.Drawing.Point(100, 42)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Size = New System.Drawing.Size(200, 21)
        Me.cboStatus.TabIndex = 3
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(340, 45)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.TabIndex = 4
        Me.lblProduct.Text = "Product:"
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProduct.FormattingEnabled = True
        Me.cboProduct.Location = New System.Drawing.Point(430, 42)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(218, 21)
        Me.cboProduct.TabIndex = 5
        '
        'lblAssignedTo
        '
        Me.lblAssignedTo.AutoSize = True
        Me.lblAssignedTo.Location = New System.Drawing.Point(12, 75)
        Me.lblAssignedTo.Name = "lblAssignedTo"
        Me.lblAssignedTo.TabIndex = 6
        Me.lblAssignedTo.Text = "Assigned To:"
        '
        'cboAssignedTo
        '
        Me.cboAssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssignedTo.FormattingEnabled = True
        Me.cboAssignedTo.Location = New System.Drawing.Point(100, 72)
        Me.cboAssignedTo.Name = "cboAssignedTo"
        Me.cboAssignedTo.Size = New System.Drawing.Size(200, 21)
        Me.cboAssignedTo.TabIndex = 7
        '
        'lblFoundBy
        '
        Me.lblFoundBy.AutoSize = True
        Me.lblFoundBy.Location = New System.Drawing.Point(340, 75)
        Me.lblFoundBy.Name = "lblFoundBy"
        Me.lblFoundBy.TabIndex = 8
        Me.lblFoundBy.Text = "Found By:"
        '
        'cboFoundBy
        '
        Me.cboFoundBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFoundBy.FormattingEnabled = True
        Me.cboFoundBy.Location = New System.Drawing.Point(430, 72)
        Me.cboFoundBy.Name = "cboFoundBy"
        Me.cboFoundBy.Size = New System.Drawing.Size(218, 21)
        Me.cboFoundBy.TabIndex = 9
        '
        'lblEnteredBy
        '
        Me.lblEnteredBy.AutoSize = True
        Me.lblEnteredBy.Location = New System.Drawing.Point(12, 105)
        Me.lblEnteredBy.Name = "lblEnteredBy"
        Me.lblEnteredBy.TabIndex = 10
        Me.lblEnteredBy.Text = "Entered By:"
        '
        'cboEnteredBy
        '
        Me.cboEnteredBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnteredBy.FormattingEnabled = True
        Me.cboEnteredBy.Location = New System.Drawing.Point(100, 102)
        Me.cboEnteredBy.Name = "cboEnteredBy"
        Me.cboEnteredBy.Size = New System.Drawing.Size(200, 21)
        Me.cboEnteredBy.TabIndex = 11
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.pgDescription)
        Me.tabDetail.Controls.Add(Me.pgReproduce)
        Me.tabDetail.Controls.Add(Me.pgWorkaround)
        Me.tabDetail.Controls.Add(Me.pgResolution)
        Me.tabDetail.Controls.Add(Me.pgAccounts)
        Me.tabDetail.Controls.Add(Me.pgContacts)
        Me.tabDetail.Controls.Add(Me.pgCustomFields)
        Me.tabDetail.Controls.Add(Me.pgHistory)
        UltraTab1.TabPage = Me.pgDescription
        UltraTab1.Text = "Description"
        UltraTab2.TabPage = Me.pgReproduce
        UltraTab2.Text = "Steps To Reproduce"
        UltraTab3.TabPage = Me.pgWorkaround
        UltraTab3.Text = "Workaround"
        UltraTab4.TabPage = Me.pgResolution
        UltraTab4.Text = "Resolution"
        UltraTab5.TabPage = Me.pgAccounts
        UltraTab5.Text = "Accounts"
        UltraTab6.TabPage = Me.pgContacts
        UltraTab6.Text = "Contacts"
        UltraTab7.TabPage = Me.pgCustomFields
        UltraTab7.Text = "Custom Fields"
        UltraTab8.TabPage = Me.pgHistory
        UltraTab8.Text = "History"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8})
        Me.tabDetail.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tabDetail.Location = New System.Drawing.Point(12, 135)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Size = New System.Drawing.Size(636, 300)
        Me.tabDetail.TabIndex = 12
        '
        'pgDescription
        '
        Me.pgDescription.Controls.Add(Me.txtDescription)
        Me.pgDescription.Name = "pgDescription"
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDescription.ShowFormattingToolbar = False
        Me.txtDescription.Location = New System.Drawing.Point(6, 6)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(612, 262)
        Me.txtDescription.TabIndex = 0
        '
        'pgReproduce
        '
        Me.pgReproduce.Controls.Add(Me.txtReproduce)
        Me.pgReproduce.Name = "pgReproduce"
        '
        'txtReproduce
        '
        Me.txtReproduce.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtReproduce.ShowFormattingToolbar = False
        Me.txtReproduce.Location = New System.Drawing.Point(6, 6)
        Me.txtReproduce.Name = "txtReproduce"
        Me.txtReproduce.Size = New System.Drawing.Size(612, 262)
        Me.txtReproduce.TabIndex = 0
        '
        'pgWorkaround
        '
        Me.pgWorkaround.Controls.Add(Me.txtWorkaround)
        Me.pgWorkaround.Name = "pgWorkaround"
        '
        'txtWorkaround
        '
        Me.txtWorkaround.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtWorkaround.ShowFormattingToolbar = False
        Me.txtWorkaround.Location = New System.Drawing.Point(6, 6)
        Me.txtWorkaround.Name = "txtWorkaround"
        Me.txtWorkaround.Size = New System.Drawing.Size(612, 262)
        Me.txtWorkaround.TabIndex = 0
        '
        'pgResolution
        '
        Me.pgResolution.Controls.Add(Me.txtResolution)
        Me.pgResolution.Name = "pgResolution"
        '
        'txtResolution
        '
        Me.txtResolution.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtResolution.ShowFormattingToolbar = False
        Me.txtResolution.Location = New System.Drawing.Point(6, 6)
        Me.txtResolution.Name = "txtResolution"
        Me.txtResolution.Size = New System.Drawing.Size(612, 262)
        Me.txtResolution.TabIndex = 0
        '
        'pgAccounts
        '
        Me.pgAccounts.Controls.Add(Me.cmdLinkAccount)
        Me.pgAccounts.Controls.Add(Me.lvwAccounts)
        Me.pgAccounts.Name = "pgAccounts"
        '
        'lvwAccounts
        '
        Me.lvwAccounts.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lvwAccounts.FullRowSelect = True
        Me.lvwAccounts.HideSelection = False
        Me.lvwAccounts.UseCompatibleStateImageBehavior = False
        Me.lvwAccounts.View = System.Windows.Forms.View.Details
        Me.lvwAccounts.Location = New System.Drawing.Point(6, 6)
        Me.lvwAccounts.Name = "lvwAccounts"
        Me.lvwAccounts.Size = New System.Drawing.Size(612, 230)
        Me.lvwAccounts.TabIndex = 0
        '
        'cmdLinkAccount
        '
        Me.cmdLinkAccount.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdLinkAccount.UseVisualStyleBackColor = True
        Me.cmdLinkAccount.Location = New System.Drawing.Point(518, 242)
        Me.cmdLinkAccount.Name = "cmdLinkAccount"
        Me.cmdLinkAccount.Size = New System.Drawing.Size(100, 24)
        Me.cmdLinkAccount.TabIndex = 1
        Me.cmdLinkAccount.Text = "Link Account"
        '
        'pgContacts
        '
        Me.pgContacts.Controls.Add(Me.cmdLinkContact)
        Me.pgContacts.Controls.Add(Me.lvwContacts)
        Me.pgContacts.Name = "pgContacts"
        '
        'lvwContacts
        '
        Me.lvwContacts.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lvwContacts.FullRowSelect = True
        Me.lvwContacts.HideSelection = False
        Me.lvwContacts.UseCompatibleStateImageBehavior = False
        Me.lvwContacts.View = System.Windows.Forms.View.Details
        Me.lvwContacts.Location = New System.Drawing.Point(6, 6)
        Me.lvwContacts.Name = "lvwContacts"
        Me.lvwContacts.Size = New System.Drawing.Size(612, 230)
        Me.lvwContacts.TabIndex = 0
        '
        'cmdLinkContact
        '
        Me.cmdLinkContact.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdLinkContact.UseVisualStyleBackColor = True
        Me.cmdLinkContact.Location = New System.Drawing.Point(518, 242)
        Me.cmdLinkContact.Name = "cmdLinkContact"
        Me.cmdLinkContact.Size = New System.Drawing.Size(100, 24)
        Me.cmdLinkContact.TabIndex = 1
        Me.cmdLinkContact.Text = "Link Contact"
        '
        'pgCustomFields
        '
        Me.pgCustomFields.Name = "pgCustomFields"
        '
        'pgHistory
        '
        Me.pgHistory.Controls.Add(Me.lvwHistory)
        Me.pgHistory.Name = "pgHistory"
        '
        'lvwHistory
        '
        Me.lvwHistory.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lvwHistory.FullRowSelect = True
        Me.lvwHistory.HideSelection = False
        Me.lvwHistory.UseCompatibleStateImageBehavior = False
        Me.lvwHistory.View = System.Windows.Forms.View.Details
        Me.lvwHistory.Location = New System.Drawing.Point(6, 6)
        Me.lvwHistory.Name = "lvwHistory"
        Me.lvwHistory.Size = New System.Drawing.Size(612, 262)
        Me.lvwHistory.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblStatus.Location = New System.Drawing.Point(12, 450)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(450, 30)
        Me.lblStatus.TabIndex = 13
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Location = New System.Drawing.Point(480, 484)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(80, 24)
        Me.cmdUpdate.TabIndex = 14
        Me.cmdUpdate.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(568, 484)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "&Close"
        '
        'frmSupportCaseEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 520)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.tabDetail)
        Me.Controls.Add(Me.cboEnteredBy)
        Me.Controls.Add(Me.lblEnteredBy)
        Me.Controls.Add(Me.cboFoundBy)
        Me.Controls.Add(Me.lblFoundBy)
        Me.Controls.Add(Me.cboAssignedTo)
        Me.Controls.Add(Me.lblAssignedTo)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.lblProduct)
        Me.Controls.Add(Me.cboStatus)
        Me.Controls.Add(Me.lblStatusName)
        Me.Controls.Add(Me.txtSummary)
        Me.Controls.Add(Me.lblSummary)
        Me.Name = "frmSupportCaseEdit"
        Me.Text = "Support Case"
        Me.pgHistory.ResumeLayout(False)
        Me.pgHistory.PerformLayout()
        Me.pgCustomFields.ResumeLayout(False)
        Me.pgCustomFields.PerformLayout()
        Me.pgContacts.ResumeLayout(False)
        Me.pgContacts.PerformLayout()
        Me.pgAccounts.ResumeLayout(False)
        Me.pgAccounts.PerformLayout()
        Me.pgResolution.ResumeLayout(False)
        Me.pgResolution.PerformLayout()
        Me.pgWorkaround.ResumeLayout(False)
        Me.pgWorkaround.PerformLayout()
        Me.pgReproduce.ResumeLayout(False)
        Me.pgReproduce.PerformLayout()
        Me.pgDescription.ResumeLayout(False)
        Me.pgDescription.PerformLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents lblStatusName As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents cboProduct As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignedTo As System.Windows.Forms.Label
    Friend WithEvents cboAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents lblFoundBy As System.Windows.Forms.Label
    Friend WithEvents cboFoundBy As System.Windows.Forms.ComboBox
    Friend WithEvents lblEnteredBy As System.Windows.Forms.Label
    Friend WithEvents cboEnteredBy As System.Windows.Forms.ComboBox
    Friend WithEvents tabDetail As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents pgDescription As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtDescription As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents pgReproduce As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtReproduce As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents pgWorkaround As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtWorkaround As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents pgResolution As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents txtResolution As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents pgAccounts As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lvwAccounts As System.Windows.Forms.ListView
    Friend WithEvents cmdLinkAccount As System.Windows.Forms.Button
    Friend WithEvents pgContacts As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lvwContacts As System.Windows.Forms.ListView
    Friend WithEvents cmdLinkContact As System.Windows.Forms.Button
    Friend WithEvents pgCustomFields As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgHistory As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents lvwHistory As System.Windows.Forms.ListView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
