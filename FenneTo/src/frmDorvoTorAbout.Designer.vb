<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDorvoTorAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDorvoTorAbout))
        Me.cmdRegister = New System.Windows.Forms.Button
        Me.lblLicenseKey = New System.Windows.Forms.Label
        Me.txtLicenseKey = New System.Windows.Forms.TextBox
        Me.lblLicenseDesc = New System.Windows.Forms.Label
        Me.lvwLicenses = New System.Windows.Forms.ListView
        Me.lblEvaluation = New System.Windows.Forms.LinkLabel
        Me.lblPurchase = New System.Windows.Forms.LinkLabel
        Me.lblLicenseStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdRegister
        '
        Me.cmdRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRegister.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdRegister.Location = New System.Drawing.Point(577, 64)
        Me.cmdRegister.Name = "cmdRegister"
        Me.cmdRegister.Size = New System.Drawing.Size(94, 23)
        Me.cmdRegister.TabIndex = 11
        Me.cmdRegister.Text = "Register"
        Me.cmdRegister.UseVisualStyleBackColor = True
        '
        'lblLicenseKey
        '
        Me.lblLicenseKey.AutoSize = True
        Me.lblLicenseKey.Location = New System.Drawing.Point(10, 69)
        Me.lblLicenseKey.Name = "lblLicenseKey"
        Me.lblLicenseKey.Size = New System.Drawing.Size(65, 13)
        Me.lblLicenseKey.TabIndex = 12
        Me.lblLicenseKey.Text = "License Key"
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicenseKey.Location = New System.Drawing.Point(81, 66)
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(490, 20)
        Me.txtLicenseKey.TabIndex = 13
        '
        'lblLicenseDesc
        '
        Me.lblLicenseDesc.AutoSize = True
        Me.lblLicenseDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseDesc.Location = New System.Drawing.Point(10, 41)
        Me.lblLicenseDesc.Name = "lblLicenseDesc"
        Me.lblLicenseDesc.Size = New System.Drawing.Size(223, 13)
        Me.lblLicenseDesc.TabIndex = 14
        Me.lblLicenseDesc.Text = "Enter your license key here to use DorvoTor."
        '
        'lvwLicenses
        '
        Me.lvwLicenses.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvwLicenses.FullRowSelect = True
        Me.lvwLicenses.Location = New System.Drawing.Point(12, 93)
        Me.lvwLicenses.Name = "lvwLicenses"
        Me.lvwLicenses.Size = New System.Drawing.Size(659, 383)
        Me.lvwLicenses.TabIndex = 16
        Me.lvwLicenses.UseCompatibleStateImageBehavior = False
        '
        'lblEvaluation
        '
        Me.lblEvaluation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEvaluation.AutoSize = True
        Me.lblEvaluation.Location = New System.Drawing.Point(502, 9)
        Me.lblEvaluation.Name = "lblEvaluation"
        Me.lblEvaluation.Size = New System.Drawing.Size(98, 13)
        Me.lblEvaluation.TabIndex = 17
        Me.lblEvaluation.TabStop = True
        Me.lblEvaluation.Text = "Get Evaluation Key"
        '
        'lblPurchase
        '
        Me.lblPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPurchase.AutoSize = True
        Me.lblPurchase.Location = New System.Drawing.Point(619, 9)
        Me.lblPurchase.Name = "lblPurchase"
        Me.lblPurchase.Size = New System.Drawing.Size(52, 13)
        Me.lblPurchase.TabIndex = 18
        Me.lblPurchase.TabStop = True
        Me.lblPurchase.Text = "Purchase"
        '
        'lblLicenseStatus
        '
        Me.lblLicenseStatus.AutoSize = True
        Me.lblLicenseStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseStatus.Location = New System.Drawing.Point(12, 9)
        Me.lblLicenseStatus.Name = "lblLicenseStatus"
        Me.lblLicenseStatus.Size = New System.Drawing.Size(91, 13)
        Me.lblLicenseStatus.TabIndex = 19
        Me.lblLicenseStatus.Text = "License Status"
        '
        'frmDorvoTorAbout
        '
        Me.AcceptButton = Me.cmdRegister
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 488)
        Me.Controls.Add(Me.lblLicenseStatus)
        Me.Controls.Add(Me.lblPurchase)
        Me.Controls.Add(Me.lblEvaluation)
        Me.Controls.Add(Me.lvwLicenses)
        Me.Controls.Add(Me.lblLicenseDesc)
        Me.Controls.Add(Me.txtLicenseKey)
        Me.Controls.Add(Me.lblLicenseKey)
        Me.Controls.Add(Me.cmdRegister)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(416, 265)
        Me.Name = "frmDorvoTorAbout"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Licensing"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdRegister As System.Windows.Forms.Button
    Friend WithEvents lblLicenseKey As System.Windows.Forms.Label
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenseDesc As System.Windows.Forms.Label
    Friend WithEvents lvwLicenses As System.Windows.Forms.ListView
    Friend WithEvents lblEvaluation As System.Windows.Forms.LinkLabel
    Friend WithEvents lblPurchase As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicenseStatus As System.Windows.Forms.Label
End Class
