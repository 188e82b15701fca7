<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactsEdit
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
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab7 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab8 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim RibbonTab1 As Infragistics.Win.UltraWinToolbars.RibbonTab = New Infragistics.Win.UltraWinToolbars.RibbonTab("ribbon1", "Events")
        Dim RibbonGroup1 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("ribbonGroup1", "Actions")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send E-Mail")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Set Action Plan")
        Dim RibbonGroup2 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("ribbonGroup2", "Spell Check")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim RibbonGroup3 As Infragistics.Win.UltraWinToolbars.RibbonGroup = New Infragistics.Win.UltraWinToolbars.RibbonGroup("ribbonGroup3", "Reports")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activity Report")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Close")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Save")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Send E-Mail")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Spelling")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Address")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Note")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activity Report")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Address")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Check Note")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Set Action Plan")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContactsEdit))
        Me.UltraTabPageControl1 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.grpAssign = New System.Windows.Forms.GroupBox
        Me.cboAssign = New System.Windows.Forms.ComboBox
        Me.lblAssignTo = New System.Windows.Forms.Label
        Me.grpInfo = New System.Windows.Forms.GroupBox
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtEMail = New System.Windows.Forms.TextBox
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblMobile = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.UltraTabPageControl2 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.ComboBox
        Me.txtZIPCode = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblZIPCode = New System.Windows.Forms.Label
        Me.UltraTabPageControl3 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtNotes = New System.Windows.Forms.TextBox
        Me.UltraTabPageControl4 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwActivities = New System.Windows.Forms.ListView
        Me.cmdLinkAct = New System.Windows.Forms.Button
        Me.cmdAddAct = New System.Windows.Forms.Button
        Me.cmdViewAct = New System.Windows.Forms.Button
        Me.cmdEditAct = New System.Windows.Forms.Button
        Me.cmdDeleteAct = New System.Windows.Forms.Button
        Me.UltraTabPageControl5 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwAttach = New System.Windows.Forms.ListView
        Me.cmdAttachExtract = New System.Windows.Forms.Button
        Me.cmdAddAttach = New System.Windows.Forms.Button
        Me.cmdAttachView = New System.Windows.Forms.Button
        Me.cmdEditAttach = New System.Windows.Forms.Button
        Me.cmdDeleteAttach = New System.Windows.Forms.Button
        Me.UltraTabPageControl6 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwOpp = New System.Windows.Forms.ListView
        Me.cmdLinkOpp = New System.Windows.Forms.Button
        Me.cmdAddOpp = New System.Windows.Forms.Button
        Me.cmdViewOpp = New System.Windows.Forms.Button
        Me.cmdEditOpp = New System.Windows.Forms.Button
        Me.cmdDeleteOpp = New System.Windows.Forms.Button
        Me.UltraTabPageControl7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.lvwAccounts = New System.Windows.Forms.ListView
        Me.cmdLinkAcc = New System.Windows.Forms.Button
        Me.cmdAddAcc = New System.Windows.Forms.Button
        Me.cmdViewAcc = New System.Windows.Forms.Button
        Me.cmdEditAcc = New System.Windows.Forms.Button
        Me.cmdDeleteAcc = New System.Windows.Forms.Button
        Me.UltraTabPageControl8 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.lblTitle = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblLastName = New System.Windows.Forms.Label
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.tabDetail = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.editToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.frmContactsEdit_Fill_Panel = New System.Windows.Forms.Panel
        Me.lblStatusMain = New Infragistics.Win.Misc.UltraLabel
        Me._frmContactsEdit_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmContactsEdit_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmContactsEdit_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraTabPageControl1.SuspendLayout()
        Me.grpAssign.SuspendLayout()
        Me.grpInfo.SuspendLayout()
        Me.UltraTabPageControl2.SuspendLayout()
        Me.UltraTabPageControl3.SuspendLayout()
        Me.UltraTabPageControl4.SuspendLayout()
        Me.UltraTabPageControl5.SuspendLayout()
        Me.UltraTabPageControl6.SuspendLayout()
        Me.UltraTabPageControl7.SuspendLayout()
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetail.SuspendLayout()
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmContactsEdit_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraTabPageControl1
        '
        Me.UltraTabPageControl1.Controls.Add(Me.grpAssign)
        Me.UltraTabPageControl1.Controls.Add(Me.grpInfo)
        Me.UltraTabPageControl1.Location = New System.Drawing.Point(1, 22)
        Me.UltraTabPageControl1.Name = "UltraTabPageControl1"
        Me.UltraTabPageControl1.Size = New System.Drawing.Size(776, 302)
        '
        'grpAssign
        '
        Me.grpAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAssign.BackColor = System.Drawing.Color.Transparent
        Me.grpAssign.Controls.Add(Me.cboAssign)
        Me.grpAssign.Controls.Add(Me.lblAssignTo)
        Me.grpAssign.Location = New System.Drawing.Point(3, 148)
        Me.grpAssign.Name = "grpAssign"
        Me.grpAssign.Size = New System.Drawing.Size(770, 58)
        Me.grpAssign.TabIndex = 1
        Me.grpAssign.TabStop = False
        Me.grpAssign.Text = "Assigned To"
        '
        'cboAssign
        '
        Me.cboAssign.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAssign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssign.FormattingEnabled = True
        Me.cboAssign.Location = New System.Drawing.Point(63, 24)
        Me.cboAssign.Name = "cboAssign"
        Me.cboAssign.Size = New System.Drawing.Size(382, 21)
        Me.cboAssign.TabIndex = 8
        '
        'lblAssignTo
        '
        Me.lblAssignTo.AutoSize = True
        Me.lblAssignTo.BackColor = System.Drawing.Color.Transparent
        Me.lblAssignTo.Location = New System.Drawing.Point(6, 27)
        Me.lblAssignTo.Name = "lblAssignTo"
        Me.lblAssignTo.Size = New System.Drawing.Size(50, 13)
        Me.lblAssignTo.TabIndex = 38
        Me.lblAssignTo.Text = "Assigned"
        '
        'grpInfo
        '
        Me.grpInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpInfo.Controls.Add(Me.txtFax)
        Me.grpInfo.Controls.Add(Me.lblFax)
        Me.grpInfo.Controls.Add(Me.txtEMail)
        Me.grpInfo.Controls.Add(Me.txtMobile)
        Me.grpInfo.Controls.Add(Me.txtPhone)
        Me.grpInfo.Controls.Add(Me.lblEmail)
        Me.grpInfo.Controls.Add(Me.lblMobile)
        Me.grpInfo.Controls.Add(Me.lblPhone)
        Me.grpInfo.Location = New System.Drawing.Point(3, 3)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(770, 139)
        Me.grpInfo.TabIndex = 0
        Me.grpInfo.TabStop = False
        Me.grpInfo.Text = "Information"
        '
        'txtFax
        '
        Me.txtFax.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFax.Location = New System.Drawing.Point(63, 48)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(472, 20)
        Me.txtFax.TabIndex = 5
        '
        'lblFax
        '
        Me.lblFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFax.AutoSize = True
        Me.lblFax.BackColor = System.Drawing.Color.Transparent
        Me.lblFax.Location = New System.Drawing.Point(6, 51)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(24, 13)
        Me.lblFax.TabIndex = 8
        Me.lblFax.Text = "Fax"
        '
        'txtEMail
        '
        Me.txtEMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEMail.Location = New System.Drawing.Point(63, 100)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(698, 20)
        Me.txtEMail.TabIndex = 7
        '
        'txtMobile
        '
        Me.txtMobile.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMobile.Location = New System.Drawing.Point(63, 73)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(472, 20)
        Me.txtMobile.TabIndex = 6
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(63, 22)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(472, 20)
        Me.txtPhone.TabIndex = 4
        '
        'lblEmail
        '
        Me.lblEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmail.AutoSize = True
        Me.lblEmail.BackColor = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(6, 103)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(36, 13)
        Me.lblEmail.TabIndex = 4
        Me.lblEmail.Text = "E-Mail"
        '
        'lblMobile
        '
        Me.lblMobile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMobile.AutoSize = True
        Me.lblMobile.BackColor = System.Drawing.Color.Transparent
        Me.lblMobile.Location = New System.Drawing.Point(6, 76)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(38, 13)
        Me.lblMobile.TabIndex = 3
        Me.lblMobile.Text = "Mobile"
        '
        'lblPhone
        '
        Me.lblPhone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPhone.AutoSize = True
        Me.lblPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(6, 25)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(38, 13)
        Me.lblPhone.TabIndex = 2
        Me.lblPhone.Text = "Phone"
        '
        'UltraTabPageControl2
        '
        Me.UltraTabPageControl2.Controls.Add(Me.txtState)
        Me.UltraTabPageControl2.Controls.Add(Me.txtCompany)
        Me.UltraTabPageControl2.Controls.Add(Me.txtZIPCode)
        Me.UltraTabPageControl2.Controls.Add(Me.txtAddress)
        Me.UltraTabPageControl2.Controls.Add(Me.lblAddress)
        Me.UltraTabPageControl2.Controls.Add(Me.lblState)
        Me.UltraTabPageControl2.Controls.Add(Me.lblCompany)
        Me.UltraTabPageControl2.Controls.Add(Me.lblZIPCode)
        Me.UltraTabPageControl2.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl2.Name = "UltraTabPageControl2"
        Me.UltraTabPageControl2.Size = New System.Drawing.Size(776, 302)
        '
        'txtState
        '
        Me.txtState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtState.Location = New System.Drawing.Point(72, 242)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(341, 20)
        Me.txtState.TabIndex = 11
        '
        'txtCompany
        '
        Me.txtCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompany.FormattingEnabled = True
        Me.txtCompany.Location = New System.Drawing.Point(72, 12)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(695, 21)
        Me.txtCompany.TabIndex = 9
        '
        'txtZIPCode
        '
        Me.txtZIPCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZIPCode.Location = New System.Drawing.Point(72, 268)
        Me.txtZIPCode.Name = "txtZIPCode"
        Me.txtZIPCode.Size = New System.Drawing.Size(281, 20)
        Me.txtZIPCode.TabIndex = 12
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(72, 39)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(695, 197)
        Me.txtAddress.TabIndex = 10
        '
        'lblAddress
        '
        Me.lblAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddress.AutoSize = True
        Me.lblAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress.Location = New System.Drawing.Point(10, 42)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(45, 13)
        Me.lblAddress.TabIndex = 8
        Me.lblAddress.Text = "Address"
        '
        'lblState
        '
        Me.lblState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblState.AutoSize = True
        Me.lblState.BackColor = System.Drawing.Color.Transparent
        Me.lblState.Location = New System.Drawing.Point(10, 245)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 43
        Me.lblState.Text = "State"
        '
        'lblCompany
        '
        Me.lblCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCompany.AutoSize = True
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.Location = New System.Drawing.Point(10, 15)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(47, 13)
        Me.lblCompany.TabIndex = 6
        Me.lblCompany.Text = "Account"
        '
        'lblZIPCode
        '
        Me.lblZIPCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZIPCode.AutoSize = True
        Me.lblZIPCode.BackColor = System.Drawing.Color.Transparent
        Me.lblZIPCode.Location = New System.Drawing.Point(10, 271)
        Me.lblZIPCode.Name = "lblZIPCode"
        Me.lblZIPCode.Size = New System.Drawing.Size(50, 13)
        Me.lblZIPCode.TabIndex = 35
        Me.lblZIPCode.Text = "Zip Code"
        '
        'UltraTabPageControl3
        '
        Me.UltraTabPageControl3.Controls.Add(Me.txtNotes)
        Me.UltraTabPageControl3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl3.Name = "UltraTabPageControl3"
        Me.UltraTabPageControl3.Size = New System.Drawing.Size(776, 302)
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.Location = New System.Drawing.Point(3, 3)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(770, 296)
        Me.txtNotes.TabIndex = 13
        '
        'UltraTabPageControl4
        '
        Me.UltraTabPageControl4.Controls.Add(Me.lvwActivities)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdLinkAct)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdAddAct)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdViewAct)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdEditAct)
        Me.UltraTabPageControl4.Controls.Add(Me.cmdDeleteAct)
        Me.UltraTabPageControl4.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl4.Name = "UltraTabPageControl4"
        Me.UltraTabPageControl4.Size = New System.Drawing.Size(776, 302)
        '
        'lvwActivities
        '
        Me.lvwActivities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwActivities.FullRowSelect = True
        Me.lvwActivities.Location = New System.Drawing.Point(3, 3)
        Me.lvwActivities.MultiSelect = False
        Me.lvwActivities.Name = "lvwActivities"
        Me.lvwActivities.Size = New System.Drawing.Size(670, 296)
        Me.lvwActivities.TabIndex = 14
        Me.lvwActivities.UseCompatibleStateImageBehavior = False
        Me.lvwActivities.View = System.Windows.Forms.View.Details
        '
        'cmdLinkAct
        '
        Me.cmdLinkAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkAct.Location = New System.Drawing.Point(679, 90)
        Me.cmdLinkAct.Name = "cmdLinkAct"
        Me.cmdLinkAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkAct.TabIndex = 18
        Me.cmdLinkAct.Text = "Link"
        Me.cmdLinkAct.UseVisualStyleBackColor = True
        '
        'cmdAddAct
        '
        Me.cmdAddAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAct.Location = New System.Drawing.Point(679, 3)
        Me.cmdAddAct.Name = "cmdAddAct"
        Me.cmdAddAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddAct.TabIndex = 15
        Me.cmdAddAct.Text = "Add"
        Me.cmdAddAct.UseVisualStyleBackColor = True
        '
        'cmdViewAct
        '
        Me.cmdViewAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewAct.Location = New System.Drawing.Point(679, 119)
        Me.cmdViewAct.Name = "cmdViewAct"
        Me.cmdViewAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewAct.TabIndex = 19
        Me.cmdViewAct.Text = "View"
        Me.cmdViewAct.UseVisualStyleBackColor = True
        '
        'cmdEditAct
        '
        Me.cmdEditAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditAct.Location = New System.Drawing.Point(679, 32)
        Me.cmdEditAct.Name = "cmdEditAct"
        Me.cmdEditAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditAct.TabIndex = 16
        Me.cmdEditAct.Text = "Edit"
        Me.cmdEditAct.UseVisualStyleBackColor = True
        '
        'cmdDeleteAct
        '
        Me.cmdDeleteAct.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteAct.Location = New System.Drawing.Point(679, 61)
        Me.cmdDeleteAct.Name = "cmdDeleteAct"
        Me.cmdDeleteAct.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteAct.TabIndex = 17
        Me.cmdDeleteAct.Text = "Delete"
        Me.cmdDeleteAct.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl5
        '
        Me.UltraTabPageControl5.Controls.Add(Me.lvwAttach)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdAttachExtract)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdAddAttach)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdAttachView)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdEditAttach)
        Me.UltraTabPageControl5.Controls.Add(Me.cmdDeleteAttach)
        Me.UltraTabPageControl5.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl5.Name = "UltraTabPageControl5"
        Me.UltraTabPageControl5.Size = New System.Drawing.Size(776, 302)
        '
        'lvwAttach
        '
        Me.lvwAttach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwAttach.FullRowSelect = True
        Me.lvwAttach.Location = New System.Drawing.Point(3, 3)
        Me.lvwAttach.MultiSelect = False
        Me.lvwAttach.Name = "lvwAttach"
        Me.lvwAttach.Size = New System.Drawing.Size(670, 296)
        Me.lvwAttach.TabIndex = 20
        Me.lvwAttach.UseCompatibleStateImageBehavior = False
        Me.lvwAttach.View = System.Windows.Forms.View.Details
        '
        'cmdAttachExtract
        '
        Me.cmdAttachExtract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAttachExtract.Location = New System.Drawing.Point(679, 148)
        Me.cmdAttachExtract.Name = "cmdAttachExtract"
        Me.cmdAttachExtract.Size = New System.Drawing.Size(94, 23)
        Me.cmdAttachExtract.TabIndex = 25
        Me.cmdAttachExtract.Text = "Extract"
        Me.cmdAttachExtract.UseVisualStyleBackColor = True
        '
        'cmdAddAttach
        '
        Me.cmdAddAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAttach.Location = New System.Drawing.Point(679, 3)
        Me.cmdAddAttach.Name = "cmdAddAttach"
        Me.cmdAddAttach.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddAttach.TabIndex = 21
        Me.cmdAddAttach.Text = "Add"
        Me.cmdAddAttach.UseVisualStyleBackColor = True
        '
        'cmdAttachView
        '
        Me.cmdAttachView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAttachView.Location = New System.Drawing.Point(679, 119)
        Me.cmdAttachView.Name = "cmdAttachView"
        Me.cmdAttachView.Size = New System.Drawing.Size(94, 23)
        Me.cmdAttachView.TabIndex = 24
        Me.cmdAttachView.Text = "View"
        Me.cmdAttachView.UseVisualStyleBackColor = True
        '
        'cmdEditAttach
        '
        Me.cmdEditAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditAttach.Location = New System.Drawing.Point(679, 32)
        Me.cmdEditAttach.Name = "cmdEditAttach"
        Me.cmdEditAttach.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditAttach.TabIndex = 22
        Me.cmdEditAttach.Text = "Edit"
        Me.cmdEditAttach.UseVisualStyleBackColor = True
        '
        'cmdDeleteAttach
        '
        Me.cmdDeleteAttach.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteAttach.Location = New System.Drawing.Point(679, 61)
        Me.cmdDeleteAttach.Name = "cmdDeleteAttach"
        Me.cmdDeleteAttach.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteAttach.TabIndex = 23
        Me.cmdDeleteAttach.Text = "Delete"
        Me.cmdDeleteAttach.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl6
        '
        Me.UltraTabPageControl6.Controls.Add(Me.lvwOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdLinkOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdAddOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdViewOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdEditOpp)
        Me.UltraTabPageControl6.Controls.Add(Me.cmdDeleteOpp)
        Me.UltraTabPageControl6.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl6.Name = "UltraTabPageControl6"
        Me.UltraTabPageControl6.Size = New System.Drawing.Size(776, 302)
        '
        'lvwOpp
        '
        Me.lvwOpp.AllowColumnReorder = True
        Me.lvwOpp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwOpp.FullRowSelect = True
        Me.lvwOpp.HideSelection = False
        Me.lvwOpp.Location = New System.Drawing.Point(3, 3)
        Me.lvwOpp.MultiSelect = False
        Me.lvwOpp.Name = "lvwOpp"
        Me.lvwOpp.Size = New System.Drawing.Size(670, 296)
        Me.lvwOpp.TabIndex = 26
        Me.lvwOpp.UseCompatibleStateImageBehavior = False
        Me.lvwOpp.View = System.Windows.Forms.View.Details
        '
        'cmdLinkOpp
        '
        Me.cmdLinkOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkOpp.Location = New System.Drawing.Point(679, 90)
        Me.cmdLinkOpp.Name = "cmdLinkOpp"
        Me.cmdLinkOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkOpp.TabIndex = 30
        Me.cmdLinkOpp.Text = "Link"
        Me.cmdLinkOpp.UseVisualStyleBackColor = True
        '
        'cmdAddOpp
        '
        Me.cmdAddOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddOpp.Location = New System.Drawing.Point(679, 3)
        Me.cmdAddOpp.Name = "cmdAddOpp"
        Me.cmdAddOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddOpp.TabIndex = 27
        Me.cmdAddOpp.Text = "Add"
        Me.cmdAddOpp.UseVisualStyleBackColor = True
        '
        'cmdViewOpp
        '
        Me.cmdViewOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewOpp.Location = New System.Drawing.Point(679, 119)
        Me.cmdViewOpp.Name = "cmdViewOpp"
        Me.cmdViewOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewOpp.TabIndex = 31
        Me.cmdViewOpp.Text = "View"
        Me.cmdViewOpp.UseVisualStyleBackColor = True
        '
        'cmdEditOpp
        '
        Me.cmdEditOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditOpp.Location = New System.Drawing.Point(679, 32)
        Me.cmdEditOpp.Name = "cmdEditOpp"
        Me.cmdEditOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditOpp.TabIndex = 28
        Me.cmdEditOpp.Text = "Edit"
        Me.cmdEditOpp.UseVisualStyleBackColor = True
        '
        'cmdDeleteOpp
        '
        Me.cmdDeleteOpp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteOpp.Location = New System.Drawing.Point(679, 61)
        Me.cmdDeleteOpp.Name = "cmdDeleteOpp"
        Me.cmdDeleteOpp.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteOpp.TabIndex = 29
        Me.cmdDeleteOpp.Text = "Delete"
        Me.cmdDeleteOpp.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl7
        '
        Me.UltraTabPageControl7.Controls.Add(Me.lvwAccounts)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdLinkAcc)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdAddAcc)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdViewAcc)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdEditAcc)
        Me.UltraTabPageControl7.Controls.Add(Me.cmdDeleteAcc)
        Me.UltraTabPageControl7.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl7.Name = "UltraTabPageControl7"
        Me.UltraTabPageControl7.Size = New System.Drawing.Size(776, 302)
        '
        'lvwAccounts
        '
        Me.lvwAccounts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwAccounts.FullRowSelect = True
        Me.lvwAccounts.Location = New System.Drawing.Point(3, 3)
        Me.lvwAccounts.MultiSelect = False
        Me.lvwAccounts.Name = "lvwAccounts"
        Me.lvwAccounts.Size = New System.Drawing.Size(670, 296)
        Me.lvwAccounts.TabIndex = 32
        Me.lvwAccounts.UseCompatibleStateImageBehavior = False
        Me.lvwAccounts.View = System.Windows.Forms.View.Details
        '
        'cmdLinkAcc
        '
        Me.cmdLinkAcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdLinkAcc.Location = New System.Drawing.Point(679, 90)
        Me.cmdLinkAcc.Name = "cmdLinkAcc"
        Me.cmdLinkAcc.Size = New System.Drawing.Size(94, 23)
        Me.cmdLinkAcc.TabIndex = 36
        Me.cmdLinkAcc.Text = "Link"
        Me.cmdLinkAcc.UseVisualStyleBackColor = True
        '
        'cmdAddAcc
        '
        Me.cmdAddAcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAddAcc.Location = New System.Drawing.Point(679, 3)
        Me.cmdAddAcc.Name = "cmdAddAcc"
        Me.cmdAddAcc.Size = New System.Drawing.Size(94, 23)
        Me.cmdAddAcc.TabIndex = 33
        Me.cmdAddAcc.Text = "Add"
        Me.cmdAddAcc.UseVisualStyleBackColor = True
        '
        'cmdViewAcc
        '
        Me.cmdViewAcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdViewAcc.Location = New System.Drawing.Point(679, 119)
        Me.cmdViewAcc.Name = "cmdViewAcc"
        Me.cmdViewAcc.Size = New System.Drawing.Size(94, 23)
        Me.cmdViewAcc.TabIndex = 37
        Me.cmdViewAcc.Text = "View"
        Me.cmdViewAcc.UseVisualStyleBackColor = True
        '
        'cmdEditAcc
        '
        Me.cmdEditAcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditAcc.Location = New System.Drawing.Point(679, 32)
        Me.cmdEditAcc.Name = "cmdEditAcc"
        Me.cmdEditAcc.Size = New System.Drawing.Size(94, 23)
        Me.cmdEditAcc.TabIndex = 34
        Me.cmdEditAcc.Text = "Edit"
        Me.cmdEditAcc.UseVisualStyleBackColor = True
        '
        'cmdDeleteAcc
        '
        Me.cmdDeleteAcc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteAcc.Location = New System.Drawing.Point(679, 61)
        Me.cmdDeleteAcc.Name = "cmdDeleteAcc"
        Me.cmdDeleteAcc.Size = New System.Drawing.Size(94, 23)
        Me.cmdDeleteAcc.TabIndex = 35
        Me.cmdDeleteAcc.Text = "Delete"
        Me.cmdDeleteAcc.UseVisualStyleBackColor = True
        '
        'UltraTabPageControl8
        '
        Me.UltraTabPageControl8.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabPageControl8.Name = "UltraTabPageControl8"
        Me.UltraTabPageControl8.Size = New System.Drawing.Size(776, 302)
        '
        'chkActive
        '
        Me.chkActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkActive.AutoSize = True
        Me.chkActive.BackColor = System.Drawing.Color.Transparent
        Me.chkActive.Checked = True
        Me.chkActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActive.Location = New System.Drawing.Point(724, 63)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(56, 17)
        Me.chkActive.TabIndex = 3
        Me.chkActive.Text = "Active"
        Me.chkActive.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(453, 63)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(23, 23)
        Me.cmdNext.TabIndex = 18
        Me.cmdNext.Text = ">"
        Me.cmdNext.UseVisualStyleBackColor = True
        Me.cmdNext.Visible = False
        '
        'cmdPrev
        '
        Me.cmdPrev.Location = New System.Drawing.Point(424, 63)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Size = New System.Drawing.Size(23, 23)
        Me.cmdPrev.TabIndex = 17
        Me.cmdPrev.Text = "<"
        Me.cmdPrev.UseVisualStyleBackColor = True
        Me.cmdPrev.Visible = False
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(482, 63)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(94, 23)
        Me.cmdUpdate.TabIndex = 16
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(582, 63)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 23)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Visible = False
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.Location = New System.Drawing.Point(87, 61)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(297, 20)
        Me.txtTitle.TabIndex = 1
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Location = New System.Drawing.Point(8, 64)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(27, 13)
        Me.lblTitle.TabIndex = 24
        Me.lblTitle.Text = "Title"
        '
        'txtLastName
        '
        Me.txtLastName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLastName.Location = New System.Drawing.Point(485, 35)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(295, 20)
        Me.txtLastName.TabIndex = 2
        '
        'txtFirstName
        '
        Me.txtFirstName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirstName.Location = New System.Drawing.Point(87, 35)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(297, 20)
        Me.txtFirstName.TabIndex = 0
        '
        'lblLastName
        '
        Me.lblLastName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLastName.AutoSize = True
        Me.lblLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblLastName.Location = New System.Drawing.Point(421, 38)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(58, 13)
        Me.lblLastName.TabIndex = 21
        Me.lblLastName.Text = "Last Name"
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstName.Location = New System.Drawing.Point(8, 42)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(57, 13)
        Me.lblFirstName.TabIndex = 20
        Me.lblFirstName.Text = "First Name"
        '
        'tabDetail
        '
        Me.tabDetail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabDetail.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl1)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl2)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl3)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl4)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl5)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl6)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl7)
        Me.tabDetail.Controls.Add(Me.UltraTabPageControl8)
        Me.tabDetail.Location = New System.Drawing.Point(6, 103)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabDetail.Size = New System.Drawing.Size(778, 325)
        Me.tabDetail.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.tabDetail.TabIndex = 26
        UltraTab2.TabPage = Me.UltraTabPageControl1
        UltraTab2.Text = "Details"
        UltraTab3.TabPage = Me.UltraTabPageControl2
        UltraTab3.Text = "Address"
        UltraTab4.TabPage = Me.UltraTabPageControl3
        UltraTab4.Text = "Note"
        UltraTab5.TabPage = Me.UltraTabPageControl4
        UltraTab5.Text = "Activities"
        UltraTab6.TabPage = Me.UltraTabPageControl5
        UltraTab6.Text = "Attachments"
        UltraTab7.TabPage = Me.UltraTabPageControl6
        UltraTab7.Text = "Opportunities"
        UltraTab1.TabPage = Me.UltraTabPageControl7
        UltraTab1.Text = "Accounts"
        UltraTab8.TabPage = Me.UltraTabPageControl8
        UltraTab8.Text = "Custom Fields"
        Me.tabDetail.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6, UltraTab7, UltraTab1, UltraTab8})
        Me.tabDetail.ViewStyle = Infragistics.Win.UltraWinTabControl.ViewStyle.Office2007
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(776, 302)
        '
        'editToolbar
        '
        Me.editToolbar.DesignerFlags = 1
        Me.editToolbar.DockWithinContainer = Me
        Me.editToolbar.Ribbon.ApplicationMenu.ToolAreaLeft.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        RibbonGroup1.Key = "ribbonGroup1"
        ButtonTool2.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool3.InstanceProps.IsFirstInGroup = True
        ButtonTool3.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        ButtonTool4.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool3, ButtonTool4})
        RibbonGroup2.Key = "ribbonGroup2"
        PopupMenuTool1.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        RibbonGroup3.Key = "ribbonGroup3"
        ButtonTool5.InstanceProps.PreferredSizeOnRibbon = Infragistics.Win.UltraWinToolbars.RibbonToolSize.Large
        RibbonGroup3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5})
        RibbonTab1.Groups.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonGroup() {RibbonGroup1, RibbonGroup2, RibbonGroup3})
        RibbonTab1.Key = "ribbon1"
        Me.editToolbar.Ribbon.Tabs.AddRange(New Infragistics.Win.UltraWinToolbars.RibbonTab() {RibbonTab1})
        Me.editToolbar.Ribbon.Visible = True
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool9.SharedProps.AppearancesLarge.Appearance = Appearance2
        ButtonTool9.SharedProps.Caption = "Close"
        ButtonTool9.SharedProps.DescriptionOnMenu = "Close current window."
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool10.SharedProps.AppearancesLarge.Appearance = Appearance3
        ButtonTool10.SharedProps.Caption = "Save && Close"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool11.SharedProps.AppearancesLarge.Appearance = Appearance4
        ButtonTool11.SharedProps.Caption = "Send E-Mail"
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        PopupMenuTool2.SharedProps.AppearancesLarge.Appearance = Appearance5
        PopupMenuTool2.SharedProps.Caption = "Spelling"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool12, ButtonTool6})
        Appearance6.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        ButtonTool7.SharedProps.AppearancesLarge.Appearance = Appearance6
        ButtonTool7.SharedProps.Caption = "Activity Report"
        ButtonTool8.SharedProps.Caption = "Check Address"
        ButtonTool13.SharedProps.Caption = "Check Note"
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        ButtonTool14.SharedProps.AppearancesLarge.Appearance = Appearance7
        ButtonTool14.SharedProps.Caption = "Set Action Plan"
        Me.editToolbar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, PopupMenuTool2, ButtonTool7, ButtonTool8, ButtonTool13, ButtonTool14})
        '
        'frmContactsEdit_Fill_Panel
        '
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.lblStatusMain)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.cmdPrev)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.cmdUpdate)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.tabDetail)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.txtTitle)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.txtLastName)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.txtFirstName)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.lblLastName)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.lblFirstName)
        Me.frmContactsEdit_Fill_Panel.Controls.Add(Me.chkActive)
        Me.frmContactsEdit_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmContactsEdit_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmContactsEdit_Fill_Panel.Location = New System.Drawing.Point(4, 147)
        Me.frmContactsEdit_Fill_Panel.Name = "frmContactsEdit_Fill_Panel"
        Me.frmContactsEdit_Fill_Panel.Size = New System.Drawing.Size(790, 434)
        Me.frmContactsEdit_Fill_Panel.TabIndex = 0
        '
        'lblStatusMain
        '
        Me.lblStatusMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(144, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(174, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.SystemColors.ControlDark
        Appearance1.ForeColor = System.Drawing.SystemColors.HighlightText
        Appearance1.TextHAlignAsString = "Left"
        Me.lblStatusMain.Appearance = Appearance1
        Me.lblStatusMain.BorderStyleOuter = Infragistics.Win.UIElementBorderStyle.Solid
        Me.lblStatusMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusMain.Location = New System.Drawing.Point(11, 6)
        Me.lblStatusMain.Name = "lblStatusMain"
        Me.lblStatusMain.Size = New System.Drawing.Size(770, 23)
        Me.lblStatusMain.TabIndex = 44
        Me.lblStatusMain.WrapText = False
        '
        '_frmContactsEdit_Toolbars_Dock_Area_Left
        '
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.InitialResizeAreaExtent = 4
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 147)
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.Name = "_frmContactsEdit_Toolbars_Dock_Area_Left"
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(4, 434)
        Me._frmContactsEdit_Toolbars_Dock_Area_Left.ToolbarsManager = Me.editToolbar
        '
        '_frmContactsEdit_Toolbars_Dock_Area_Right
        '
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.InitialResizeAreaExtent = 4
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(794, 147)
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.Name = "_frmContactsEdit_Toolbars_Dock_Area_Right"
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(4, 434)
        Me._frmContactsEdit_Toolbars_Dock_Area_Right.ToolbarsManager = Me.editToolbar
        '
        '_frmContactsEdit_Toolbars_Dock_Area_Top
        '
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.Name = "_frmContactsEdit_Toolbars_Dock_Area_Top"
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(798, 147)
        Me._frmContactsEdit_Toolbars_Dock_Area_Top.ToolbarsManager = Me.editToolbar
        '
        '_frmContactsEdit_Toolbars_Dock_Area_Bottom
        '
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.InitialResizeAreaExtent = 4
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 581)
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.Name = "_frmContactsEdit_Toolbars_Dock_Area_Bottom"
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(798, 4)
        Me._frmContactsEdit_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.editToolbar
        '
        'frmContactsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 585)
        Me.Controls.Add(Me.frmContactsEdit_Fill_Panel)
        Me.Controls.Add(Me._frmContactsEdit_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmContactsEdit_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmContactsEdit_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmContactsEdit_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(526, 416)
        Me.Name = "frmContactsEdit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contacts"
        Me.UltraTabPageControl1.ResumeLayout(False)
        Me.grpAssign.ResumeLayout(False)
        Me.grpAssign.PerformLayout()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.UltraTabPageControl2.ResumeLayout(False)
        Me.UltraTabPageControl2.PerformLayout()
        Me.UltraTabPageControl3.ResumeLayout(False)
        Me.UltraTabPageControl3.PerformLayout()
        Me.UltraTabPageControl4.ResumeLayout(False)
        Me.UltraTabPageControl5.ResumeLayout(False)
        Me.UltraTabPageControl6.ResumeLayout(False)
        Me.UltraTabPageControl7.ResumeLayout(False)
        CType(Me.tabDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetail.ResumeLayout(False)
        CType(Me.editToolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmContactsEdit_Fill_Panel.ResumeLayout(False)
        Me.frmContactsEdit_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents cmdPrev As System.Windows.Forms.Button
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents cmdAttachView As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAttach As System.Windows.Forms.Button
    Friend WithEvents cmdEditAttach As System.Windows.Forms.Button
    Friend WithEvents cmdAddAttach As System.Windows.Forms.Button
    Friend WithEvents lvwAttach As System.Windows.Forms.ListView
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents cmdViewAct As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAct As System.Windows.Forms.Button
    Friend WithEvents cmdEditAct As System.Windows.Forms.Button
    Friend WithEvents cmdAddAct As System.Windows.Forms.Button
    Friend WithEvents lvwActivities As System.Windows.Forms.ListView
    Friend WithEvents cmdLinkAct As System.Windows.Forms.Button
    Friend WithEvents txtCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cmdLinkOpp As System.Windows.Forms.Button
    Friend WithEvents cmdViewOpp As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteOpp As System.Windows.Forms.Button
    Friend WithEvents cmdEditOpp As System.Windows.Forms.Button
    Friend WithEvents cmdAddOpp As System.Windows.Forms.Button
    Friend WithEvents lvwOpp As System.Windows.Forms.ListView
    Friend WithEvents cmdLinkAcc As System.Windows.Forms.Button
    Friend WithEvents cmdViewAcc As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteAcc As System.Windows.Forms.Button
    Friend WithEvents cmdEditAcc As System.Windows.Forms.Button
    Friend WithEvents cmdAddAcc As System.Windows.Forms.Button
    Friend WithEvents lvwAccounts As System.Windows.Forms.ListView
    Friend WithEvents cmdAttachExtract As System.Windows.Forms.Button
    Friend WithEvents txtZIPCode As System.Windows.Forms.TextBox
    Friend WithEvents lblZIPCode As System.Windows.Forms.Label
    Friend WithEvents grpAssign As System.Windows.Forms.GroupBox
    Friend WithEvents cboAssign As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssignTo As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents tabDetail As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl4 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl5 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl6 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl7 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl8 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents editToolbar As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents frmContactsEdit_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmContactsEdit_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmContactsEdit_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmContactsEdit_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmContactsEdit_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents lblStatusMain As Infragistics.Win.Misc.UltraLabel
End Class
