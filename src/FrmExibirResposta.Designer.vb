<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExibirResposta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExibirResposta))
        Me.idLabel = New System.Windows.Forms.Label()
        Me.ipLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tsMenuMsg = New System.Windows.Forms.ToolStrip()
        Me.responderToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.cartaButton = New System.Windows.Forms.ToolStripButton()
        Me.telefoneButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.finalizarProtocoloButton = New System.Windows.Forms.ToolStripButton()
        Me.cancelarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.txtID = New System.Windows.Forms.TextBox()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.txtDataHoraEnviado = New System.Windows.Forms.TextBox()
        Me.txtCidade = New System.Windows.Forms.TextBox()
        Me.txtUF = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtTelefone = New System.Windows.Forms.TextBox()
        Me.txtNome = New System.Windows.Forms.TextBox()
        Me.txtAssunto = New System.Windows.Forms.TextBox()
        Me.txtDuvida = New System.Windows.Forms.TextBox()
        Me.infoDadosGroupBox = New System.Windows.Forms.GroupBox()
        Me.infoMensagemGroupBox2 = New System.Windows.Forms.GroupBox()
        Me.responderViaLabel = New System.Windows.Forms.Label()
        Me.responderViaTextBox = New System.Windows.Forms.TextBox()
        Me.infoContatoGroupBox = New System.Windows.Forms.GroupBox()
        Me.enderecoLabel = New System.Windows.Forms.Label()
        Me.enderecoTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tsMenuMsg.SuspendLayout()
        Me.infoDadosGroupBox.SuspendLayout()
        Me.infoMensagemGroupBox2.SuspendLayout()
        Me.infoContatoGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'idLabel
        '
        Me.idLabel.AutoSize = True
        Me.idLabel.Location = New System.Drawing.Point(6, 18)
        Me.idLabel.Name = "idLabel"
        Me.idLabel.Size = New System.Drawing.Size(18, 12)
        Me.idLabel.TabIndex = 12
        Me.idLabel.Text = "ID"
        '
        'ipLabel
        '
        Me.ipLabel.AutoSize = True
        Me.ipLabel.Location = New System.Drawing.Point(56, 18)
        Me.ipLabel.Name = "ipLabel"
        Me.ipLabel.Size = New System.Drawing.Size(45, 12)
        Me.ipLabel.TabIndex = 13
        Me.ipLabel.Text = "IP/Host"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(304, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Data/Hora Enviado"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 54)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Cidade"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(329, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(19, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "UF"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(403, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Telefone"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 12)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Nome"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(262, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Assunto"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Mensagem"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(2, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 12)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "E-mail"
        '
        'tsMenuMsg
        '
        Me.tsMenuMsg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.responderToolStripButton, Me.cartaButton, Me.telefoneButton, Me.ToolStripSeparator1, Me.finalizarProtocoloButton, Me.cancelarToolStripButton})
        Me.tsMenuMsg.Location = New System.Drawing.Point(0, 0)
        Me.tsMenuMsg.Name = "tsMenuMsg"
        Me.tsMenuMsg.Size = New System.Drawing.Size(531, 25)
        Me.tsMenuMsg.TabIndex = 0
        '
        'responderToolStripButton
        '
        Me.responderToolStripButton.Enabled = False
        Me.responderToolStripButton.Image = My.Resources.Resources._1496706169_sent
        Me.responderToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.responderToolStripButton.Name = "responderToolStripButton"
        Me.responderToolStripButton.Size = New System.Drawing.Size(61, 22)
        Me.responderToolStripButton.Text = "E-mail"
        '
        'cartaButton
        '
        Me.cartaButton.Enabled = False
        Me.cartaButton.Image = My.Resources.Resources._1496705936_Mail
        Me.cartaButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cartaButton.Name = "cartaButton"
        Me.cartaButton.Size = New System.Drawing.Size(55, 22)
        Me.cartaButton.Text = "Carta"
        '
        'telefoneButton
        '
        Me.telefoneButton.Enabled = False
        Me.telefoneButton.Image = CType(resources.GetObject("telefoneButton.Image"), System.Drawing.Image)
        Me.telefoneButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.telefoneButton.Name = "telefoneButton"
        Me.telefoneButton.Size = New System.Drawing.Size(72, 22)
        Me.telefoneButton.Text = "Telefone"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'finalizarProtocoloButton
        '
        Me.finalizarProtocoloButton.Image = My.Resources.Resources.button_ok
        Me.finalizarProtocoloButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.finalizarProtocoloButton.Name = "finalizarProtocoloButton"
        Me.finalizarProtocoloButton.Size = New System.Drawing.Size(70, 22)
        Me.finalizarProtocoloButton.Text = "Finalizar"
        '
        'cancelarToolStripButton
        '
        Me.cancelarToolStripButton.Image = CType(resources.GetObject("cancelarToolStripButton.Image"), System.Drawing.Image)
        Me.cancelarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarToolStripButton.Name = "cancelarToolStripButton"
        Me.cancelarToolStripButton.Size = New System.Drawing.Size(73, 22)
        Me.cancelarToolStripButton.Text = "Cancelar"
        Me.cancelarToolStripButton.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(9, 32)
        Me.txtID.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(43, 18)
        Me.txtID.TabIndex = 0
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(58, 32)
        Me.txtIP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.ReadOnly = True
        Me.txtIP.Size = New System.Drawing.Size(243, 18)
        Me.txtIP.TabIndex = 1
        '
        'txtDataHoraEnviado
        '
        Me.txtDataHoraEnviado.Location = New System.Drawing.Point(307, 32)
        Me.txtDataHoraEnviado.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDataHoraEnviado.Name = "txtDataHoraEnviado"
        Me.txtDataHoraEnviado.ReadOnly = True
        Me.txtDataHoraEnviado.Size = New System.Drawing.Size(194, 18)
        Me.txtDataHoraEnviado.TabIndex = 2
        '
        'txtCidade
        '
        Me.txtCidade.Location = New System.Drawing.Point(6, 68)
        Me.txtCidade.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtCidade.Name = "txtCidade"
        Me.txtCidade.ReadOnly = True
        Me.txtCidade.Size = New System.Drawing.Size(319, 18)
        Me.txtCidade.TabIndex = 0
        '
        'txtUF
        '
        Me.txtUF.Location = New System.Drawing.Point(331, 68)
        Me.txtUF.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtUF.Name = "txtUF"
        Me.txtUF.ReadOnly = True
        Me.txtUF.Size = New System.Drawing.Size(68, 18)
        Me.txtUF.TabIndex = 1
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Info
        Me.txtEmail.Location = New System.Drawing.Point(5, 104)
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(496, 18)
        Me.txtEmail.TabIndex = 0
        '
        'txtTelefone
        '
        Me.txtTelefone.Location = New System.Drawing.Point(405, 68)
        Me.txtTelefone.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.ReadOnly = True
        Me.txtTelefone.Size = New System.Drawing.Size(96, 18)
        Me.txtTelefone.TabIndex = 3
        '
        'txtNome
        '
        Me.txtNome.BackColor = System.Drawing.SystemColors.Info
        Me.txtNome.Location = New System.Drawing.Point(8, 68)
        Me.txtNome.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.ReadOnly = True
        Me.txtNome.Size = New System.Drawing.Size(250, 18)
        Me.txtNome.TabIndex = 2
        '
        'txtAssunto
        '
        Me.txtAssunto.BackColor = System.Drawing.SystemColors.Info
        Me.txtAssunto.Location = New System.Drawing.Point(264, 68)
        Me.txtAssunto.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtAssunto.Name = "txtAssunto"
        Me.txtAssunto.ReadOnly = True
        Me.txtAssunto.Size = New System.Drawing.Size(237, 18)
        Me.txtAssunto.TabIndex = 0
        '
        'txtDuvida
        '
        Me.txtDuvida.BackColor = System.Drawing.SystemColors.Info
        Me.txtDuvida.Location = New System.Drawing.Point(8, 104)
        Me.txtDuvida.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txtDuvida.Multiline = True
        Me.txtDuvida.Name = "txtDuvida"
        Me.txtDuvida.ReadOnly = True
        Me.txtDuvida.Size = New System.Drawing.Size(493, 119)
        Me.txtDuvida.TabIndex = 1
        '
        'infoDadosGroupBox
        '
        Me.infoDadosGroupBox.Controls.Add(Me.txtDataHoraEnviado)
        Me.infoDadosGroupBox.Controls.Add(Me.idLabel)
        Me.infoDadosGroupBox.Controls.Add(Me.ipLabel)
        Me.infoDadosGroupBox.Controls.Add(Me.Label3)
        Me.infoDadosGroupBox.Controls.Add(Me.txtID)
        Me.infoDadosGroupBox.Controls.Add(Me.txtIP)
        Me.infoDadosGroupBox.Location = New System.Drawing.Point(12, 31)
        Me.infoDadosGroupBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.infoDadosGroupBox.Name = "infoDadosGroupBox"
        Me.infoDadosGroupBox.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.infoDadosGroupBox.Size = New System.Drawing.Size(507, 58)
        Me.infoDadosGroupBox.TabIndex = 36
        Me.infoDadosGroupBox.TabStop = False
        Me.infoDadosGroupBox.Text = "Dados"
        '
        'infoMensagemGroupBox2
        '
        Me.infoMensagemGroupBox2.Controls.Add(Me.responderViaLabel)
        Me.infoMensagemGroupBox2.Controls.Add(Me.responderViaTextBox)
        Me.infoMensagemGroupBox2.Controls.Add(Me.Label7)
        Me.infoMensagemGroupBox2.Controls.Add(Me.txtDuvida)
        Me.infoMensagemGroupBox2.Controls.Add(Me.Label8)
        Me.infoMensagemGroupBox2.Controls.Add(Me.txtAssunto)
        Me.infoMensagemGroupBox2.Controls.Add(Me.Label9)
        Me.infoMensagemGroupBox2.Controls.Add(Me.txtNome)
        Me.infoMensagemGroupBox2.Location = New System.Drawing.Point(12, 97)
        Me.infoMensagemGroupBox2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.infoMensagemGroupBox2.Name = "infoMensagemGroupBox2"
        Me.infoMensagemGroupBox2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.infoMensagemGroupBox2.Size = New System.Drawing.Size(507, 232)
        Me.infoMensagemGroupBox2.TabIndex = 0
        Me.infoMensagemGroupBox2.TabStop = False
        Me.infoMensagemGroupBox2.Text = "Mensagem"
        '
        'responderViaLabel
        '
        Me.responderViaLabel.AutoSize = True
        Me.responderViaLabel.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.responderViaLabel.Location = New System.Drawing.Point(5, 18)
        Me.responderViaLabel.Name = "responderViaLabel"
        Me.responderViaLabel.Size = New System.Drawing.Size(76, 12)
        Me.responderViaLabel.TabIndex = 24
        Me.responderViaLabel.Text = "Responder Via"
        '
        'responderViaTextBox
        '
        Me.responderViaTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.responderViaTextBox.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.responderViaTextBox.ForeColor = System.Drawing.Color.Red
        Me.responderViaTextBox.Location = New System.Drawing.Point(8, 32)
        Me.responderViaTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.responderViaTextBox.Name = "responderViaTextBox"
        Me.responderViaTextBox.ReadOnly = True
        Me.responderViaTextBox.Size = New System.Drawing.Size(493, 18)
        Me.responderViaTextBox.TabIndex = 3
        '
        'infoContatoGroupBox
        '
        Me.infoContatoGroupBox.Controls.Add(Me.enderecoLabel)
        Me.infoContatoGroupBox.Controls.Add(Me.enderecoTextBox)
        Me.infoContatoGroupBox.Controls.Add(Me.txtTelefone)
        Me.infoContatoGroupBox.Controls.Add(Me.Label4)
        Me.infoContatoGroupBox.Controls.Add(Me.txtEmail)
        Me.infoContatoGroupBox.Controls.Add(Me.Label5)
        Me.infoContatoGroupBox.Controls.Add(Me.txtUF)
        Me.infoContatoGroupBox.Controls.Add(Me.Label6)
        Me.infoContatoGroupBox.Controls.Add(Me.txtCidade)
        Me.infoContatoGroupBox.Controls.Add(Me.Label13)
        Me.infoContatoGroupBox.Location = New System.Drawing.Point(12, 337)
        Me.infoContatoGroupBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.infoContatoGroupBox.Name = "infoContatoGroupBox"
        Me.infoContatoGroupBox.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.infoContatoGroupBox.Size = New System.Drawing.Size(507, 130)
        Me.infoContatoGroupBox.TabIndex = 0
        Me.infoContatoGroupBox.TabStop = False
        Me.infoContatoGroupBox.Text = "Contato"
        '
        'enderecoLabel
        '
        Me.enderecoLabel.AutoSize = True
        Me.enderecoLabel.Location = New System.Drawing.Point(3, 18)
        Me.enderecoLabel.Name = "enderecoLabel"
        Me.enderecoLabel.Size = New System.Drawing.Size(52, 12)
        Me.enderecoLabel.TabIndex = 26
        Me.enderecoLabel.Text = "Endereço"
        '
        'enderecoTextBox
        '
        Me.enderecoTextBox.Location = New System.Drawing.Point(6, 32)
        Me.enderecoTextBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.enderecoTextBox.Name = "enderecoTextBox"
        Me.enderecoTextBox.ReadOnly = True
        Me.enderecoTextBox.Size = New System.Drawing.Size(495, 18)
        Me.enderecoTextBox.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(-2, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(485, 12)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "________________________________________________________________________________"
        '
        'FrmExibirResposta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 471)
        Me.Controls.Add(Me.tsMenuMsg)
        Me.Controls.Add(Me.infoDadosGroupBox)
        Me.Controls.Add(Me.infoMensagemGroupBox2)
        Me.Controls.Add(Me.infoContatoGroupBox)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExibirResposta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIC - Mensagem Detalhada"
        Me.tsMenuMsg.ResumeLayout(False)
        Me.tsMenuMsg.PerformLayout()
        Me.infoDadosGroupBox.ResumeLayout(False)
        Me.infoDadosGroupBox.PerformLayout()
        Me.infoMensagemGroupBox2.ResumeLayout(False)
        Me.infoMensagemGroupBox2.PerformLayout()
        Me.infoContatoGroupBox.ResumeLayout(False)
        Me.infoContatoGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents idLabel As System.Windows.Forms.Label
    Friend WithEvents ipLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tsMenuMsg As System.Windows.Forms.ToolStrip
    Friend WithEvents txtID As System.Windows.Forms.TextBox
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents txtDataHoraEnviado As System.Windows.Forms.TextBox
    Friend WithEvents txtCidade As System.Windows.Forms.TextBox
    Friend WithEvents txtUF As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtTelefone As System.Windows.Forms.TextBox
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents txtAssunto As System.Windows.Forms.TextBox
    Friend WithEvents txtDuvida As System.Windows.Forms.TextBox
    Friend WithEvents infoDadosGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents infoMensagemGroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents infoContatoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents responderToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cancelarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents enderecoLabel As System.Windows.Forms.Label
    Friend WithEvents enderecoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cartaButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents telefoneButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents responderViaLabel As System.Windows.Forms.Label
    Friend WithEvents responderViaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents finalizarProtocoloButton As System.Windows.Forms.ToolStripButton
End Class
