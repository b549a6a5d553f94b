<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCarta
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
        Me.mensagemRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.responderViaLabel = New System.Windows.Forms.Label()
        Me.GravarPictureBox = New System.Windows.Forms.PictureBox()
        CType(Me.GravarPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mensagemRichTextBox
        '
        Me.mensagemRichTextBox.Location = New System.Drawing.Point(12, 24)
        Me.mensagemRichTextBox.Name = "mensagemRichTextBox"
        Me.mensagemRichTextBox.Size = New System.Drawing.Size(386, 164)
        Me.mensagemRichTextBox.TabIndex = 0
        Me.mensagemRichTextBox.Text = ""
        '
        'responderViaLabel
        '
        Me.responderViaLabel.AutoSize = True
        Me.responderViaLabel.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.responderViaLabel.Location = New System.Drawing.Point(12, 9)
        Me.responderViaLabel.Name = "responderViaLabel"
        Me.responderViaLabel.Size = New System.Drawing.Size(166, 12)
        Me.responderViaLabel.TabIndex = 25
        Me.responderViaLabel.Text = "Insira Informações do Protocolo"
        '
        'GravarPictureBox
        '
        Me.GravarPictureBox.Image = My.Resources.Resources.setright
        Me.GravarPictureBox.Location = New System.Drawing.Point(363, 191)
        Me.GravarPictureBox.Name = "GravarPictureBox"
        Me.GravarPictureBox.Size = New System.Drawing.Size(35, 35)
        Me.GravarPictureBox.TabIndex = 26
        Me.GravarPictureBox.TabStop = False
        '
        'FrmCarta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(410, 225)
        Me.Controls.Add(Me.GravarPictureBox)
        Me.Controls.Add(Me.responderViaLabel)
        Me.Controls.Add(Me.mensagemRichTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCarta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informações Sobre Envio - Carta"
        CType(Me.GravarPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mensagemRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents responderViaLabel As System.Windows.Forms.Label
    Friend WithEvents GravarPictureBox As System.Windows.Forms.PictureBox
End Class
