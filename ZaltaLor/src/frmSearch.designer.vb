Partial Class frmSearch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab9 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab10 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblToDoNone = New System.Windows.Forms.LinkLabel
        Me.lblToDoAll = New System.Windows.Forms.LinkLabel
        Me.chkTODOSummary = New System.Windows.Forms.CheckBox
        Me.chkTODODesc = New System.Windows.Forms.CheckBox
        Me.chkTODOImportance = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblActNone = New System.Windows.Forms.LinkLabel
        Me.lblActAll = New System.Windows.Forms.LinkLabel
        Me.chkACTType = New System.Windows.Forms.CheckBox
        Me.chkACTDesc = New System.Windows.Forms.CheckBox
        Me.chkACTRef = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkLEADState = New System.Windows.Forms.CheckBox
        Me.chkLEADAddress = New System.Windows.Forms.CheckBox
        Me.chkLEADName = New System.Windows.Forms.CheckBox
        Me.chkLEADZip = New System.Windows.Forms.CheckBox
        Me.chkLEADContact = New System.Windows.Forms.CheckBox
        Me.lblLEADNone = New System.Windows.Forms.LinkLabel
        Me.chkLEADEMail = New System.Windows.Forms.CheckBox
        Me.lblLEADAll = New System.Windows.Forms.LinkLabel
        Me.chkLEADCountry = New System.Windows.Forms.CheckBox
        Me.chkLEADNotes = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkOPPState = New System.Windows.Forms.CheckBox
        Me.chkOPPNotes = New System.Windows.Forms.CheckBox
        Me.chkOPPAddress = New System.Windows.Forms.CheckBox
        Me.chkOPPName = New System.Windows.Forms.CheckBox
        Me.chkOPPZip = New System.Windows.Forms.CheckBox
        Me.chkOPPContact = New System.Windows.Forms.CheckBox
        Me.lblOppNone = New System.Windows.Forms.LinkLabel
        Me.chkOPPEMail = New System.Windows.Forms.CheckBox
        Me.lblOppAll = New System.Windows.Forms.LinkLabel
        Me.chkOPPStatus = New System.Windows.Forms.CheckBox
        Me.chkOPPCountry = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkACCBussState = New System.Windows.Forms.CheckBox
        Me.chkACCShipAddress = New System.Windows.Forms.CheckBox
        Me.chkACCAddress = New System.Windows.Forms.CheckBox
        Me.chkACCShipZip = New System.Windows.Forms.CheckBox
        Me.chkACCName = New System.Windows.Forms.CheckBox
        Me.chkACCEMail = New System.Windows.Forms.CheckBox
        Me.chkACCZip = New System.Windows.Forms.CheckBox
        Me.chkACCCat = New System.Windows.Forms.CheckBox
        Me.lblAccNone = New System.Windows.Forms.LinkLabel
        Me.chkACCTown = New System.Windows.Forms.CheckBox
        Me.lblAccAll = New System.Windows.Forms.LinkLabel
        Me.chkACCBussArea = New System.Windows.Forms.CheckBox
        Me.chkACCProducts = New System.Windows.Forms.CheckBox
        Me.chkACCCountry = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkCONState = New System.Windows.Forms.CheckBox
        Me.chkCONAddress = New System.Windows.Forms.CheckBox
        Me.chkCONZip = New System.Windows.Forms.CheckBox
        Me.chkCONFirstname = New System.Windows.Forms.CheckBox
        Me.lblConNone = New System.Windows.Forms.LinkLabel
        Me.chkCONLastname = New System.Windows.Forms.CheckBox
        Me.lblConAll = New System.Windows.Forms.LinkLabel
        Me.chkCONEMail = New System.Windows.Forms.CheckBox
        Me.chkCONNotes = New System.Windows.Forms.CheckBox
        Me.chkCONAccount = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblProNone = New System.Windows.Forms.LinkLabel
        Me.chkPRODesc = New System.Windows.Forms.CheckBox
        Me.lblProAll = New System.Windows.Forms.LinkLabel
        Me.chkPROName = New System.Windows.Forms.CheckBox
        Me.chkPROurl = New System.Windows.Forms.CheckBox
        Me.chkPRONotes = New System.Windows.Forms.CheckBox
        Me.chkPROCompany = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblCaseNone = New System.Windows.Forms.LinkLabel
        Me.chkSCwork = New System.Windows.Forms.CheckBox
        Me.lblCaseAll = New System.Windows.Forms.LinkLabel
        Me.chkSCSummary = New System.Windows.Forms.CheckBox
        Me.chkSCStatus = New System.Windows.Forms.CheckBox
        Me.chkSCdesc = New System.Windows.Forms.CheckBox
        Me.chkSCProduct = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl9 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblKBNone = New System.Windows.Forms.LinkLabel
        Me.lblKBAll = New System.Windows.Forms.LinkLabel
        Me.chkKBNumber = New System.Windows.Forms.CheckBox
        Me.chkKBdesc = New System.Windows.Forms.CheckBox
        Me.chkKBProduct = New System.Windows.Forms.CheckBox
        Me.chkKBurl = New System.Windows.Forms.CheckBox
        Me.chkKBTitle = New System.Windows.Forms.CheckBox
        Me.UltraTabPageControl10 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lblUserNone = New System.Windows.Forms.LinkLabel
        Me.chkUSREMail = New System.Windows.Forms.CheckBox
        Me.lblUserAll = New System.Windows.Forms.LinkLabel
        Me.chkUSRFirstname = New System.Windows.Forms.CheckBox
        Me.chkUSRusername = New System.Windows.Forms.CheckBox
        Me.chkUSRLastname = New System.Windows.Forms.CheckBox
        Me.cmdQLSearch = New System.Windows.Forms.Button
        Me.lblSearch = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.lvwResults = New System.Windows.Forms.ListView
        Me.StatusBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me.tabSearchOptions = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.UltraTabPageControl1.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        Me.UltraTabPageControl8.SuspendLayout()
        Me.UltraTabPageControl9.SuspendLayout()
        Me.UltraTabPageControl10.SuspendLayout()
        CType(Me.tabSearchOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSearchOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.lblToDoNone)
        Me.UltraTabPageControl1.Controls.Add(Me.lblToDoAll)
        Me.UltraTabPageControl1.Controls.Add(Me.chkTODOSummary)
        Me.UltraTabPageControl1.Controls.Add(Me.chkTODODesc)
        Me.UltraTabPageControl1.Controls.Add(Me.chkTODOImportance)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(804, 119)
        '
        'lblToDoNone
        '
        Me.lblToDoNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDoNone.AutoSize = True
        Me.lblToDoNone.BackColor = System.Drawing.Color.Transparent
        Me.lblToDoNone.Location = New System.Drawing.Point(735, 16)
        Me.lblToDoNone.Name = "lblToDoNone"
        Me.lblToDoNone.Size = New System.Drawing.Size(66, 13)
        Me.lblToDoNone.TabIndex = 4
        Me.lblToDoNone.TabStop = True
        Me.lblToDoNone.Text = "Select None"
        '
        'lblToDoAll
        '
        Me.lblToDoAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblToDoAll.AutoSize = True
        Me.lblToDoAll.BackColor = System.Drawing.Color.Transparent
        Me.lblToDoAll.Location = New System.Drawing.Point(678, 16)
        Me.lblToDoAll.Name = "lblToDoAll"
        Me.lblToDoAll.Size = New System.Drawing.Size(51, 13)
        Me.lblToDoAll.TabIndex = 3
        Me.lblToDoAll.TabStop = True
        Me.lblToDoAll.Text = "Select All"
        '
        'chkTODOSummary
        '
        Me.chkTODOSummary.AutoSize = True
        Me.chkTODOSummary.BackColor = System.Drawing.Color.Transparent
        Me.chkTODOSummary.Location = New System.Drawing.Point(14, 15)
        Me.chkTODOSummary.Name = "chkTODOSummary"
        Me.chkTODOSummary.Size = New System.Drawing.Size(69, 17)
        Me.chkTODOSummary.TabIndex = 0
        Me.chkTODOSummary.Text = "Summary"
        Me.chkTODOSummary.UseVisualStyleBackColor = False
        '
        'chkTODODesc
        '
        Me.chkTODODesc.AutoSize = True
        Me.chkTODODesc.BackColor = System.Drawing.Color.Transparent
        Me.chkTODODesc.Location = New System.Drawing.Point(14, 61)
        Me.chkTODODesc.Name = "chkTODODesc"
        Me.chkTODODesc.Size = New System.Drawing.Size(79, 17)
        Me.chkTODODesc.TabIndex = 2
        Me.chkTODODesc.Text = "Description"
        Me.chkTODODesc.UseVisualStyleBackColor = False
        '
        'chkTODOImportance
        '
        Me.chkTODOImportance.AutoSize = True
        Me.chkTODOImportance.BackColor = System.Drawing.Color.Transparent
        Me.chkTODOImportance.Location = New System.Drawing.Point(14, 38)
        Me.chkTODOImportance.Name = "chkTODOImportance"
        Me.chkTODOImportance.Size = New System.Drawing.Size(79, 17)
        Me.chkTODOImportance.TabIndex = 1
        Me.chkTODOImportance.Text = "Importance"
        Me.chkTODOImportance.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.lblActNone)
        Me.UltraTabPageControl2.Controls.Add(Me.lblActAll)
        Me.UltraTabPageControl2.Controls.Add(Me.chkACTType)
        Me.UltraTabPageControl2.Controls.Add(Me.chkACTDesc)
        Me.UltraTabPageControl2.Controls.Add(Me.chkACTRef)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(804, 119)
        '
        'lblActNone
        '
        Me.lblActNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActNone.AutoSize = True
        Me.lblActNone.BackColor = System.Drawing.Color.Transparent
        Me.lblActNone.Location = New System.Drawing.Point(735, 16)
        Me.lblActNone.Name = "lblActNone"
        Me.lblActNone.Size = New System.Drawing.Size(66, 13)
        Me.lblActNone.TabIndex = 6
        Me.lblActNone.TabStop = True
        Me.lblActNone.Text = "Select None"
        '
        'lblActAll
        '
        Me.lblActAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblActAll.AutoSize = True
        Me.lblActAll.BackColor = System.Drawing.Color.Transparent
        Me.lblActAll.Location = New System.Drawing.Point(678, 16)
        Me.lblActAll.Name = "lblActAll"
        Me.lblActAll.Size = New System.Drawing.Size(51, 13)
        Me.lblActAll.TabIndex = 5
        Me.lblActAll.TabStop = True
        Me.lblActAll.Text = "Select All"
        '
        'chkACTType
        '
        Me.chkACTType.AutoSize = True
        Me.chkACTType.BackColor = System.Drawing.Color.Transparent
        Me.chkACTType.Location = New System.Drawing.Point(14, 15)
        Me.chkACTType.Name = "chkACTType"
        Me.chkACTType.Size = New System.Drawing.Size(50, 17)
        Me.chkACTType.TabIndex = 0
        Me.chkACTType.Text = "Type"
        Me.chkACTType.UseVisualStyleBackColor = False
        '
        'chkACTDesc
        '
        Me.chkACTDesc.AutoSize = True
        Me.chkACTDesc.BackColor = System.Drawing.Color.Transparent
        Me.chkACTDesc.Location = New System.Drawing.Point(14, 61)
        Me.chkACTDesc.Name = "chkACTDesc"
        Me.chkACTDesc.Size = New System.Drawing.Size(79, 17)
        Me.chkACTDesc.TabIndex = 2
        Me.chkACTDesc.Text = "Description"
        Me.chkACTDesc.UseVisualStyleBackColor = False
        '
        'chkACTRef
        '
        Me.chkACTRef.AutoSize = True
        Me.chkACTRef.BackColor = System.Drawing.Color.Transparent
        Me.chkACTRef.Location = New System.Drawing.Point(14, 38)
        Me.chkACTRef.Name = "chkACTRef"
        Me.chkACTRef.Size = New System.Drawing.Size(76, 17)
        Me.chkACTRef.TabIndex = 1
        Me.chkACTRef.Text = "Reference"
        Me.chkACTRef.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADState)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADAddress)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADName)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADZip)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADContact)
        Me.UltraTabPageControl3.Controls.Add(Me.lblLEADNone)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADEMail)
        Me.UltraTabPageControl3.Controls.Add(Me.lblLEADAll)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADCountry)
        Me.UltraTabPageControl3.Controls.Add(Me.chkLEADNotes)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(804, 119)
        '
        'chkLEADState
        '
        Me.chkLEADState.AutoSize = True
        Me.chkLEADState.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADState.Location = New System.Drawing.Point(262, 84)
        Me.chkLEADState.Name = "chkLEADState"
        Me.chkLEADState.Size = New System.Drawing.Size(51, 17)
        Me.chkLEADState.TabIndex = 14
        Me.chkLEADState.Text = "State"
        Me.chkLEADState.UseVisualStyleBackColor = False
        '
        'chkLEADAddress
        '
        Me.chkLEADAddress.AutoSize = True
        Me.chkLEADAddress.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADAddress.Location = New System.Drawing.Point(262, 38)
        Me.chkLEADAddress.Name = "chkLEADAddress"
        Me.chkLEADAddress.Size = New System.Drawing.Size(64, 17)
        Me.chkLEADAddress.TabIndex = 10
        Me.chkLEADAddress.Text = "Address"
        Me.chkLEADAddress.UseVisualStyleBackColor = False
        '
        'chkLEADName
        '
        Me.chkLEADName.AutoSize = True
        Me.chkLEADName.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADName.Location = New System.Drawing.Point(14, 15)
        Me.chkLEADName.Name = "chkLEADName"
        Me.chkLEADName.Size = New System.Drawing.Size(54, 17)
        Me.chkLEADName.TabIndex = 0
        Me.chkLEADName.Text = "Name"
        Me.chkLEADName.UseVisualStyleBackColor = False
        '
        'chkLEADZip
        '
        Me.chkLEADZip.AutoSize = True
        Me.chkLEADZip.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADZip.Location = New System.Drawing.Point(262, 61)
        Me.chkLEADZip.Name = "chkLEADZip"
        Me.chkLEADZip.Size = New System.Drawing.Size(69, 17)
        Me.chkLEADZip.TabIndex = 9
        Me.chkLEADZip.Text = "Zip Code"
        Me.chkLEADZip.UseVisualStyleBackColor = False
        '
        'chkLEADContact
        '
        Me.chkLEADContact.AutoSize = True
        Me.chkLEADContact.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADContact.Location = New System.Drawing.Point(14, 38)
        Me.chkLEADContact.Name = "chkLEADContact"
        Me.chkLEADContact.Size = New System.Drawing.Size(63, 17)
        Me.chkLEADContact.TabIndex = 1
        Me.chkLEADContact.Text = "Contact"
        Me.chkLEADContact.UseVisualStyleBackColor = False
        '
        'lblLEADNone
        '
        Me.lblLEADNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLEADNone.AutoSize = True
        Me.lblLEADNone.BackColor = System.Drawing.Color.Transparent
        Me.lblLEADNone.Location = New System.Drawing.Point(735, 16)
        Me.lblLEADNone.Name = "lblLEADNone"
        Me.lblLEADNone.Size = New System.Drawing.Size(66, 13)
        Me.lblLEADNone.TabIndex = 8
        Me.lblLEADNone.TabStop = True
        Me.lblLEADNone.Text = "Select None"
        '
        'chkLEADEMail
        '
        Me.chkLEADEMail.AutoSize = True
        Me.chkLEADEMail.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADEMail.Location = New System.Drawing.Point(14, 61)
        Me.chkLEADEMail.Name = "chkLEADEMail"
        Me.chkLEADEMail.Size = New System.Drawing.Size(96, 17)
        Me.chkLEADEMail.TabIndex = 2
        Me.chkLEADEMail.Text = "E-Mail Address"
        Me.chkLEADEMail.UseVisualStyleBackColor = False
        '
        'lblLEADAll
        '
        Me.lblLEADAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLEADAll.AutoSize = True
        Me.lblLEADAll.BackColor = System.Drawing.Color.Transparent
        Me.lblLEADAll.Location = New System.Drawing.Point(678, 16)
        Me.lblLEADAll.Name = "lblLEADAll"
        Me.lblLEADAll.Size = New System.Drawing.Size(51, 13)
        Me.lblLEADAll.TabIndex = 7
        Me.lblLEADAll.TabStop = True
        Me.lblLEADAll.Text = "Select All"
        '
        'chkLEADCountry
        '
        Me.chkLEADCountry.AutoSize = True
        Me.chkLEADCountry.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADCountry.Location = New System.Drawing.Point(14, 84)
        Me.chkLEADCountry.Name = "chkLEADCountry"
        Me.chkLEADCountry.Size = New System.Drawing.Size(62, 17)
        Me.chkLEADCountry.TabIndex = 3
        Me.chkLEADCountry.Text = "Country"
        Me.chkLEADCountry.UseVisualStyleBackColor = False
        '
        'chkLEADNotes
        '
        Me.chkLEADNotes.AutoSize = True
        Me.chkLEADNotes.BackColor = System.Drawing.Color.Transparent
        Me.chkLEADNotes.Location = New System.Drawing.Point(262, 15)
        Me.chkLEADNotes.Name = "chkLEADNotes"
        Me.chkLEADNotes.Size = New System.Drawing.Size(54, 17)
        Me.chkLEADNotes.TabIndex = 4
        Me.chkLEADNotes.Text = "Notes"
        Me.chkLEADNotes.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPState)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPNotes)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPAddress)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPName)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPZip)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPContact)
        Me.UltraTabPageControl4.Controls.Add(Me.lblOppNone)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPEMail)
        Me.UltraTabPageControl4.Controls.Add(Me.lblOppAll)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPStatus)
        Me.UltraTabPageControl4.Controls.Add(Me.chkOPPCountry)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(804, 119)
        '
        'chkOPPState
        '
        Me.chkOPPState.AutoSize = True
        Me.chkOPPState.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPState.Location = New System.Drawing.Point(514, 15)
        Me.chkOPPState.Name = "chkOPPState"
        Me.chkOPPState.Size = New System.Drawing.Size(51, 17)
        Me.chkOPPState.TabIndex = 13
        Me.chkOPPState.Text = "State"
        Me.chkOPPState.UseVisualStyleBackColor = False
        '
        'chkOPPNotes
        '
        Me.chkOPPNotes.AutoSize = True
        Me.chkOPPNotes.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPNotes.Location = New System.Drawing.Point(262, 38)
        Me.chkOPPNotes.Name = "chkOPPNotes"
        Me.chkOPPNotes.Size = New System.Drawing.Size(54, 17)
        Me.chkOPPNotes.TabIndex = 8
        Me.chkOPPNotes.Text = "Notes"
        Me.chkOPPNotes.UseVisualStyleBackColor = False
        '
        'chkOPPAddress
        '
        Me.chkOPPAddress.AutoSize = True
        Me.chkOPPAddress.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPAddress.Location = New System.Drawing.Point(262, 61)
        Me.chkOPPAddress.Name = "chkOPPAddress"
        Me.chkOPPAddress.Size = New System.Drawing.Size(64, 17)
        Me.chkOPPAddress.TabIndex = 12
        Me.chkOPPAddress.Text = "Address"
        Me.chkOPPAddress.UseVisualStyleBackColor = False
        '
        'chkOPPName
        '
        Me.chkOPPName.AutoSize = True
        Me.chkOPPName.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPName.Location = New System.Drawing.Point(14, 15)
        Me.chkOPPName.Name = "chkOPPName"
        Me.chkOPPName.Size = New System.Drawing.Size(54, 17)
        Me.chkOPPName.TabIndex = 3
        Me.chkOPPName.Text = "Name"
        Me.chkOPPName.UseVisualStyleBackColor = False
        '
        'chkOPPZip
        '
        Me.chkOPPZip.AutoSize = True
        Me.chkOPPZip.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPZip.Location = New System.Drawing.Point(262, 84)
        Me.chkOPPZip.Name = "chkOPPZip"
        Me.chkOPPZip.Size = New System.Drawing.Size(69, 17)
        Me.chkOPPZip.TabIndex = 11
        Me.chkOPPZip.Text = "Zip Code"
        Me.chkOPPZip.UseVisualStyleBackColor = False
        '
        'chkOPPContact
        '
        Me.chkOPPContact.AutoSize = True
        Me.chkOPPContact.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPContact.Location = New System.Drawing.Point(14, 38)
        Me.chkOPPContact.Name = "chkOPPContact"
        Me.chkOPPContact.Size = New System.Drawing.Size(63, 17)
        Me.chkOPPContact.TabIndex = 4
        Me.chkOPPContact.Text = "Contact"
        Me.chkOPPContact.UseVisualStyleBackColor = False
        '
        'lblOppNone
        '
        Me.lblOppNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOppNone.AutoSize = True
        Me.lblOppNone.BackColor = System.Drawing.Color.Transparent
        Me.lblOppNone.Location = New System.Drawing.Point(735, 16)
        Me.lblOppNone.Name = "lblOppNone"
        Me.lblOppNone.Size = New System.Drawing.Size(66, 13)
        Me.lblOppNone.TabIndex = 10
        Me.lblOppNone.TabStop = True
        Me.lblOppNone.Text = "Select None"
        '
        'chkOPPEMail
        '
        Me.chkOPPEMail.AutoSize = True
        Me.chkOPPEMail.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPEMail.Location = New System.Drawing.Point(14, 61)
        Me.chkOPPEMail.Name = "chkOPPEMail"
        Me.chkOPPEMail.Size = New System.Drawing.Size(96, 17)
        Me.chkOPPEMail.TabIndex = 5
        Me.chkOPPEMail.Text = "E-Mail Address"
        Me.chkOPPEMail.UseVisualStyleBackColor = False
        '
        'lblOppAll
        '
        Me.lblOppAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOppAll.AutoSize = True
        Me.lblOppAll.BackColor = System.Drawing.Color.Transparent
        Me.lblOppAll.Location = New System.Drawing.Point(678, 16)
        Me.lblOppAll.Name = "lblOppAll"
        Me.lblOppAll.Size = New System.Drawing.Size(51, 13)
        Me.lblOppAll.TabIndex = 9
        Me.lblOppAll.TabStop = True
        Me.lblOppAll.Text = "Select All"
        '
        'chkOPPStatus
        '
        Me.chkOPPStatus.AutoSize = True
        Me.chkOPPStatus.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPStatus.Location = New System.Drawing.Point(14, 84)
        Me.chkOPPStatus.Name = "chkOPPStatus"
        Me.chkOPPStatus.Size = New System.Drawing.Size(56, 17)
        Me.chkOPPStatus.TabIndex = 6
        Me.chkOPPStatus.Text = "Status"
        Me.chkOPPStatus.UseVisualStyleBackColor = False
        '
        'chkOPPCountry
        '
        Me.chkOPPCountry.AutoSize = True
        Me.chkOPPCountry.BackColor = System.Drawing.Color.Transparent
        Me.chkOPPCountry.Location = New System.Drawing.Point(262, 15)
        Me.chkOPPCountry.Name = "chkOPPCountry"
        Me.chkOPPCountry.Size = New System.Drawing.Size(62, 17)
        Me.chkOPPCountry.TabIndex = 7
        Me.chkOPPCountry.Text = "Country"
        Me.chkOPPCountry.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCBussState)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCShipAddress)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCAddress)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCShipZip)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCName)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCEMail)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCZip)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCCat)
        Me.UltraTabPageControl5.Controls.Add(Me.lblAccNone)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCTown)
        Me.UltraTabPageControl5.Controls.Add(Me.lblAccAll)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCBussArea)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCProducts)
        Me.UltraTabPageControl5.Controls.Add(Me.chkACCCountry)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(804, 119)
        '
        'chkACCBussState
        '
        Me.chkACCBussState.AutoSize = True
        Me.chkACCBussState.BackColor = System.Drawing.Color.Transparent
        Me.chkACCBussState.Location = New System.Drawing.Point(514, 38)
        Me.chkACCBussState.Name = "chkACCBussState"
        Me.chkACCBussState.Size = New System.Drawing.Size(96, 17)
        Me.chkACCBussState.TabIndex = 17
        Me.chkACCBussState.Text = "Business State"
        Me.chkACCBussState.UseVisualStyleBackColor = False
        '
        'chkACCShipAddress
        '
        Me.chkACCShipAddress.AutoSize = True
        Me.chkACCShipAddress.BackColor = System.Drawing.Color.Transparent
        Me.chkACCShipAddress.Location = New System.Drawing.Point(514, 61)
        Me.chkACCShipAddress.Name = "chkACCShipAddress"
        Me.chkACCShipAddress.Size = New System.Drawing.Size(111, 17)
        Me.chkACCShipAddress.TabIndex = 16
        Me.chkACCShipAddress.Text = "Shipment Address"
        Me.chkACCShipAddress.UseVisualStyleBackColor = False
        '
        'chkACCAddress
        '
        Me.chkACCAddress.AutoSize = True
        Me.chkACCAddress.BackColor = System.Drawing.Color.Transparent
        Me.chkACCAddress.Location = New System.Drawing.Point(262, 84)
        Me.chkACCAddress.Name = "chkACCAddress"
        Me.chkACCAddress.Size = New System.Drawing.Size(109, 17)
        Me.chkACCAddress.TabIndex = 14
        Me.chkACCAddress.Text = "Business Address"
        Me.chkACCAddress.UseVisualStyleBackColor = False
        '
        'chkACCShipZip
        '
        Me.chkACCShipZip.AutoSize = True
        Me.chkACCShipZip.BackColor = System.Drawing.Color.Transparent
        Me.chkACCShipZip.Location = New System.Drawing.Point(514, 84)
        Me.chkACCShipZip.Name = "chkACCShipZip"
        Me.chkACCShipZip.Size = New System.Drawing.Size(116, 17)
        Me.chkACCShipZip.TabIndex = 15
        Me.chkACCShipZip.Text = "Shipment Zip Code"
        Me.chkACCShipZip.UseVisualStyleBackColor = False
        '
        'chkACCName
        '
        Me.chkACCName.AutoSize = True
        Me.chkACCName.BackColor = System.Drawing.Color.Transparent
        Me.chkACCName.Location = New System.Drawing.Point(14, 15)
        Me.chkACCName.Name = "chkACCName"
        Me.chkACCName.Size = New System.Drawing.Size(54, 17)
        Me.chkACCName.TabIndex = 4
        Me.chkACCName.Text = "Name"
        Me.chkACCName.UseVisualStyleBackColor = False
        '
        'chkACCEMail
        '
        Me.chkACCEMail.AutoSize = True
        Me.chkACCEMail.BackColor = System.Drawing.Color.Transparent
        Me.chkACCEMail.Location = New System.Drawing.Point(14, 38)
        Me.chkACCEMail.Name = "chkACCEMail"
        Me.chkACCEMail.Size = New System.Drawing.Size(96, 17)
        Me.chkACCEMail.TabIndex = 5
        Me.chkACCEMail.Text = "E-Mail Address"
        Me.chkACCEMail.UseVisualStyleBackColor = False
        '
        'chkACCZip
        '
        Me.chkACCZip.AutoSize = True
        Me.chkACCZip.BackColor = System.Drawing.Color.Transparent
        Me.chkACCZip.Location = New System.Drawing.Point(514, 15)
        Me.chkACCZip.Name = "chkACCZip"
        Me.chkACCZip.Size = New System.Drawing.Size(114, 17)
        Me.chkACCZip.TabIndex = 13
        Me.chkACCZip.Text = "Business Zip Code"
        Me.chkACCZip.UseVisualStyleBackColor = False
        '
        'chkACCCat
        '
        Me.chkACCCat.AutoSize = True
        Me.chkACCCat.BackColor = System.Drawing.Color.Transparent
        Me.chkACCCat.Location = New System.Drawing.Point(14, 61)
        Me.chkACCCat.Name = "chkACCCat"
        Me.chkACCCat.Size = New System.Drawing.Size(68, 17)
        Me.chkACCCat.TabIndex = 6
        Me.chkACCCat.Text = "Category"
        Me.chkACCCat.UseVisualStyleBackColor = False
        '
        'lblAccNone
        '
        Me.lblAccNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccNone.AutoSize = True
        Me.lblAccNone.BackColor = System.Drawing.Color.Transparent
        Me.lblAccNone.Location = New System.Drawing.Point(735, 16)
        Me.lblAccNone.Name = "lblAccNone"
        Me.lblAccNone.Size = New System.Drawing.Size(66, 13)
        Me.lblAccNone.TabIndex = 12
        Me.lblAccNone.TabStop = True
        Me.lblAccNone.Text = "Select None"
        '
        'chkACCTown
        '
        Me.chkACCTown.AutoSize = True
        Me.chkACCTown.BackColor = System.Drawing.Color.Transparent
        Me.chkACCTown.Location = New System.Drawing.Point(14, 84)
        Me.chkACCTown.Name = "chkACCTown"
        Me.chkACCTown.Size = New System.Drawing.Size(53, 17)
        Me.chkACCTown.TabIndex = 7
        Me.chkACCTown.Text = "Town"
        Me.chkACCTown.UseVisualStyleBackColor = False
        '
        'lblAccAll
        '
        Me.lblAccAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccAll.AutoSize = True
        Me.lblAccAll.BackColor = System.Drawing.Color.Transparent
        Me.lblAccAll.Location = New System.Drawing.Point(678, 16)
        Me.lblAccAll.Name = "lblAccAll"
        Me.lblAccAll.Size = New System.Drawing.Size(51, 13)
        Me.lblAccAll.TabIndex = 11
        Me.lblAccAll.TabStop = True
        Me.lblAccAll.Text = "Select All"
        '
        'chkACCBussArea
        '
        Me.chkACCBussArea.AutoSize = True
        Me.chkACCBussArea.BackColor = System.Drawing.Color.Transparent
        Me.chkACCBussArea.Location = New System.Drawing.Point(262, 38)
        Me.chkACCBussArea.Name = "chkACCBussArea"
        Me.chkACCBussArea.Size = New System.Drawing.Size(93, 17)
        Me.chkACCBussArea.TabIndex = 8
        Me.chkACCBussArea.Text = "Business Area"
        Me.chkACCBussArea.UseVisualStyleBackColor = False
        '
        'chkACCProducts
        '
        Me.chkACCProducts.AutoSize = True
        Me.chkACCProducts.BackColor = System.Drawing.Color.Transparent
        Me.chkACCProducts.Location = New System.Drawing.Point(262, 61)
        Me.chkACCProducts.Name = "chkACCProducts"
        Me.chkACCProducts.Size = New System.Drawing.Size(144, 17)
        Me.chkACCProducts.TabIndex = 10
        Me.chkACCProducts.Text = "Product Serial and Notes"
        Me.chkACCProducts.UseVisualStyleBackColor = False
        '
        'chkACCCountry
        '
        Me.chkACCCountry.AutoSize = True
        Me.chkACCCountry.BackColor = System.Drawing.Color.Transparent
        Me.chkACCCountry.Location = New System.Drawing.Point(262, 15)
        Me.chkACCCountry.Name = "chkACCCountry"
        Me.chkACCCountry.Size = New System.Drawing.Size(62, 17)
        Me.chkACCCountry.TabIndex = 9
        Me.chkACCCountry.Text = "Country"
        Me.chkACCCountry.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONState)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONAddress)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONZip)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONFirstname)
        Me.UltraTabPageControl6.Controls.Add(Me.lblConNone)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONLastname)
        Me.UltraTabPageControl6.Controls.Add(Me.lblConAll)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONEMail)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONNotes)
        Me.UltraTabPageControl6.Controls.Add(Me.chkCONAccount)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(804, 119)
        '
        'chkCONState
        '
        Me.chkCONState.AutoSize = True
        Me.chkCONState.BackColor = System.Drawing.Color.Transparent
        Me.chkCONState.Location = New System.Drawing.Point(262, 84)
        Me.chkCONState.Name = "chkCONState"
        Me.chkCONState.Size = New System.Drawing.Size(51, 17)
        Me.chkCONState.TabIndex = 17
        Me.chkCONState.Text = "State"
        Me.chkCONState.UseVisualStyleBackColor = False
        '
        'chkCONAddress
        '
        Me.chkCONAddress.AutoSize = True
        Me.chkCONAddress.BackColor = System.Drawing.Color.Transparent
        Me.chkCONAddress.Location = New System.Drawing.Point(262, 38)
        Me.chkCONAddress.Name = "chkCONAddress"
        Me.chkCONAddress.Size = New System.Drawing.Size(64, 17)
        Me.chkCONAddress.TabIndex = 16
        Me.chkCONAddress.Text = "Address"
        Me.chkCONAddress.UseVisualStyleBackColor = False
        '
        'chkCONZip
        '
        Me.chkCONZip.AutoSize = True
        Me.chkCONZip.BackColor = System.Drawing.Color.Transparent
        Me.chkCONZip.Location = New System.Drawing.Point(262, 61)
        Me.chkCONZip.Name = "chkCONZip"
        Me.chkCONZip.Size = New System.Drawing.Size(69, 17)
        Me.chkCONZip.TabIndex = 15
        Me.chkCONZip.Text = "Zip Code"
        Me.chkCONZip.UseVisualStyleBackColor = False
        '
        'chkCONFirstname
        '
        Me.chkCONFirstname.AutoSize = True
        Me.chkCONFirstname.BackColor = System.Drawing.Color.Transparent
        Me.chkCONFirstname.Location = New System.Drawing.Point(14, 15)
        Me.chkCONFirstname.Name = "chkCONFirstname"
        Me.chkCONFirstname.Size = New System.Drawing.Size(71, 17)
        Me.chkCONFirstname.TabIndex = 7
        Me.chkCONFirstname.Text = "Firstname"
        Me.chkCONFirstname.UseVisualStyleBackColor = False
        '
        'lblConNone
        '
        Me.lblConNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConNone.AutoSize = True
        Me.lblConNone.BackColor = System.Drawing.Color.Transparent
        Me.lblConNone.Location = New System.Drawing.Point(735, 16)
        Me.lblConNone.Name = "lblConNone"
        Me.lblConNone.Size = New System.Drawing.Size(66, 13)
        Me.lblConNone.TabIndex = 14
        Me.lblConNone.TabStop = True
        Me.lblConNone.Text = "Select None"
        '
        'chkCONLastname
        '
        Me.chkCONLastname.AutoSize = True
        Me.chkCONLastname.BackColor = System.Drawing.Color.Transparent
        Me.chkCONLastname.Location = New System.Drawing.Point(14, 38)
        Me.chkCONLastname.Name = "chkCONLastname"
        Me.chkCONLastname.Size = New System.Drawing.Size(72, 17)
        Me.chkCONLastname.TabIndex = 8
        Me.chkCONLastname.Text = "Lastname"
        Me.chkCONLastname.UseVisualStyleBackColor = False
        '
        'lblConAll
        '
        Me.lblConAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConAll.AutoSize = True
        Me.lblConAll.BackColor = System.Drawing.Color.Transparent
        Me.lblConAll.Location = New System.Drawing.Point(678, 16)
        Me.lblConAll.Name = "lblConAll"
        Me.lblConAll.Size = New System.Drawing.Size(51, 13)
        Me.lblConAll.TabIndex = 13
        Me.lblConAll.TabStop = True
        Me.lblConAll.Text = "Select All"
        '
        'chkCONEMail
        '
        Me.chkCONEMail.AutoSize = True
        Me.chkCONEMail.BackColor = System.Drawing.Color.Transparent
        Me.chkCONEMail.Location = New System.Drawing.Point(14, 61)
        Me.chkCONEMail.Name = "chkCONEMail"
        Me.chkCONEMail.Size = New System.Drawing.Size(96, 17)
        Me.chkCONEMail.TabIndex = 9
        Me.chkCONEMail.Text = "E-Mail Address"
        Me.chkCONEMail.UseVisualStyleBackColor = False
        '
        'chkCONNotes
        '
        Me.chkCONNotes.AutoSize = True
        Me.chkCONNotes.BackColor = System.Drawing.Color.Transparent
        Me.chkCONNotes.Location = New System.Drawing.Point(262, 15)
        Me.chkCONNotes.Name = "chkCONNotes"
        Me.chkCONNotes.Size = New System.Drawing.Size(54, 17)
        Me.chkCONNotes.TabIndex = 11
        Me.chkCONNotes.Text = "Notes"
        Me.chkCONNotes.UseVisualStyleBackColor = False
        '
        'chkCONAccount
        '
        Me.chkCONAccount.AutoSize = True
        Me.chkCONAccount.BackColor = System.Drawing.Color.Transparent
        Me.chkCONAccount.Location = New System.Drawing.Point(14, 84)
        Me.chkCONAccount.Name = "chkCONAccount"
        Me.chkCONAccount.Size = New System.Drawing.Size(66, 17)
        Me.chkCONAccount.TabIndex = 10
        Me.chkCONAccount.Text = "Account"
        Me.chkCONAccount.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.lblProNone)
        Me.UltraTabPageControl7.Controls.Add(Me.chkPRODesc)
        Me.UltraTabPageControl7.Controls.Add(Me.lblProAll)
        Me.UltraTabPageControl7.Controls.Add(Me.chkPROName)
        Me.UltraTabPageControl7.Controls.Add(Me.chkPROurl)
        Me.UltraTabPageControl7.Controls.Add(Me.chkPRONotes)
        Me.UltraTabPageControl7.Controls.Add(Me.chkPROCompany)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(804, 119)
        '
        'lblProNone
        '
        Me.lblProNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProNone.AutoSize = True
        Me.lblProNone.BackColor = System.Drawing.Color.Transparent
        Me.lblProNone.Location = New System.Drawing.Point(735, 16)
        Me.lblProNone.Name = "lblProNone"
        Me.lblProNone.Size = New System.Drawing.Size(66, 13)
        Me.lblProNone.TabIndex = 16
        Me.lblProNone.TabStop = True
        Me.lblProNone.Text = "Select None"
        '
        'chkPRODesc
        '
        Me.chkPRODesc.AutoSize = True
        Me.chkPRODesc.BackColor = System.Drawing.Color.Transparent
        Me.chkPRODesc.Location = New System.Drawing.Point(14, 84)
        Me.chkPRODesc.Name = "chkPRODesc"
        Me.chkPRODesc.Size = New System.Drawing.Size(79, 17)
        Me.chkPRODesc.TabIndex = 14
        Me.chkPRODesc.Text = "Description"
        Me.chkPRODesc.UseVisualStyleBackColor = False
        '
        'lblProAll
        '
        Me.lblProAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProAll.AutoSize = True
        Me.lblProAll.BackColor = System.Drawing.Color.Transparent
        Me.lblProAll.Location = New System.Drawing.Point(678, 16)
        Me.lblProAll.Name = "lblProAll"
        Me.lblProAll.Size = New System.Drawing.Size(51, 13)
        Me.lblProAll.TabIndex = 15
        Me.lblProAll.TabStop = True
        Me.lblProAll.Text = "Select All"
        '
        'chkPROName
        '
        Me.chkPROName.AutoSize = True
        Me.chkPROName.BackColor = System.Drawing.Color.Transparent
        Me.chkPROName.Location = New System.Drawing.Point(14, 15)
        Me.chkPROName.Name = "chkPROName"
        Me.chkPROName.Size = New System.Drawing.Size(54, 17)
        Me.chkPROName.TabIndex = 10
        Me.chkPROName.Text = "Name"
        Me.chkPROName.UseVisualStyleBackColor = False
        '
        'chkPROurl
        '
        Me.chkPROurl.AutoSize = True
        Me.chkPROurl.BackColor = System.Drawing.Color.Transparent
        Me.chkPROurl.Location = New System.Drawing.Point(14, 38)
        Me.chkPROurl.Name = "chkPROurl"
        Me.chkPROurl.Size = New System.Drawing.Size(48, 17)
        Me.chkPROurl.TabIndex = 11
        Me.chkPROurl.Text = "URL"
        Me.chkPROurl.UseVisualStyleBackColor = False
        '
        'chkPRONotes
        '
        Me.chkPRONotes.AutoSize = True
        Me.chkPRONotes.BackColor = System.Drawing.Color.Transparent
        Me.chkPRONotes.Location = New System.Drawing.Point(262, 15)
        Me.chkPRONotes.Name = "chkPRONotes"
        Me.chkPRONotes.Size = New System.Drawing.Size(54, 17)
        Me.chkPRONotes.TabIndex = 13
        Me.chkPRONotes.Text = "Notes"
        Me.chkPRONotes.UseVisualStyleBackColor = False
        '
        'chkPROCompany
        '
        Me.chkPROCompany.AutoSize = True
        Me.chkPROCompany.BackColor = System.Drawing.Color.Transparent
        Me.chkPROCompany.Location = New System.Drawing.Point(14, 61)
        Me.chkPROCompany.Name = "chkPROCompany"
        Me.chkPROCompany.Size = New System.Drawing.Size(70, 17)
        Me.chkPROCompany.TabIndex = 12
        Me.chkPROCompany.Text = "Company"
        Me.chkPROCompany.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Controls.Add(Me.lblCaseNone)
        Me.UltraTabPageControl8.Controls.Add(Me.chkSCwork)
        Me.UltraTabPageControl8.Controls.Add(Me.lblCaseAll)
        Me.UltraTabPageControl8.Controls.Add(Me.chkSCSummary)
        Me.UltraTabPageControl8.Controls.Add(Me.chkSCStatus)
        Me.UltraTabPageControl8.Controls.Add(Me.chkSCdesc)
        Me.UltraTabPageControl8.Controls.Add(Me.chkSCProduct)
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(804, 119)
        '
        'lblCaseNone
        '
        Me.lblCaseNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCaseNone.AutoSize = True
        Me.lblCaseNone.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseNone.Location = New System.Drawing.Point(735, 16)
        Me.lblCaseNone.Name = "lblCaseNone"
        Me.lblCaseNone.Size = New System.Drawing.Size(66, 13)
        Me.lblCaseNone.TabIndex = 18
        Me.lblCaseNone.TabStop = True
        Me.lblCaseNone.Text = "Select None"
        '
        'chkSCwork
        '
        Me.chkSCwork.AutoSize = True
        Me.chkSCwork.BackColor = System.Drawing.Color.Transparent
        Me.chkSCwork.Location = New System.Drawing.Point(262, 15)
        Me.chkSCwork.Name = "chkSCwork"
        Me.chkSCwork.Size = New System.Drawing.Size(85, 17)
        Me.chkSCwork.TabIndex = 16
        Me.chkSCwork.Text = "Workaround"
        Me.chkSCwork.UseVisualStyleBackColor = False
        '
        'lblCaseAll
        '
        Me.lblCaseAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCaseAll.AutoSize = True
        Me.lblCaseAll.BackColor = System.Drawing.Color.Transparent
        Me.lblCaseAll.Location = New System.Drawing.Point(678, 16)
        Me.lblCaseAll.Name = "lblCaseAll"
        Me.lblCaseAll.Size = New System.Drawing.Size(51, 13)
        Me.lblCaseAll.TabIndex = 17
        Me.lblCaseAll.TabStop = True
        Me.lblCaseAll.Text = "Select All"
        '
        'chkSCSummary
        '
        Me.chkSCSummary.AutoSize = True
        Me.chkSCSummary.BackColor = System.Drawing.Color.Transparent
        Me.chkSCSummary.Location = New System.Drawing.Point(14, 15)
        Me.chkSCSummary.Name = "chkSCSummary"
        Me.chkSCSummary.Size = New System.Drawing.Size(69, 17)
        Me.chkSCSummary.TabIndex = 12
        Me.chkSCSummary.Text = "Summary"
        Me.chkSCSummary.UseVisualStyleBackColor = False
        '
        'chkSCStatus
        '
        Me.chkSCStatus.AutoSize = True
        Me.chkSCStatus.BackColor = System.Drawing.Color.Transparent
        Me.chkSCStatus.Location = New System.Drawing.Point(14, 38)
        Me.chkSCStatus.Name = "chkSCStatus"
        Me.chkSCStatus.Size = New System.Drawing.Size(56, 17)
        Me.chkSCStatus.TabIndex = 13
        Me.chkSCStatus.Text = "Status"
        Me.chkSCStatus.UseVisualStyleBackColor = False
        '
        'chkSCdesc
        '
        Me.chkSCdesc.AutoSize = True
        Me.chkSCdesc.BackColor = System.Drawing.Color.Transparent
        Me.chkSCdesc.Location = New System.Drawing.Point(14, 84)
        Me.chkSCdesc.Name = "chkSCdesc"
        Me.chkSCdesc.Size = New System.Drawing.Size(79, 17)
        Me.chkSCdesc.TabIndex = 15
        Me.chkSCdesc.Text = "Description"
        Me.chkSCdesc.UseVisualStyleBackColor = False
        '
        'chkSCProduct
        '
        Me.chkSCProduct.AutoSize = True
        Me.chkSCProduct.BackColor = System.Drawing.Color.Transparent
        Me.chkSCProduct.Location = New System.Drawing.Point(14, 61)
        Me.chkSCProduct.Name = "chkSCProduct"
        Me.chkSCProduct.Size = New System.Drawing.Size(63, 17)
        Me.chkSCProduct.TabIndex = 14
        Me.chkSCProduct.Text = "Product"
        Me.chkSCProduct.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl9
        '
        Me.UltraTabPageControl9.Controls.Add(Me.lblKBNone)
        Me.UltraTabPageControl9.Controls.Add(Me.lblKBAll)
        Me.UltraTabPageControl9.Controls.Add(Me.chkKBNumber)
        Me.UltraTabPageControl9.Controls.Add(Me.chkKBdesc)
        Me.UltraTabPageControl9.Controls.Add(Me.chkKBProduct)
        Me.UltraTabPageControl9.Controls.Add(Me.chkKBurl)
        Me.UltraTabPageControl9.Controls.Add(Me.chkKBTitle)
        Me.UltraTabPageControl9.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl9.Name = "UltraTabPageControl9"
        Me.UltraTabPageControl9.Size = New System.Drawing.Size(804, 119)
        '
        'lblKBNone
        '
        Me.lblKBNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKBNone.AutoSize = True
        Me.lblKBNone.BackColor = System.Drawing.Color.Transparent
        Me.lblKBNone.Location = New System.Drawing.Point(735, 16)
        Me.lblKBNone.Name = "lblKBNone"
        Me.lblKBNone.Size = New System.Drawing.Size(66, 13)
        Me.lblKBNone.TabIndex = 20
        Me.lblKBNone.TabStop = True
        Me.lblKBNone.Text = "Select None"
        '
        'lblKBAll
        '
        Me.lblKBAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblKBAll.AutoSize = True
        Me.lblKBAll.BackColor = System.Drawing.Color.Transparent
        Me.lblKBAll.Location = New System.Drawing.Point(678, 16)
        Me.lblKBAll.Name = "lblKBAll"
        Me.lblKBAll.Size = New System.Drawing.Size(51, 13)
        Me.lblKBAll.TabIndex = 19
        Me.lblKBAll.TabStop = True
        Me.lblKBAll.Text = "Select All"
        '
        'chkKBNumber
        '
        Me.chkKBNumber.AutoSize = True
        Me.chkKBNumber.BackColor = System.Drawing.Color.Transparent
        Me.chkKBNumber.Location = New System.Drawing.Point(14, 15)
        Me.chkKBNumber.Name = "chkKBNumber"
        Me.chkKBNumber.Size = New System.Drawing.Size(63, 17)
        Me.chkKBNumber.TabIndex = 11
        Me.chkKBNumber.Text = "Number"
        Me.chkKBNumber.UseVisualStyleBackColor = False
        '
        'chkKBdesc
        '
        Me.chkKBdesc.AutoSize = True
        Me.chkKBdesc.BackColor = System.Drawing.Color.Transparent
        Me.chkKBdesc.Location = New System.Drawing.Point(262, 15)
        Me.chkKBdesc.Name = "chkKBdesc"
        Me.chkKBdesc.Size = New System.Drawing.Size(55, 17)
        Me.chkKBdesc.TabIndex = 15
        Me.chkKBdesc.Text = "Article"
        Me.chkKBdesc.UseVisualStyleBackColor = False
        '
        'chkKBProduct
        '
        Me.chkKBProduct.AutoSize = True
        Me.chkKBProduct.BackColor = System.Drawing.Color.Transparent
        Me.chkKBProduct.Location = New System.Drawing.Point(14, 38)
        Me.chkKBProduct.Name = "chkKBProduct"
        Me.chkKBProduct.Size = New System.Drawing.Size(63, 17)
        Me.chkKBProduct.TabIndex = 12
        Me.chkKBProduct.Text = "Product"
        Me.chkKBProduct.UseVisualStyleBackColor = False
        '
        'chkKBurl
        '
        Me.chkKBurl.AutoSize = True
        Me.chkKBurl.BackColor = System.Drawing.Color.Transparent
        Me.chkKBurl.Location = New System.Drawing.Point(14, 84)
        Me.chkKBurl.Name = "chkKBurl"
        Me.chkKBurl.Size = New System.Drawing.Size(48, 17)
        Me.chkKBurl.TabIndex = 14
        Me.chkKBurl.Text = "URL"
        Me.chkKBurl.UseVisualStyleBackColor = False
        '
        'chkKBTitle
        '
        Me.chkKBTitle.AutoSize = True
        Me.chkKBTitle.BackColor = System.Drawing.Color.Transparent
        Me.chkKBTitle.Location = New System.Drawing.Point(14, 61)
        Me.chkKBTitle.Name = "chkKBTitle"
        Me.chkKBTitle.Size = New System.Drawing.Size(46, 17)
        Me.chkKBTitle.TabIndex = 13
        Me.chkKBTitle.Text = "Title"
        Me.chkKBTitle.UseVisualStyleBackColor = False
        '
        'UltraTabPageControl10
        '
        Me.UltraTabPageControl10.Controls.Add(Me.lblUserNone)
        Me.UltraTabPageControl10.Controls.Add(Me.chkUSREMail)
        Me.UltraTabPageControl10.Controls.Add(Me.lblUserAll)
        Me.UltraTabPageControl10.Controls.Add(Me.chkUSRFirstname)
        Me.UltraTabPageControl10.Controls.Add(Me.chkUSRusername)
        Me.UltraTabPageControl10.Controls.Add(Me.chkUSRLastname)
        Me.UltraTabPageControl10.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl10.Name = "UltraTabPageControl10"
        Me.UltraTabPageControl10.Size = New System.Drawing.Size(804, 119)
        '
        'lblUserNone
        '
        Me.lblUserNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserNone.AutoSize = True
        Me.lblUserNone.BackColor = System.Drawing.Color.Transparent
        Me.lblUserNone.Location = New System.Drawing.Point(735, 16)
        Me.lblUserNone.Name = "lblUserNone"
        Me.lblUserNone.Size = New System.Drawing.Size(66, 13)
        Me.lblUserNone.TabIndex = 22
        Me.lblUserNone.TabStop = True
        Me.lblUserNone.Text = "Select None"
        '
        'chkUSREMail
        '
        Me.chkUSREMail.AutoSize = True
        Me.chkUSREMail.BackColor = System.Drawing.Color.Transparent
        Me.chkUSREMail.Location = New System.Drawing.Point(14, 61)
        Me.chkUSREMail.Name = "chkUSREMail"
        Me.chkUSREMail.Size = New System.Drawing.Size(96, 17)
        Me.chkUSREMail.TabIndex = 13
        Me.chkUSREMail.Text = "E-Mail Address"
        Me.chkUSREMail.UseVisualStyleBackColor = False
        '
        'lblUserAll
        '
        Me.lblUserAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserAll.AutoSize = True
        Me.lblUserAll.BackColor = System.Drawing.Color.Transparent
        Me.lblUserAll.Location = New System.Drawing.Point(678, 16)
        Me.lblUserAll.Name = "lblUserAll"
        Me.lblUserAll.Size = New System.Drawing.Size(51, 13)
        Me.lblUserAll.TabIndex = 21
        Me.lblUserAll.TabStop = True
        Me.lblUserAll.Text = "Select All"
        '
        'chkUSRFirstname
        '
        Me.chkUSRFirstname.AutoSize = True
        Me.chkUSRFirstname.BackColor = System.Drawing.Color.Transparent
        Me.chkUSRFirstname.Location = New System.Drawing.Point(14, 15)
        Me.chkUSRFirstname.Name = "chkUSRFirstname"
        Me.chkUSRFirstname.Size = New System.Drawing.Size(71, 17)
        Me.chkUSRFirstname.TabIndex = 11
        Me.chkUSRFirstname.Text = "Firstname"
        Me.chkUSRFirstname.UseVisualStyleBackColor = False
        '
        'chkUSRusername
        '
        Me.chkUSRusername.AutoSize = True
        Me.chkUSRusername.BackColor = System.Drawing.Color.Transparent
        Me.chkUSRusername.Location = New System.Drawing.Point(14, 84)
        Me.chkUSRusername.Name = "chkUSRusername"
        Me.chkUSRusername.Size = New System.Drawing.Size(74, 17)
        Me.chkUSRusername.TabIndex = 14
        Me.chkUSRusername.Text = "Username"
        Me.chkUSRusername.UseVisualStyleBackColor = False
        '
        'chkUSRLastname
        '
        Me.chkUSRLastname.AutoSize = True
        Me.chkUSRLastname.BackColor = System.Drawing.Color.Transparent
        Me.chkUSRLastname.Location = New System.Drawing.Point(14, 38)
        Me.chkUSRLastname.Name = "chkUSRLastname"
        Me.chkUSRLastname.Size = New System.Drawing.Size(72, 17)
        Me.chkUSRLastname.TabIndex = 12
        Me.chkUSRLastname.Text = "Lastname"
        Me.chkUSRLastname.UseVisualStyleBackColor = False
        '
        'cmdQLSearch
        '
        Me.cmdQLSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdQLSearch.FlatAppearance.BorderSize = 0
        Me.cmdQLSearch.Image = CType(resources.GetObject("cmdQLSearch.Image"), System.Drawing.Image)
        Me.cmdQLSearch.Location = New System.Drawing.Point(720, 15)
        Me.cmdQLSearch.Name = "cmdQLSearch"
        Me.cmdQLSearch.Size = New System.Drawing.Size(94, 23)
        Me.cmdQLSearch.TabIndex = 12
        Me.cmdQLSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdQLSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdQLSearch.UseVisualStyleBackColor = True
        '
        'lblSearch
        '
        Me.lblSearch.AutoSize = True
        Me.lblSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.ForeColor = System.Drawing.Color.Black
        Me.lblSearch.Location = New System.Drawing.Point(12, 18)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(59, 13)
        Me.lblSearch.TabIndex = 11
        Me.lblSearch.Text = "Search For"
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Location = New System.Drawing.Point(74, 15)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(640, 20)
        Me.txtSearch.TabIndex = 10
        '
        'lvwResults
        '
        Me.lvwResults.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwResults.FullRowSelect = True
        Me.lvwResults.HideSelection = False
        Me.lvwResults.Location = New System.Drawing.Point(12, 205)
        Me.lvwResults.Name = "lvwResults"
        Me.lvwResults.Size = New System.Drawing.Size(806, 412)
        Me.lvwResults.TabIndex = 14
        Me.lvwResults.UseCompatibleStateImageBehavior = False
        Me.lvwResults.View = System.Windows.Forms.View.Details
        '
        'StatusBar
        '
        Me.StatusBar.Location = New System.Drawing.Point(0, 619)
        Me.StatusBar.Name = "StatusBar"
        UltraStatusPanel1.Style = Infragistics.Win.UltraWinStatusBar.PanelStyle.DateTime
        UltraStatusPanel1.Width = 192
        Me.StatusBar.Panels.AddRange(New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel() {UltraStatusPanel1})
        Me.StatusBar.Size = New System.Drawing.Size(830, 23)
        Me.StatusBar.TabIndex = 15
        Me.StatusBar.Text = "UltraStatusBar1"
        Me.StatusBar.ViewStyle = Infragistics.Win.UltraWinStatusBar.ViewStyle.OutlookNavigationPane
        '
        'tabSearchOptions
        '
        Me.tabSearchOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl1)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl2)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl3)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl4)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl5)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl6)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl7)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl8)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl9)
        Me.tabSearchOptions.Controls.Add(Me.UltraTabPageControl10)
        Me.tabSearchOptions.Location = New System.Drawing.Point(12, 57)
        Me.tabSearchOptions.Name = "tabSearchOptions"
        Me.tabSearchOptions.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabSearchOptions.Size = New System.Drawing.Size(806, 142)
        Me.tabSearchOptions.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.RoundedTabs
        Me.tabSearchOptions.TabIndex = 16
        UltraTab1.Key = "tabToDo"
        UltraTab1.TabPage = Me.UltraTabPageControl1
        UltraTab1.Text = "To Do"
        UltraTab3.Key = "tabAct"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Activities"
        UltraTab4.Key = "tabLeads"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "Leads"
        UltraTab5.Key = "tabOpps"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Opportunities"
        UltraTab6.Key = "tabAccounts"
        UltraTab6.TabPage = Me.UltraTabPageControl5
        UltraTab6.Text = "Accounts"
        UltraTab7.Key = "tabContacts"
        UltraTab7.TabPage = Me.UltraTabPageControl6
        UltraTab7.Text = "Contacts"
        UltraTab8.Key = "tabProducts"
        UltraTab8.TabPage = Me.UltraTabPageControl7
        UltraTab8.Text = "Products"
        UltraTab9.Key = "tabCases"
        UltraTab9.TabPage = Me.UltraTabPageControl8
        UltraTab9.Text = "Support Cases"
        UltraTab10.Key = "tabKB"
        UltraTab10.TabPage = Me.UltraTabPageControl9
        UltraTab10.Text = "KB"
        UltraTab2.Key = "tabUsers"
        UltraTab2.TabPage = Me.UltraTabPageControl10
        UltraTab2.Text = "Users"
        Me.tabSearchOptions.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab8, UltraTab9, UltraTab10, UltraTab2})
        Me.tabSearchOptions.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.VisualStudio2005
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(804, 119)
        '
        'frmSearch
        '
        Me.AcceptButton = Me.cmdQLSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(830, 642)
        Me.Controls.Add(Me.tabSearchOptions)
        Me.Controls.Add(Me.StatusBar)
        Me.Controls.Add(Me.lvwResults)
        Me.Controls.Add(Me.cmdQLSearch)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(581, 385)
        Me.Name = "frmSearch"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search..."
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.UltraTabPageControl1.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl4.PerformLayout()
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl5.PerformLayout()
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl6.PerformLayout()
        Me.UltraTabPageControl7.ResumeLayout(False)
        Me.UltraTabPageControl7.PerformLayout()
        Me.UltraTabPageControl8.ResumeLayout(False)
        Me.UltraTabPageControl8.PerformLayout()
        Me.UltraTabPageControl9.ResumeLayout(False)
        Me.UltraTabPageControl9.PerformLayout()
        Me.UltraTabPageControl10.ResumeLayout(False)
        Me.UltraTabPageControl10.PerformLayout()
        CType(Me.tabSearchOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSearchOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
