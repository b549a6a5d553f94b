<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRemoverLink
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRemoverLink))
        Me.divisorLabel = New System.Windows.Forms.Label()
        Me.urlTextBox = New System.Windows.Forms.TextBox()
        Me.urlLabel = New System.Windows.Forms.Label()
        Me.menuLabel = New System.Windows.Forms.Label()
        Me.menuComboBox = New System.Windows.Forms.ComboBox()
        Me.hyperLinkPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.hyperLinkPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'divisorLabel
        '
        Me.divisorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.divisorLabel.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.divisorLabel.Location = New System.Drawing.Point(-41, 67)
        Me.divisorLabel.Name = "divisorLabel"
        Me.divisorLabel.Size = New System.Drawing.Size(453, 19)
        Me.divisorLabel.TabIndex = 10
        Me.divisorLabel.Text = "________________________________________________________________________"
        '
        'urlTextBox
        '
        Me.urlTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(117, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.urlTextBox.Location = New System.Drawing.Point(113, 41)
        Me.urlTextBox.Name = "urlTextBox"
        Me.urlTextBox.ReadOnly = True
        Me.urlTextBox.Size = New System.Drawing.Size(334, 20)
        Me.urlTextBox.TabIndex = 9
        '
        'urlLabel
        '
        Me.urlLabel.AutoSize = True
        Me.urlLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.urlLabel.Location = New System.Drawing.Point(12, 42)
        Me.urlLabel.Name = "urlLabel"
        Me.urlLabel.Size = New System.Drawing.Size(95, 15)
        Me.urlLabel.TabIndex = 8
        Me.urlLabel.Text = "Remover Link"
        '
        'menuLabel
        '
        Me.menuLabel.AutoSize = True
        Me.menuLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuLabel.Location = New System.Drawing.Point(64, 8)
        Me.menuLabel.Name = "menuLabel"
        Me.menuLabel.Size = New System.Drawing.Size(43, 15)
        Me.menuLabel.TabIndex = 7
        Me.menuLabel.Text = "Menu"
        '
        'menuComboBox
        '
        Me.menuComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.menuComboBox.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.menuComboBox.FormattingEnabled = True
        Me.menuComboBox.Location = New System.Drawing.Point(113, 8)
        Me.menuComboBox.Name = "menuComboBox"
        Me.menuComboBox.Size = New System.Drawing.Size(334, 21)
        Me.menuComboBox.TabIndex = 5
        '
        'hyperLinkPictureBox
        '
        Me.hyperLinkPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.hyperLinkPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.hyperLinkPictureBox.Image = My.Resources.Resources.remove
        Me.hyperLinkPictureBox.Location = New System.Drawing.Point(418, 67)
        Me.hyperLinkPictureBox.Name = "hyperLinkPictureBox"
        Me.hyperLinkPictureBox.Size = New System.Drawing.Size(29, 28)
        Me.hyperLinkPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.hyperLinkPictureBox.TabIndex = 6
        Me.hyperLinkPictureBox.TabStop = False
        '
        'FrmRemoverLink
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 97)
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
        Me.Name = "FrmRemoverLink"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remover Rota de Link"
        CType(Me.hyperLinkPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents divisorLabel As System.Windows.Forms.Label
    Friend WithEvents hyperLinkPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents urlTextBox As System.Windows.Forms.TextBox
    Friend WithEvents urlLabel As System.Windows.Forms.Label
    Friend WithEvents menuLabel As System.Windows.Forms.Label
    Friend WithEvents menuComboBox As System.Windows.Forms.ComboBox
End Class
