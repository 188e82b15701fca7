<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServerLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServerLog))
        Me.cmdRefresh = New System.Windows.Forms.Button
        Me.lvwServerLog = New System.Windows.Forms.ListView
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdSaveas = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.SaveAsDialog = New System.Windows.Forms.SaveFileDialog
        Me.SaveAsThread = New System.ComponentModel.BackgroundWorker
        Me.lblSupport = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'cmdRefresh
        '
        resources.ApplyResources(Me.cmdRefresh, "cmdRefresh")
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'lvwServerLog
        '
        resources.ApplyResources(Me.lvwServerLog, "lvwServerLog")
        Me.lvwServerLog.FullRowSelect = True
        Me.lvwServerLog.Name = "lvwServerLog"
        Me.lvwServerLog.UseCompatibleStateImageBehavior = False
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmdSaveas
        '
        resources.ApplyResources(Me.cmdSaveas, "cmdSaveas")
        Me.cmdSaveas.Name = "cmdSaveas"
        Me.cmdSaveas.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        resources.ApplyResources(Me.cmdDelete, "cmdDelete")
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'lblSupport
        '
        resources.ApplyResources(Me.lblSupport, "lblSupport")
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.TabStop = True
        '
        'frmServerLog
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblSupport)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdSaveas)
        Me.Controls.Add(Me.lvwServerLog)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.Label1)
        Me.MinimizeBox = False
        Me.Name = "frmServerLog"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents lvwServerLog As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdSaveas As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents SaveAsDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SaveAsThread As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblSupport As System.Windows.Forms.LinkLabel
End Class
