<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivitiesEdit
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
        Me.tabDetail = New System.Windows.Forms.TabControl
        Me.tabDetails = New System.Windows.Forms.TabPage
        Me.tabLinks = New System.Windows.Forms.TabPage
        Me.lblType = New System.Windows.Forms.Label
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.lblAssign = New System.Windows.Forms.Label
        Me.cboAssign = New System.Windows.Forms.ComboBox
        Me.lblReference = New System.Windows.Forms.Label
        Me.txtReference = New System.Windows.Forms.TextBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblTime = New System.Windows.Forms.Label
        Me.cboHourFrom = New System.Windows.Forms.ComboBox
        Me.cboMinFrom = New System.Windows.Forms.ComboBox
        Me.cboAMPMFrom = New System.Windows.Forms.ComboBox
        Me.lblDuration = New System.Windows.Forms.Label
        Me.txtDuration = New System.Windows.Forms.TextBox
        Me.chkPrivate = New System.Windows.Forms.CheckBox
        Me.chkCompleted = New System.Windows.Forms.CheckBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lvwLinks = New System.Windows.Forms.ListView
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.tabDetail.SuspendLayout()
        Me.tabDetails.SuspendLayout()
        Me.tabLinks.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabDetail
        '
        Me.tabDetail.Controls.Add(Me.tabDetails)
        Me.tabDetail.Controls.Add(Me.tabLinks)
        Me.tabDetail.Location = New System.Drawing.Point(12, 12)
        Me.tabDetail.Name = "tabDetail"
        Me.tabDetail.Size = New System.Drawing.Size(536, 380)
        Me.tabDetail.TabIndex = 0
        '
        'tabDetails
        '
        Me.tabDetails.Controls.Add(Me.txtDescription)
        Me.tabDetails.Controls.Add(Me.lblDescription)
        Me.tabDetails.Controls.Add(Me.chkCompleted)
        Me.tabDetails.Controls.Add(Me.chkPrivate)
        Me.tabDetails.Controls.Add(Me.txtDuration)
        Me.tabDetails.Controls.Add(Me.lblDuration)
        Me.tabDetails.Controls.Add(Me.cboAMPMFrom)
        Me.tabDetails.Controls.Add(Me.cboMinFrom)
        Me.tabDetails.Controls.Add(Me.cboHourFrom)
        Me.tabDetails.Controls.Add(Me.lblTime)
        Me.tabDetails.Controls.Add(Me.dtpDate)
        Me.tabDetails.Controls.Add(Me.lblDate)
        Me.tabDetails.Controls.Add(Me.txtReference)
        Me.tabDetails.Controls.Add(Me.lblReference)
        Me.tabDetails.Controls.Add(Me.cboAssign)
        Me.tabDetails.Controls.Add(Me.lblAssign)
        Me.tabDetails.Controls.Add(Me.cboType)
        Me.tabDetails.Controls.Add(Me.lblType)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.Text = "Details"
        '
        'tabLinks
        '
        Me.tabLinks.Controls.Add(Me.lvwLinks)
        Me.tabLinks.Name = "tabLinks"
        Me.tabLinks.Text = "Links"
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(12, 18)
        Me.lblType.Name = "lblType"
        Me.lblType.TabIndex = 0
        Me.lblType.Text = "Type:"
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(110, 15)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(200, 21)
        Me.cboType.TabIndex = 1
        '
        'lblAssign
        '
        Me.lblAssign.AutoSize = True
        Me.lblAssign.Location = New System.Drawing.Point(12, 48)
        Me.lblAssign.Name = "lblAssign"
        Me.lblAssign.TabIndex = 2
        Me.lblAssign.Text = "Assigned To:"
        '
        'cboAssign
        '
        Me.cboAssign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssign.FormattingEnabled = True
        Me.cboAssign.Location = New System.Drawing.Point(110, 45)
        Me.cboAssign.Name = "cboAssign"
        Me.cboAssign.Size = New System.Drawing.Size(200, 21)
        Me.cboAssign.TabIndex = 3
        '
        'lblReference
        '
        Me.lblReference.AutoSize = True
        Me.lblReference.Location = New System.Drawing.Point(12, 78)
        Me.lblReference.Name = "lblReference"
        Me.lblReference.TabIndex = 4
        Me.lblReference.Text = "Reference:"
        '
        'txtReference
        '
        Me.txtReference.Location = New System.Drawing.Point(110, 75)
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Size = New System.Drawing.Size(400, 20)
        Me.txtReference.TabIndex = 5
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(12, 108)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.TabIndex = 6
        Me.lblDate.Text = "Due Date:"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(110, 105)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpDate.TabIndex = 7
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Location = New System.Drawing.Point(250, 108)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.TabIndex = 8
        Me.lblTime.Text = "Time:"
        '
        'cboHourFrom
        '
        Me.cboHourFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboHourFrom.FormattingEnabled = True
        Me.cboHourFrom.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboHourFrom.Location = New System.Drawing.Point(290, 105)
        Me.cboHourFrom.Name = "cboHourFrom"
        Me.cboHourFrom.Size = New System.Drawing.Size(45, 21)
        Me.cboHourFrom.TabIndex = 9
        '
        'cboMinFrom
        '
        Me.cboMinFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboMinFrom.FormattingEnabled = True
        Me.cboMinFrom.Items.AddRange(New Object() {"00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.cboMinFrom.Location = New System.Drawing.Point(340, 105)
        Me.cboMinFrom.Name = "cboMinFrom"
        Me.cboMinFrom.Size = New System.Drawing.Size(45, 21)
        Me.cboMinFrom.TabIndex = 10
        '
        'cboAMPMFrom
        '
        Me.cboAMPMFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboAMPMFrom.FormattingEnabled = True
        Me.cboAMPMFrom.Items.AddRange(New Object() {"AM", "PM"})
        Me.cboAMPMFrom.Location = New System.Drawing.Point(390, 105)
        Me.cboAMPMFrom.Name = "cboAMPMFrom"
        Me.cboAMPMFrom.Size = New System.Drawing.Size(50, 21)
        Me.cboAMPMFrom.TabIndex = 11
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Location = New System.Drawing.Point(12, 138)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.TabIndex = 12
        Me.lblDuration.Text = "Duration (Min):"
        '
        'txtDuration
        '
        Me.txtDuration.Location = New System.Drawing.Point(110, 135)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(60, 20)
        Me.txtDuration.TabIndex = 13
        '
        'chkPrivate
        '
        Me.chkPrivate.AutoSize = True
        Me.chkPrivate.UseVisualStyleBackColor = True
        Me.chkPrivate.Location = New System.Drawing.Point(200, 137)
        Me.chkPrivate.Name = "chkPrivate"
        Me.chkPrivate.TabIndex = 14
        Me.chkPrivate.Text = "Private"
        '
        'chkCompleted
        '
        Me.chkCompleted.AutoSize = True
        Me.chkCompleted.UseVisualStyleBackColor = True
        Me.chkCompleted.Location = New System.Drawing.Point(290, 137)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.TabIndex = 15
        Me.chkCompleted.Text = "Completed"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 168)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 16
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Location = New System.Drawing.Point(110, 165)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(400, 175)
        Me.txtDescription.TabIndex = 17
        '
        'lvwLinks
        '
        Me.lvwLinks.FullRowSelect = True
        Me.lvwLinks.HideSelection = False
        Me.lvwLinks.UseCompatibleStateImageBehavior = False
        Me.lvwLinks.View = System.Windows.Forms.View.Details
        Me.lvwLinks.Location = New System.Drawing.Point(6, 6)
        Me.lvwLinks.Name = "lvwLinks"
        Me.lvwLinks.Size = New System.Drawing.Size(516, 342)
        Me.lvwLinks.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 405)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 30)
        Me.lblStatus.TabIndex = 1
        '
        'cmdUpdate
        '
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Location = New System.Drawing.Point(380, 430)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(80, 24)
        Me.cmdUpdate.TabIndex = 2
        Me.cmdUpdate.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(468, 430)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "&Close"
        '
        'frmActivitiesEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 470)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.tabDetail)
        Me.Name = "frmActivitiesEdit"
        Me.Text = "Activity"
        Me.tabLinks.ResumeLayout(False)
        Me.tabLinks.PerformLayout()
        Me.tabDetails.ResumeLayout(False)
        Me.tabDetails.PerformLayout()
        Me.tabDetail.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabDetail As System.Windows.Forms.TabControl
    Friend WithEvents tabDetails As System.Windows.Forms.TabPage
    Friend WithEvents tabLinks As System.Windows.Forms.TabPage
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssign As System.Windows.Forms.Label
    Friend WithEvents cboAssign As System.Windows.Forms.ComboBox
    Friend WithEvents lblReference As System.Windows.Forms.Label
    Friend WithEvents txtReference As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents cboHourFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboMinFrom As System.Windows.Forms.ComboBox
    Friend WithEvents cboAMPMFrom As System.Windows.Forms.ComboBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents chkPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lvwLinks As System.Windows.Forms.ListView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
