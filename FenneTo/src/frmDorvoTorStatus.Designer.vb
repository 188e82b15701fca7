<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDorvoTorStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDorvoTorStatus))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblServerStatus = New Infragistics.Win.Misc.UltraLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.cmdStartServer = New System.Windows.Forms.LinkLabel
        Me.cmdStopServer = New System.Windows.Forms.LinkLabel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.lblDatabaseStatus = New System.Windows.Forms.Label
        Me.lblConnectionFileStatus = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.lstProcess = New System.Windows.Forms.ListBox
        Me.lblWarnings = New System.Windows.Forms.Label
        Me.lblDbUpgrade = New System.Windows.Forms.LinkLabel
        Me.lblDbCreate = New System.Windows.Forms.LinkLabel
        Me.lblMessageShowHide = New System.Windows.Forms.LinkLabel
        Me.lblHideConsole = New System.Windows.Forms.LinkLabel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(30, 29)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 36)
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'lblServerStatus
        '
        Me.lblServerStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Gray
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.TextHAlignAsString = "Left"
        Appearance1.TextTrimming = Infragistics.Win.TextTrimming.EllipsisCharacter
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblServerStatus.Appearance = Appearance1
        Me.lblServerStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblServerStatus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblServerStatus.Location = New System.Drawing.Point(74, 29)
        Me.lblServerStatus.Name = "lblServerStatus"
        Me.lblServerStatus.Size = New System.Drawing.Size(584, 36)
        Me.lblServerStatus.TabIndex = 27
        Me.lblServerStatus.Text = "     Current Server Status       { Stopped }"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(98, 130)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 28
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(98, 95)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 29
        Me.PictureBox3.TabStop = False
        '
        'cmdStartServer
        '
        Me.cmdStartServer.AutoSize = True
        Me.cmdStartServer.Location = New System.Drawing.Point(141, 95)
        Me.cmdStartServer.Name = "cmdStartServer"
        Me.cmdStartServer.Size = New System.Drawing.Size(63, 13)
        Me.cmdStartServer.TabIndex = 30
        Me.cmdStartServer.TabStop = True
        Me.cmdStartServer.Text = "Start Server"
        '
        'cmdStopServer
        '
        Me.cmdStopServer.AutoSize = True
        Me.cmdStopServer.Location = New System.Drawing.Point(141, 130)
        Me.cmdStopServer.Name = "cmdStopServer"
        Me.cmdStopServer.Size = New System.Drawing.Size(63, 13)
        Me.cmdStopServer.TabIndex = 31
        Me.cmdStopServer.TabStop = True
        Me.cmdStopServer.Text = "Stop Server"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(98, 202)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 32
        Me.PictureBox4.TabStop = False
        '
        'lblDatabaseStatus
        '
        Me.lblDatabaseStatus.AutoSize = True
        Me.lblDatabaseStatus.Location = New System.Drawing.Point(141, 202)
        Me.lblDatabaseStatus.Name = "lblDatabaseStatus"
        Me.lblDatabaseStatus.Size = New System.Drawing.Size(134, 13)
        Me.lblDatabaseStatus.TabIndex = 34
        Me.lblDatabaseStatus.Text = "Checking Database Status"
        '
        'lblConnectionFileStatus
        '
        Me.lblConnectionFileStatus.AutoSize = True
        Me.lblConnectionFileStatus.Location = New System.Drawing.Point(141, 237)
        Me.lblConnectionFileStatus.Name = "lblConnectionFileStatus"
        Me.lblConnectionFileStatus.Size = New System.Drawing.Size(161, 13)
        Me.lblConnectionFileStatus.TabIndex = 35
        Me.lblConnectionFileStatus.Text = "Checking Connection File Status"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(98, 237)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox5.TabIndex = 36
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(98, 309)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.TabIndex = 37
        Me.PictureBox6.TabStop = False
        '
        'lstProcess
        '
        Me.lstProcess.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProcess.FormattingEnabled = True
        Me.lstProcess.HorizontalScrollbar = True
        Me.lstProcess.Location = New System.Drawing.Point(144, 336)
        Me.lstProcess.Name = "lstProcess"
        Me.lstProcess.ScrollAlwaysVisible = True
        Me.lstProcess.Size = New System.Drawing.Size(514, 147)
        Me.lstProcess.TabIndex = 38
        Me.lstProcess.Visible = False
        '
        'lblWarnings
        '
        Me.lblWarnings.AutoSize = True
        Me.lblWarnings.Location = New System.Drawing.Point(141, 309)
        Me.lblWarnings.Name = "lblWarnings"
        Me.lblWarnings.Size = New System.Drawing.Size(208, 13)
        Me.lblWarnings.TabIndex = 39
        Me.lblWarnings.Text = "Current Warnings and Messages Detected"
        '
        'lblDbUpgrade
        '
        Me.lblDbUpgrade.AutoSize = True
        Me.lblDbUpgrade.Location = New System.Drawing.Point(561, 202)
        Me.lblDbUpgrade.Name = "lblDbUpgrade"
        Me.lblDbUpgrade.Size = New System.Drawing.Size(97, 13)
        Me.lblDbUpgrade.TabIndex = 40
        Me.lblDbUpgrade.TabStop = True
        Me.lblDbUpgrade.Text = "Upgrade Database"
        '
        'lblDbCreate
        '
        Me.lblDbCreate.AutoSize = True
        Me.lblDbCreate.Location = New System.Drawing.Point(468, 202)
        Me.lblDbCreate.Name = "lblDbCreate"
        Me.lblDbCreate.Size = New System.Drawing.Size(87, 13)
        Me.lblDbCreate.TabIndex = 41
        Me.lblDbCreate.TabStop = True
        Me.lblDbCreate.Text = "Create Database"
        '
        'lblMessageShowHide
        '
        Me.lblMessageShowHide.AutoSize = True
        Me.lblMessageShowHide.Location = New System.Drawing.Point(365, 309)
        Me.lblMessageShowHide.Name = "lblMessageShowHide"
        Me.lblMessageShowHide.Size = New System.Drawing.Size(67, 13)
        Me.lblMessageShowHide.TabIndex = 42
        Me.lblMessageShowHide.TabStop = True
        Me.lblMessageShowHide.Text = "Show / Hide"
        '
        'lblHideConsole
        '
        Me.lblHideConsole.AutoSize = True
        Me.lblHideConsole.Location = New System.Drawing.Point(588, 95)
        Me.lblHideConsole.Name = "lblHideConsole"
        Me.lblHideConsole.Size = New System.Drawing.Size(70, 13)
        Me.lblHideConsole.TabIndex = 43
        Me.lblHideConsole.TabStop = True
        Me.lblHideConsole.Text = "Hide Console"
        '
        'frmDorvoTorStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 522)
        Me.Controls.Add(Me.lblHideConsole)
        Me.Controls.Add(Me.lblMessageShowHide)
        Me.Controls.Add(Me.lblDbCreate)
        Me.Controls.Add(Me.lblDbUpgrade)
        Me.Controls.Add(Me.lblWarnings)
        Me.Controls.Add(Me.lstProcess)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lblConnectionFileStatus)
        Me.Controls.Add(Me.lblDatabaseStatus)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.cmdStopServer)
        Me.Controls.Add(Me.cmdStartServer)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lblServerStatus)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDorvoTorStatus"
        Me.Text = "Server Status"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblServerStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdStartServer As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdStopServer As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDatabaseStatus As System.Windows.Forms.Label
    Friend WithEvents lblConnectionFileStatus As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Public WithEvents lstProcess As System.Windows.Forms.ListBox
    Friend WithEvents lblWarnings As System.Windows.Forms.Label
    Friend WithEvents lblDbUpgrade As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDbCreate As System.Windows.Forms.LinkLabel
    Friend WithEvents lblMessageShowHide As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHideConsole As System.Windows.Forms.LinkLabel
End Class
