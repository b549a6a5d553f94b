<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTelefone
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
        Me.GravarPictureBox = New System.Windows.Forms.PictureBox()
        Me.responderViaLabel = New System.Windows.Forms.Label()
        Me.mensagemRichTextBox = New System.Windows.Forms.RichTextBox()
        CType(Me.GravarPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GravarPictureBox
        '
        Me.GravarPictureBox.Image = Global.AdministrativoWeb.My.Resources.Resources.setright
        Me.GravarPictureBox.Location = New System.Drawing.Point(363, 191)
        Me.GravarPictureBox.Name = "GravarPictureBox"
        Me.GravarPictureBox.Size = New System.Drawing.Size(35, 35)
        Me.GravarPictureBox.TabIndex = 29
        Me.GravarPictureBox.TabStop = False
        '
        'responderViaLabel
        '
        Me.responderViaLabel.AutoSize = True
        Me.responderViaLabel.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.responderViaLabel.Location = New System.Drawing.Point(12, 9)
        Me.responderViaLabel.Name = "responderViaLabel"
        Me.responderViaLabel.Size = New System.Drawing.Size(166, 12)
        Me.responderViaLabel.TabIndex = 28
        Me.responderViaLabel.Text = "Insira Informações do Protocolo"
        '
        'mensagemRichTextBox
        '
        Me.mensagemRichTextBox.Location = New System.Drawing.Point(12, 24)
        Me.mensagemRichTextBox.Name = "mensagemRichTextBox"
        Me.mensagemRichTextBox.Size = New System.Drawing.Size(386, 164)
        Me.mensagemRichTextBox.TabIndex = 27
        Me.mensagemRichTextBox.Text = ""
        '
        'FrmTelefone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 227)
        Me.Controls.Add(Me.GravarPictureBox)
        Me.Controls.Add(Me.responderViaLabel)
        Me.Controls.Add(Me.mensagemRichTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTelefone"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informações Sobre Envio - Telefone"
        CType(Me.GravarPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GravarPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents responderViaLabel As System.Windows.Forms.Label
    Friend WithEvents mensagemRichTextBox As System.Windows.Forms.RichTextBox
End Class
