<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServerEMailQueue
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServerEMailQueue))
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdRefresh = New System.Windows.Forms.Button
        Me.lvwServerEMailQueue = New System.Windows.Forms.ListView
        Me.cmdProcessSMTP = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdDelete
        '
        Me.cmdDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdDelete.Location = New System.Drawing.Point(112, 12)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(94, 23)
        Me.cmdDelete.TabIndex = 16
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdRefresh
        '
        Me.cmdRefresh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdRefresh.Location = New System.Drawing.Point(12, 12)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(94, 23)
        Me.cmdRefresh.TabIndex = 15
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'lvwServerEMailQueue
        '
        Me.lvwServerEMailQueue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvwServerEMailQueue.FullRowSelect = True
        Me.lvwServerEMailQueue.Location = New System.Drawing.Point(12, 41)
        Me.lvwServerEMailQueue.Name = "lvwServerEMailQueue"
        Me.lvwServerEMailQueue.Size = New System.Drawing.Size(629, 397)
        Me.lvwServerEMailQueue.TabIndex = 17
        Me.lvwServerEMailQueue.UseCompatibleStateImageBehavior = False
        '
        'cmdProcessSMTP
        '
        Me.cmdProcessSMTP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdProcessSMTP.Location = New System.Drawing.Point(212, 12)
        Me.cmdProcessSMTP.Name = "cmdProcessSMTP"
        Me.cmdProcessSMTP.Size = New System.Drawing.Size(94, 23)
        Me.cmdProcessSMTP.TabIndex = 18
        Me.cmdProcessSMTP.Text = "Send"
        Me.cmdProcessSMTP.UseVisualStyleBackColor = True
        Me.cmdProcessSMTP.Visible = False
        '
        'frmServerEMailQueue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 450)
        Me.Controls.Add(Me.cmdProcessSMTP)
        Me.Controls.Add(Me.lvwServerEMailQueue)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(527, 356)
        Me.Name = "frmServerEMailQueue"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EMail Queue"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents lvwServerEMailQueue As System.Windows.Forms.ListView
    Friend WithEvents cmdProcessSMTP As System.Windows.Forms.Button
End Class
