<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToDoEdit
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
        Me.lblSummary = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.lblImportance = New System.Windows.Forms.Label
        Me.cboImportance = New System.Windows.Forms.ComboBox
        Me.lblAssign = New System.Windows.Forms.Label
        Me.cboAssign = New System.Windows.Forms.ComboBox
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblTime = New System.Windows.Forms.Label
        Me.cboHour = New System.Windows.Forms.ComboBox
        Me.cboMin = New System.Windows.Forms.ComboBox
        Me.cboAMPM = New System.Windows.Forms.ComboBox
        Me.chkPrivate = New System.Windows.Forms.CheckBox
        Me.chkCompleted = New System.Windows.Forms.CheckBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblSummary
        '
        Me.lblSummary.AutoSize = True
        Me.lblSummary.Location = New System.Drawing.Point(12, 18)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.TabIndex = 0
        Me.lblSummary.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Location = New System.Drawing.Point(110, 15)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(390, 20)
        Me.txtSummary.TabIndex = 1
        '
        'lblImportance
        '
        Me.lblImportance.AutoSize = True
        Me.lblImportance.Location = New System.Drawing.Point(12, 48)
        Me.lblImportance.Name = "lblImportance"
        Me.lblImportance.TabIndex = 2
        Me.lblImportance.Text = "Importance:"
        '
        'cboImportance
        '
        Me.cboImportance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImportance.FormattingEnabled = True
        Me.cboImportance.Location = New System.Drawing.Point(110, 45)
        Me.cboImportance.Name = "cboImportance"
        Me.cboImportance.Size = New System.Drawing.Size(150, 21)
        Me.cboImportance.TabIndex = 3
        '
        'lblAssign
        '
        Me.lblAssign.AutoSize = True
        Me.lblAssign.Location = New System.Drawing.Point(12, 78)
        Me.lblAssign.Name = "lblAssign"
        Me.lblAssign.TabIndex = 4
        Me.lblAssign.Text = "Assigned To:"
        '
        'cboAssign
        '
        Me.cboAssign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAssign.FormattingEnabled = True
        Me.cboAssign.Location = New System.Drawing.Point(110, 75)
        Me.cboAssign.Name = "cboAssign"
        Me.cboAssign.Size = New System.Drawing.Size(200, 21)
        Me.cboAssign.TabIndex = 5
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
        'cboHour
        '
        Me.cboHour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboHour.FormattingEnabled = True
        Me.cboHour.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboHour.Location = New System.Drawing.Point(290, 105)
        Me.cboHour.Name = "cboHour"
        Me.cboHour.Size = New System.Drawing.Size(45, 21)
        Me.cboHour.TabIndex = 9
        '
        'cboMin
        '
        Me.cboMin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboMin.FormattingEnabled = True
        Me.cboMin.Items.AddRange(New Object() {"00", "05", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55"})
        Me.cboMin.Location = New System.Drawing.Point(340, 105)
        Me.cboMin.Name = "cboMin"
        Me.cboMin.Size = New System.Drawing.Size(45, 21)
        Me.cboMin.TabIndex = 10
        '
        'cboAMPM
        '
        Me.cboAMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cboAMPM.FormattingEnabled = True
        Me.cboAMPM.Items.AddRange(New Object() {"AM", "PM"})
        Me.cboAMPM.Location = New System.Drawing.Point(390, 105)
        Me.cboAMPM.Name = "cboAMPM"
        Me.cboAMPM.Size = New System.Drawing.Size(50, 21)
        Me.cboAMPM.TabIndex = 11
        '
        'chkPrivate
        '
        Me.chkPrivate.AutoSize = True
        Me.chkPrivate.UseVisualStyleBackColor = True
        Me.chkPrivate.Location = New System.Drawing.Point(110, 137)
        Me.chkPrivate.Name = "chkPrivate"
        Me.chkPrivate.TabIndex = 12
        Me.chkPrivate.Text = "Public"
        '
        'chkCompleted
        '
        Me.chkCompleted.AutoSize = True
        Me.chkCompleted.UseVisualStyleBackColor = True
        Me.chkCompleted.Location = New System.Drawing.Point(200, 137)
        Me.chkCompleted.Name = "chkCompleted"
        Me.chkCompleted.TabIndex = 13
        Me.chkCompleted.Text = "Completed"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 168)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 14
        Me.lblDescription.Text = "Description:"
        '
        'txtDescription
        '
        Me.txtDescription.Multiline = True
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Location = New System.Drawing.Point(110, 165)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(390, 150)
        Me.txtDescription.TabIndex = 15
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 330)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 26)
        Me.lblStatus.TabIndex = 16
        '
        'cmdUpdate
        '
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Location = New System.Drawing.Point(340, 362)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(80, 24)
        Me.cmdUpdate.TabIndex = 17
        Me.cmdUpdate.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(428, 362)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "&Close"
        '
        'frmToDoEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 400)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.chkCompleted)
        Me.Controls.Add(Me.chkPrivate)
        Me.Controls.Add(Me.cboAMPM)
        Me.Controls.Add(Me.cboMin)
        Me.Controls.Add(Me.cboHour)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.cboAssign)
        Me.Controls.Add(Me.lblAssign)
        Me.Controls.Add(Me.cboImportance)
        Me.Controls.Add(Me.lblImportance)
        Me.Controls.Add(Me.txtSummary)
        Me.Controls.Add(Me.lblSummary)
        Me.Name = "frmToDoEdit"
        Me.Text = "To Do"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSummary As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents lblImportance As System.Windows.Forms.Label
    Friend WithEvents cboImportance As System.Windows.Forms.ComboBox
    Friend WithEvents lblAssign As System.Windows.Forms.Label
    Friend WithEvents cboAssign As System.Windows.Forms.ComboBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents cboHour As System.Windows.Forms.ComboBox
    Friend WithEvents cboMin As System.Windows.Forms.ComboBox
    Friend WithEvents cboAMPM As System.Windows.Forms.ComboBox
    Friend WithEvents chkPrivate As System.Windows.Forms.CheckBox
    Friend WithEvents chkCompleted As System.Windows.Forms.CheckBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
