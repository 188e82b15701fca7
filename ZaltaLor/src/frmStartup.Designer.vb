<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStartup))
        Me.UltraExpandableGroupBox1 = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel1 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.lblContacts = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblAccounts = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblOpps = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblLeads = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblmyAccounts = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblmyContacts = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblmyOpps = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.lblmyLeads = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CalendarInfoShare = New Infragistics.Win.UltraWinSchedule.UltraCalendarInfo(Me.components)
        Me.CalendarLook = New Infragistics.Win.UltraWinSchedule.UltraCalendarLook(Me.components)
        Me.UltraDayView1 = New Infragistics.Win.UltraWinSchedule.UltraDayView
        Me.CalendarMonthSmall = New Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
        Me.cmdAddAccount = New System.Windows.Forms.LinkLabel
        Me.cmdAddContacts = New System.Windows.Forms.LinkLabel
        Me.cmdAddLead = New System.Windows.Forms.LinkLabel
        Me.UltraExpandableGroupBox2 = New Infragistics.Win.Misc.UltraExpandableGroupBox
        Me.UltraExpandableGroupBoxPanel2 = New Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
        Me.lblSearch = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.cmdAddActivity = New System.Windows.Forms.LinkLabel
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox1.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel1.SuspendLayout()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalendarMonthSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraExpandableGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UltraExpandableGroupBox2.SuspendLayout()
        Me.UltraExpandableGroupBoxPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraExpandableGroupBox1
        '
        Me.UltraExpandableGroupBox1.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Me.UltraExpandableGroupBox1.Controls.Add(Me.UltraExpandableGroupBoxPanel1)
        Me.UltraExpandableGroupBox1.ExpandedSize = New System.Drawing.Size(196, 132)
        Me.UltraExpandableGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.UltraExpandableGroupBox1.Name = "UltraExpandableGroupBox1"
        Me.UltraExpandableGroupBox1.Size = New System.Drawing.Size(305, 207)
        Me.UltraExpandableGroupBox1.TabIndex = 0
        Me.UltraExpandableGroupBox1.Text = "Key Metrics"
        Me.UltraExpandableGroupBox1.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'UltraExpandableGroupBoxPanel1
        '
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblContacts)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblAccounts)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblOpps)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblLeads)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblmyAccounts)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblmyContacts)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblmyOpps)
        Me.UltraExpandableGroupBoxPanel1.Controls.Add(Me.lblmyLeads)
        Me.UltraExpandableGroupBoxPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel1.Location = New System.Drawing.Point(3, 20)
        Me.UltraExpandableGroupBoxPanel1.Name = "UltraExpandableGroupBoxPanel1"
        Me.UltraExpandableGroupBoxPanel1.Size = New System.Drawing.Size(299, 184)
        Me.UltraExpandableGroupBoxPanel1.TabIndex = 0
        '
        'lblContacts
        '
        Appearance1.BackColor = System.Drawing.Color.Transparent
        Appearance1.FontData.BoldAsString = "True"
        Me.lblContacts.Appearance = Appearance1
        Me.lblContacts.AutoSize = True
        Me.lblContacts.Location = New System.Drawing.Point(223, 143)
        Me.lblContacts.Name = "lblContacts"
        Me.lblContacts.Size = New System.Drawing.Size(11, 13)
        Me.lblContacts.TabIndex = 11
        Me.lblContacts.TabStop = True
        Me.lblContacts.Value = "0"
        '
        'lblAccounts
        '
        Appearance2.BackColor = System.Drawing.Color.Transparent
        Appearance2.FontData.BoldAsString = "True"
        Me.lblAccounts.Appearance = Appearance2
        Me.lblAccounts.AutoSize = True
        Me.lblAccounts.Location = New System.Drawing.Point(223, 100)
        Me.lblAccounts.Name = "lblAccounts"
        Me.lblAccounts.Size = New System.Drawing.Size(11, 13)
        Me.lblAccounts.TabIndex = 10
        Me.lblAccounts.TabStop = True
        Me.lblAccounts.Value = "0"
        '
        'lblOpps
        '
        Appearance3.BackColor = System.Drawing.Color.Transparent
        Appearance3.FontData.BoldAsString = "True"
        Me.lblOpps.Appearance = Appearance3
        Me.lblOpps.AutoSize = True
        Me.lblOpps.Location = New System.Drawing.Point(223, 61)
        Me.lblOpps.Name = "lblOpps"
        Me.lblOpps.Size = New System.Drawing.Size(11, 13)
        Me.lblOpps.TabIndex = 9
        Me.lblOpps.TabStop = True
        Me.lblOpps.Value = "0"
        '
        'lblLeads
        '
        Appearance4.BackColor = System.Drawing.Color.Transparent
        Appearance4.FontData.BoldAsString = "True"
        Me.lblLeads.Appearance = Appearance4
        Me.lblLeads.AutoSize = True
        Me.lblLeads.Location = New System.Drawing.Point(223, 22)
        Me.lblLeads.Name = "lblLeads"
        Me.lblLeads.Size = New System.Drawing.Size(11, 13)
        Me.lblLeads.TabIndex = 8
        Me.lblLeads.TabStop = True
        Me.lblLeads.Value = "0"
        '
        'lblmyAccounts
        '
        Appearance5.BackColor = System.Drawing.Color.Transparent
        Me.lblmyAccounts.Appearance = Appearance5
        Me.lblmyAccounts.AutoSize = True
        Me.lblmyAccounts.Location = New System.Drawing.Point(23, 100)
        Me.lblmyAccounts.Name = "lblmyAccounts"
        Me.lblmyAccounts.Size = New System.Drawing.Size(66, 13)
        Me.lblmyAccounts.TabIndex = 7
        Me.lblmyAccounts.TabStop = True
        Me.lblmyAccounts.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Html
        Me.lblmyAccounts.Value = "My Accounts"
        '
        'lblmyContacts
        '
        Appearance6.BackColor = System.Drawing.Color.Transparent
        Me.lblmyContacts.Appearance = Appearance6
        Me.lblmyContacts.AutoSize = True
        Me.lblmyContacts.Location = New System.Drawing.Point(23, 143)
        Me.lblmyContacts.Name = "lblmyContacts"
        Me.lblmyContacts.Size = New System.Drawing.Size(63, 13)
        Me.lblmyContacts.TabIndex = 6
        Me.lblmyContacts.TabStop = True
        Me.lblmyContacts.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Html
        Me.lblmyContacts.Value = "My Contacts"
        '
        'lblmyOpps
        '
        Appearance7.BackColor = System.Drawing.Color.Transparent
        Me.lblmyOpps.Appearance = Appearance7
        Me.lblmyOpps.AutoSize = True
        Me.lblmyOpps.Location = New System.Drawing.Point(23, 61)
        Me.lblmyOpps.Name = "lblmyOpps"
        Me.lblmyOpps.Size = New System.Drawing.Size(83, 13)
        Me.lblmyOpps.TabIndex = 1
        Me.lblmyOpps.TabStop = True
        Me.lblmyOpps.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Html
        Me.lblmyOpps.Value = "My Opportunities"
        '
        'lblmyLeads
        '
        Appearance8.BackColor = System.Drawing.Color.Transparent
        Me.lblmyLeads.Appearance = Appearance8
        Me.lblmyLeads.AutoSize = True
        Me.lblmyLeads.Location = New System.Drawing.Point(23, 22)
        Me.lblmyLeads.Name = "lblmyLeads"
        Me.lblmyLeads.Size = New System.Drawing.Size(50, 13)
        Me.lblmyLeads.TabIndex = 0
        Me.lblmyLeads.TabStop = True
        Me.lblmyLeads.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Html
        Me.lblmyLeads.Value = "My Leads"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1600
        '
        'CalendarInfoShare
        '
        '
        'CalendarInfoShare.DataBindingsForAppointments
        '
        Me.CalendarInfoShare.DataBindingsForAppointments.BindingContextControl = Me
        Me.CalendarInfoShare.DataBindingsForOwners.BindingContextControl = Me
        Me.CalendarInfoShare.SaveSettingsCategories = Infragistics.Win.UltraWinSchedule.CalendarInfoCategories.None
        '
        'CalendarLook
        '
        Me.CalendarLook.SaveSettingsInfoCategories = Infragistics.Win.UltraWinSchedule.CalendarLookCategories.None
        Me.CalendarLook.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.OutlookGroupBy
        '
        'UltraDayView1
        '
        Me.UltraDayView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UltraDayView1.CalendarInfo = Me.CalendarInfoShare
        Me.UltraDayView1.CalendarLook = Me.CalendarLook
        Me.UltraDayView1.Location = New System.Drawing.Point(554, 12)
        Me.UltraDayView1.Name = "UltraDayView1"
        Me.UltraDayView1.ShowClickToAddIndicator = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraDayView1.Size = New System.Drawing.Size(487, 709)
        Me.UltraDayView1.TabIndex = 1
        Me.UltraDayView1.Text = "UltraDayView1"
        Me.UltraDayView1.TimeSlotInterval = Infragistics.Win.UltraWinSchedule.TimeSlotInterval.ThirtyMinutes
        '
        'CalendarMonthSmall
        '
        Me.CalendarMonthSmall.BackColor = System.Drawing.SystemColors.Window
        Me.CalendarMonthSmall.CalendarInfo = Me.CalendarInfoShare
        Me.CalendarMonthSmall.CalendarLook = Me.CalendarLook
        Me.CalendarMonthSmall.Location = New System.Drawing.Point(406, 14)
        Me.CalendarMonthSmall.MonthDimensions = New System.Drawing.Size(1, 3)
        Me.CalendarMonthSmall.Name = "CalendarMonthSmall"
        Me.CalendarMonthSmall.Size = New System.Drawing.Size(142, 372)
        Me.CalendarMonthSmall.TabIndex = 2
        '
        'cmdAddAccount
        '
        Me.cmdAddAccount.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddAccount.Image = CType(resources.GetObject("cmdAddAccount.Image"), System.Drawing.Image)
        Me.cmdAddAccount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddAccount.Location = New System.Drawing.Point(12, 360)
        Me.cmdAddAccount.Name = "cmdAddAccount"
        Me.cmdAddAccount.Size = New System.Drawing.Size(141, 26)
        Me.cmdAddAccount.TabIndex = 7
        Me.cmdAddAccount.TabStop = True
        Me.cmdAddAccount.Text = "Add Account"
        Me.cmdAddAccount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAddContacts
        '
        Me.cmdAddContacts.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddContacts.Image = CType(resources.GetObject("cmdAddContacts.Image"), System.Drawing.Image)
        Me.cmdAddContacts.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddContacts.Location = New System.Drawing.Point(12, 386)
        Me.cmdAddContacts.Name = "cmdAddContacts"
        Me.cmdAddContacts.Size = New System.Drawing.Size(141, 26)
        Me.cmdAddContacts.TabIndex = 8
        Me.cmdAddContacts.TabStop = True
        Me.cmdAddContacts.Text = "Add Contact"
        Me.cmdAddContacts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAddLead
        '
        Me.cmdAddLead.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddLead.Image = CType(resources.GetObject("cmdAddLead.Image"), System.Drawing.Image)
        Me.cmdAddLead.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddLead.Location = New System.Drawing.Point(12, 429)
        Me.cmdAddLead.Name = "cmdAddLead"
        Me.cmdAddLead.Size = New System.Drawing.Size(152, 26)
        Me.cmdAddLead.TabIndex = 9
        Me.cmdAddLead.TabStop = True
        Me.cmdAddLead.Text = "Add Sales Lead"
        Me.cmdAddLead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraExpandableGroupBox2
        '
        Me.UltraExpandableGroupBox2.CaptionAlignment = Infragistics.Win.Misc.GroupBoxCaptionAlignment.Near
        Me.UltraExpandableGroupBox2.Controls.Add(Me.UltraExpandableGroupBoxPanel2)
        Me.UltraExpandableGroupBox2.ExpandedSize = New System.Drawing.Size(196, 132)
        Me.UltraExpandableGroupBox2.Location = New System.Drawing.Point(12, 225)
        Me.UltraExpandableGroupBox2.Name = "UltraExpandableGroupBox2"
        Me.UltraExpandableGroupBox2.Size = New System.Drawing.Size(305, 117)
        Me.UltraExpandableGroupBox2.TabIndex = 10
        Me.UltraExpandableGroupBox2.Text = "Search"
        Me.UltraExpandableGroupBox2.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.VisualStudio2005
        '
        'UltraExpandableGroupBoxPanel2
        '
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.lblSearch)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.txtSearch)
        Me.UltraExpandableGroupBoxPanel2.Controls.Add(Me.cboSearch)
        Me.UltraExpandableGroupBoxPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UltraExpandableGroupBoxPanel2.Location = New System.Drawing.Point(3, 20)
        Me.UltraExpandableGroupBoxPanel2.Name = "UltraExpandableGroupBoxPanel2"
        Me.UltraExpandableGroupBoxPanel2.Size = New System.Drawing.Size(299, 94)
        Me.UltraExpandableGroupBoxPanel2.TabIndex = 0
        '
        'lblSearch
        '
        Appearance9.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.Appearance = Appearance9
        Me.lblSearch.Location = New System.Drawing.Point(252, 55)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(25, 18)
        Me.lblSearch.TabIndex = 2
        Me.lblSearch.TabStop = True
        Me.lblSearch.TreatValueAs = Infragistics.Win.FormattedLinkLabel.TreatValueAs.Html
        Me.lblSearch.Value = "GO"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(7, 53)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(227, 20)
        Me.txtSearch.TabIndex = 1
        '
        'cboSearch
        '
        Me.cboSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Items.AddRange(New Object() {"Accounts", "Contacts", "Leads", "Opportunities", "Activities"})
        Me.cboSearch.Location = New System.Drawing.Point(7, 16)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(155, 21)
        Me.cboSearch.TabIndex = 0
        '
        'cmdAddActivity
        '
        Me.cmdAddActivity.BackColor = System.Drawing.Color.Transparent
        Me.cmdAddActivity.Image = CType(resources.GetObject("cmdAddActivity.Image"), System.Drawing.Image)
        Me.cmdAddActivity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAddActivity.Location = New System.Drawing.Point(12, 455)
        Me.cmdAddActivity.Name = "cmdAddActivity"
        Me.cmdAddActivity.Size = New System.Drawing.Size(141, 26)
        Me.cmdAddActivity.TabIndex = 11
        Me.cmdAddActivity.TabStop = True
        Me.cmdAddActivity.Text = "Add Activity"
        Me.cmdAddActivity.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1053, 733)
        Me.Controls.Add(Me.cmdAddActivity)
        Me.Controls.Add(Me.UltraExpandableGroupBox2)
        Me.Controls.Add(Me.cmdAddLead)
        Me.Controls.Add(Me.cmdAddContacts)
        Me.Controls.Add(Me.cmdAddAccount)
        Me.Controls.Add(Me.CalendarMonthSmall)
        Me.Controls.Add(Me.UltraDayView1)
        Me.Controls.Add(Me.UltraExpandableGroupBox1)
        Me.Name = "frmStartup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gettng Started"
        CType(Me.UltraExpandableGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel1.PerformLayout()
        CType(Me.UltraDayView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalendarMonthSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraExpandableGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UltraExpandableGroupBox2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.ResumeLayout(False)
        Me.UltraExpandableGroupBoxPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraExpandableGroupBox1 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel1 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents lblmyOpps As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents lblmyLeads As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents lblmyContacts As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CalendarInfoShare As Infragistics.Win.UltraWinSchedule.UltraCalendarInfo
    Friend WithEvents CalendarLook As Infragistics.Win.UltraWinSchedule.UltraCalendarLook
    Friend WithEvents UltraDayView1 As Infragistics.Win.UltraWinSchedule.UltraDayView
    Friend WithEvents CalendarMonthSmall As Infragistics.Win.UltraWinSchedule.UltraMonthViewMulti
    Friend WithEvents cmdAddAccount As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddContacts As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdAddLead As System.Windows.Forms.LinkLabel
    Friend WithEvents UltraExpandableGroupBox2 As Infragistics.Win.Misc.UltraExpandableGroupBox
    Friend WithEvents UltraExpandableGroupBoxPanel2 As Infragistics.Win.Misc.UltraExpandableGroupBoxPanel
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents lblSearch As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblmyAccounts As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents lblContacts As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents lblAccounts As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents lblOpps As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents lblLeads As Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel
    Friend WithEvents cmdAddActivity As System.Windows.Forms.LinkLabel
End Class
