<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivitiesLink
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
        Me.lblFilter = New System.Windows.Forms.Label
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.lvwActivities = New System.Windows.Forms.ListView
        Me.cmdLink = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblFilter
        '
        Me.lblFilter.AutoSize = True
        Me.lblFilter.Location = New System.Drawing.Point(12, 15)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.TabIndex = 0
        Me.lblFilter.Text = "Show:"
        '
        'cboFilter
        '
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"My Activities", "All Activities"})
        Me.cboFilter.Location = New System.Drawing.Point(60, 12)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(200, 21)
        Me.cboFilter.TabIndex = 1
        '
        'lvwActivities
        '
        Me.lvwActivities.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lvwActivities.FullRowSelect = True
        Me.lvwActivities.HideSelection = False
        Me.lvwActivities.UseCompatibleStateImageBehavior = False
        Me.lvwActivities.View = System.Windows.Forms.View.Details
        Me.lvwActivities.Location = New System.Drawing.Point(12, 42)
        Me.lvwActivities.Name = "lvwActivities"
        Me.lvwActivities.Size = New System.Drawing.Size(676, 350)
        Me.lvwActivities.TabIndex = 2
        '
        'cmdLink
        '
        Me.cmdLink.UseVisualStyleBackColor = True
        Me.cmdLink.Location = New System.Drawing.Point(520, 404)
        Me.cmdLink.Name = "cmdLink"
        Me.cmdLink.Size = New System.Drawing.Size(80, 24)
        Me.cmdLink.TabIndex = 3
        Me.cmdLink.Text = "&Link"
        '
        'cmdClose
        '
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(608, 404)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "&Close"
        '
        'frmActivitiesLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 440)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdLink)
        Me.Controls.Add(Me.lvwActivities)
        Me.Controls.Add(Me.cboFilter)
        Me.Controls.Add(Me.lblFilter)
        Me.Name = "frmActivitiesLink"
        Me.Text = "Link Activities"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lvwActivities As System.Windows.Forms.ListView
    Friend WithEvents cmdLink As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
