<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCarregaRespEmail
    Inherits System.Windows.Forms.Form

    'Form invalida o dispose para limpar a lista de componentes.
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCarregaRespEmail))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtemail_destinatario = New System.Windows.Forms.TextBox
        Me.mensagemLabel = New System.Windows.Forms.Label
        Me.assuntoLabel = New System.Windows.Forms.Label
        Me.richtxtMensagem = New System.Windows.Forms.RichTextBox
        Me.txtAssunto = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Destino:"
        '
        'txtemail_destinatario
        '
        Me.txtemail_destinatario.BackColor = System.Drawing.SystemColors.Info
        Me.txtemail_destinatario.Enabled = False
        Me.txtemail_destinatario.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemail_destinatario.Location = New System.Drawing.Point(76, 21)
        Me.txtemail_destinatario.Name = "txtemail_destinatario"
        Me.txtemail_destinatario.Size = New System.Drawing.Size(425, 21)
        Me.txtemail_destinatario.TabIndex = 17
        '
        'mensagemLabel
        '
        Me.mensagemLabel.AutoSize = True
        Me.mensagemLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mensagemLabel.Location = New System.Drawing.Point(5, 75)
        Me.mensagemLabel.Name = "mensagemLabel"
        Me.mensagemLabel.Size = New System.Drawing.Size(68, 13)
        Me.mensagemLabel.TabIndex = 21
        Me.mensagemLabel.Text = "Mensagem:"
        '
        'assuntoLabel
        '
        Me.assuntoLabel.AutoSize = True
        Me.assuntoLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assuntoLabel.Location = New System.Drawing.Point(18, 51)
        Me.assuntoLabel.Name = "assuntoLabel"
        Me.assuntoLabel.Size = New System.Drawing.Size(53, 13)
        Me.assuntoLabel.TabIndex = 20
        Me.assuntoLabel.Text = "Assunto:"
        '
        'richtxtMensagem
        '
        Me.richtxtMensagem.BackColor = System.Drawing.SystemColors.Window
        Me.richtxtMensagem.Location = New System.Drawing.Point(76, 75)
        Me.richtxtMensagem.Name = "richtxtMensagem"
        Me.richtxtMensagem.ReadOnly = True
        Me.richtxtMensagem.Size = New System.Drawing.Size(425, 125)
        Me.richtxtMensagem.TabIndex = 23
        Me.richtxtMensagem.Text = ""
        '
        'txtAssunto
        '
        Me.txtAssunto.BackColor = System.Drawing.SystemColors.Window
        Me.txtAssunto.Location = New System.Drawing.Point(76, 48)
        Me.txtAssunto.Name = "txtAssunto"
        Me.txtAssunto.ReadOnly = True
        Me.txtAssunto.Size = New System.Drawing.Size(425, 22)
        Me.txtAssunto.TabIndex = 24
        '
        'FrmCarregaRespEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 212)
        Me.Controls.Add(Me.txtAssunto)
        Me.Controls.Add(Me.richtxtMensagem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtemail_destinatario)
        Me.Controls.Add(Me.mensagemLabel)
        Me.Controls.Add(Me.assuntoLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCarregaRespEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resposta Protocolo Finalizado"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtemail_destinatario As System.Windows.Forms.TextBox
    Friend WithEvents mensagemLabel As System.Windows.Forms.Label
    Friend WithEvents assuntoLabel As System.Windows.Forms.Label
    Friend WithEvents richtxtMensagem As System.Windows.Forms.RichTextBox
    Friend WithEvents txtAssunto As System.Windows.Forms.TextBox
End Class
