<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCadastrarLink
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCadastrarLink))
        Me.menuComboBox = New System.Windows.Forms.ComboBox
        Me.menuLabel = New System.Windows.Forms.Label
        Me.urlLabel = New System.Windows.Forms.Label
        Me.urlTextBox = New System.Windows.Forms.TextBox
        Me.hyperLinkPictureBox = New System.Windows.Forms.PictureBox
        Me.divisorLabel = New System.Windows.Forms.Label
        CType(Me.hyperLinkPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuComboBox
        '
        Me.menuComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.menuComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.menuComboBox.FormattingEnabled = True
        Me.menuComboBox.Location = New System.Drawing.Point(142, 9)
        Me.menuComboBox.Name = "menuComboBox"
        Me.menuComboBox.Size = New System.Drawing.Size(334, 21)
        Me.menuComboBox.TabIndex = 0
        '
        'menuLabel
        '
        Me.menuLabel.AutoSize = True
        Me.menuLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuLabel.Location = New System.Drawing.Point(93, 9)
        Me.menuLabel.Name = "menuLabel"
        Me.menuLabel.Size = New System.Drawing.Size(43, 15)
        Me.menuLabel.TabIndex = 1
        Me.menuLabel.Text = "Menu"
        '
        'urlLabel
        '
        Me.urlLabel.AutoSize = True
        Me.urlLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.urlLabel.Location = New System.Drawing.Point(12, 43)
        Me.urlLabel.Name = "urlLabel"
        Me.urlLabel.Size = New System.Drawing.Size(124, 15)
        Me.urlLabel.TabIndex = 2
        Me.urlLabel.Text = "Redirecionar Para"
        '
        'urlTextBox
        '
        Me.urlTextBox.Location = New System.Drawing.Point(142, 42)
        Me.urlTextBox.Name = "urlTextBox"
        Me.urlTextBox.Size = New System.Drawing.Size(334, 20)
        Me.urlTextBox.TabIndex = 3
        '
        'hyperLinkPictureBox
        '
        Me.hyperLinkPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hyperLinkPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hyperLinkPictureBox.Image = My.Resources.Resources.add
        Me.hyperLinkPictureBox.Location = New System.Drawing.Point(448, 68)
        Me.hyperLinkPictureBox.Name = "hyperLinkPictureBox"
        Me.hyperLinkPictureBox.Size = New System.Drawing.Size(29, 28)
        Me.hyperLinkPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.hyperLinkPictureBox.TabIndex = 1
        Me.hyperLinkPictureBox.TabStop = False
        '
        'divisorLabel
        '
        Me.divisorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.divisorLabel.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.divisorLabel.Location = New System.Drawing.Point(-11, 68)
        Me.divisorLabel.Name = "divisorLabel"
        Me.divisorLabel.Size = New System.Drawing.Size(453, 19)
        Me.divisorLabel.TabIndex = 4
        Me.divisorLabel.Text = "________________________________________________________________________"
        '
        'FrmCadastrarLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(490, 97)
        Me.Controls.Add(Me.divisorLabel)
        Me.Controls.Add(Me.hyperLinkPictureBox)
        Me.Controls.Add(Me.urlTextBox)
        Me.Controls.Add(Me.urlLabel)
        Me.Controls.Add(Me.menuLabel)
        Me.Controls.Add(Me.menuComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCadastrarLink"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastrar Rota de Link"
        CType(Me.hyperLinkPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents menuComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents menuLabel As System.Windows.Forms.Label
    Friend WithEvents urlLabel As System.Windows.Forms.Label
    Friend WithEvents urlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents hyperLinkPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents divisorLabel As System.Windows.Forms.Label
End Class
