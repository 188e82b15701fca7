<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKnowledgebaseEdit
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
        Me.lblProduct = New System.Windows.Forms.Label
        Me.cboProducts = New System.Windows.Forms.ComboBox
        Me.lblKBNumber = New System.Windows.Forms.Label
        Me.txtKBNumber = New System.Windows.Forms.TextBox
        Me.lblKBTitle = New System.Windows.Forms.Label
        Me.txtKBTitle = New System.Windows.Forms.TextBox
        Me.lblURL = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.lblArticle = New System.Windows.Forms.Label
        Me.txtArticle = New RichTextBoxExtended.RichTextBoxExtended
        Me.lblStatus = New System.Windows.Forms.Label
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblProduct
        '
        Me.lblProduct.AutoSize = True
        Me.lblProduct.Location = New System.Drawing.Point(12, 15)
        Me.lblProduct.Name = "lblProduct"
        Me.lblProduct.TabIndex = 0
        Me.lblProduct.Text = "Product:"
        '
        'cboProducts
        '
        Me.cboProducts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProducts.FormattingEnabled = True
        Me.cboProducts.Location = New System.Drawing.Point(100, 12)
        Me.cboProducts.Name = "cboProducts"
        Me.cboProducts.Size = New System.Drawing.Size(250, 21)
        Me.cboProducts.TabIndex = 1
        '
        'lblKBNumber
        '
        Me.lblKBNumber.AutoSize = True
        Me.lblKBNumber.Location = New System.Drawing.Point(12, 45)
        Me.lblKBNumber.Name = "lblKBNumber"
        Me.lblKBNumber.TabIndex = 2
        Me.lblKBNumber.Text = "Article No.:"
        '
        'txtKBNumber
        '
        Me.txtKBNumber.Location = New System.Drawing.Point(100, 42)
        Me.txtKBNumber.Name = "txtKBNumber"
        Me.txtKBNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtKBNumber.TabIndex = 3
        '
        'lblKBTitle
        '
        Me.lblKBTitle.AutoSize = True
        Me.lblKBTitle.Location = New System.Drawing.Point(12, 75)
        Me.lblKBTitle.Name = "lblKBTitle"
        Me.lblKBTitle.TabIndex = 4
        Me.lblKBTitle.Text = "Title:"
        '
        'txtKBTitle
        '
        Me.txtKBTitle.Location = New System.Drawing.Point(100, 72)
        Me.txtKBTitle.Name = "txtKBTitle"
        Me.txtKBTitle.Size = New System.Drawing.Size(508, 20)
        Me.txtKBTitle.TabIndex = 5
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(12, 105)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.TabIndex = 6
        Me.lblURL.Text = "URL:"
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(100, 102)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(508, 20)
        Me.txtURL.TabIndex = 7
        '
        'lblArticle
        '
        Me.lblArticle.AutoSize = True
        Me.lblArticle.Location = New System.Drawing.Point(12, 135)
        Me.lblArticle.Name = "lblArticle"
        Me.lblArticle.TabIndex = 8
        Me.lblArticle.Text = "Article:"
        '
        'txtArticle
        '
        Me.txtArticle.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtArticle.ShowFormattingToolbar = False
        Me.txtArticle.Location = New System.Drawing.Point(100, 132)
        Me.txtArticle.Name = "txtArticle"
        Me.txtArticle.Size = New System.Drawing.Size(508, 270)
        Me.txtArticle.TabIndex = 9
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(12, 412)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 26)
        Me.lblStatus.TabIndex = 10
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdUpdate.UseVisualStyleBackColor = True
        Me.cmdUpdate.Location = New System.Drawing.Point(440, 444)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(80, 24)
        Me.cmdUpdate.TabIndex = 11
        Me.cmdUpdate.Text = "&Save"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(528, 444)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Close"
        '
        'frmKnowledgebaseEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 480)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.txtArticle)
        Me.Controls.Add(Me.lblArticle)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.txtKBTitle)
        Me.Controls.Add(Me.lblKBTitle)
        Me.Controls.Add(Me.txtKBNumber)
        Me.Controls.Add(Me.lblKBNumber)
        Me.Controls.Add(Me.cboProducts)
        Me.Controls.Add(Me.lblProduct)
        Me.Name = "frmKnowledgebaseEdit"
        Me.Text = "Knowledgebase Article"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProduct As System.Windows.Forms.Label
    Friend WithEvents cboProducts As System.Windows.Forms.ComboBox
    Friend WithEvents lblKBNumber As System.Windows.Forms.Label
    Friend WithEvents txtKBNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblKBTitle As System.Windows.Forms.Label
    Friend WithEvents txtKBTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lblArticle As System.Windows.Forms.Label
    Friend WithEvents txtArticle As RichTextBoxExtended.RichTextBoxExtended
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
