<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGerenciarResposta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGerenciarResposta))
        Me.txtAssunto = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.assuntoLabel = New System.Windows.Forms.Label()
        Me.mensagemLabel = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.enviarToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cancelarToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.txtemail_destinatario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.richtxtMensagem = New System.Windows.Forms.RichTextBox()
        Me.lblobg = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBCC = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCC = New System.Windows.Forms.TextBox()
        Me.anexarButton = New System.Windows.Forms.Button()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.lstAnexos = New System.Windows.Forms.ListBox()
        Me.removerAnexoButton = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.enviarPictureBox = New System.Windows.Forms.PictureBox()
        Me.addAnexoPictureBox = New System.Windows.Forms.PictureBox()
        Me.delAnexoPictureBox = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.enviarPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.addAnexoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.delAnexoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAssunto
        '
        Me.txtAssunto.BackColor = System.Drawing.SystemColors.Window
        Me.txtAssunto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssunto.Location = New System.Drawing.Point(242, 26)
        Me.txtAssunto.Name = "txtAssunto"
        Me.txtAssunto.Size = New System.Drawing.Size(261, 21)
        Me.txtAssunto.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 406)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(515, 22)
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'assuntoLabel
        '
        Me.assuntoLabel.AutoSize = True
        Me.assuntoLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assuntoLabel.Location = New System.Drawing.Point(239, 10)
        Me.assuntoLabel.Name = "assuntoLabel"
        Me.assuntoLabel.Size = New System.Drawing.Size(53, 13)
        Me.assuntoLabel.TabIndex = 11
        Me.assuntoLabel.Text = "Assunto:"
        '
        'mensagemLabel
        '
        Me.mensagemLabel.AutoSize = True
        Me.mensagemLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mensagemLabel.Location = New System.Drawing.Point(12, 157)
        Me.mensagemLabel.Name = "mensagemLabel"
        Me.mensagemLabel.Size = New System.Drawing.Size(68, 13)
        Me.mensagemLabel.TabIndex = 13
        Me.mensagemLabel.Text = "Mensagem:"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.enviarToolStripButton, Me.ToolStripSeparator1, Me.cancelarToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(515, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = False
        '
        'enviarToolStripButton
        '
        Me.enviarToolStripButton.Image = My.Resources.Resources.button_ok
        Me.enviarToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.enviarToolStripButton.Name = "enviarToolStripButton"
        Me.enviarToolStripButton.Size = New System.Drawing.Size(59, 22)
        Me.enviarToolStripButton.Text = "Enviar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cancelarToolStripButton3
        '
        Me.cancelarToolStripButton3.Image = My.Resources.Resources.cancelar
        Me.cancelarToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cancelarToolStripButton3.Name = "cancelarToolStripButton3"
        Me.cancelarToolStripButton3.Size = New System.Drawing.Size(73, 22)
        Me.cancelarToolStripButton3.Text = "Cancelar"
        '
        'txtemail_destinatario
        '
        Me.txtemail_destinatario.BackColor = System.Drawing.SystemColors.Info
        Me.txtemail_destinatario.Enabled = False
        Me.txtemail_destinatario.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemail_destinatario.Location = New System.Drawing.Point(15, 26)
        Me.txtemail_destinatario.Name = "txtemail_destinatario"
        Me.txtemail_destinatario.Size = New System.Drawing.Size(221, 21)
        Me.txtemail_destinatario.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Destino:"
        '
        'richtxtMensagem
        '
        Me.richtxtMensagem.BackColor = System.Drawing.SystemColors.Window
        Me.richtxtMensagem.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richtxtMensagem.Location = New System.Drawing.Point(15, 173)
        Me.richtxtMensagem.Name = "richtxtMensagem"
        Me.richtxtMensagem.Size = New System.Drawing.Size(488, 193)
        Me.richtxtMensagem.TabIndex = 2
        Me.richtxtMensagem.Text = ""
        '
        'lblobg
        '
        Me.lblobg.AutoSize = True
        Me.lblobg.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblobg.ForeColor = System.Drawing.Color.Black
        Me.lblobg.Location = New System.Drawing.Point(13, 369)
        Me.lblobg.Name = "lblobg"
        Me.lblobg.Size = New System.Drawing.Size(151, 12)
        Me.lblobg.TabIndex = 17
        Me.lblobg.Text = "(*) Todos os campos são obrigatórios."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(534, 162)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "BCC:"
        '
        'txtBCC
        '
        Me.txtBCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtBCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBCC.Location = New System.Drawing.Point(573, 159)
        Me.txtBCC.Name = "txtBCC"
        Me.txtBCC.Size = New System.Drawing.Size(425, 21)
        Me.txtBCC.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(542, 190)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "CC:"
        '
        'txtCC
        '
        Me.txtCC.BackColor = System.Drawing.SystemColors.Window
        Me.txtCC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCC.Location = New System.Drawing.Point(573, 187)
        Me.txtCC.Name = "txtCC"
        Me.txtCC.Size = New System.Drawing.Size(425, 21)
        Me.txtCC.TabIndex = 23
        '
        'anexarButton
        '
        Me.anexarButton.BackColor = System.Drawing.Color.Transparent
        Me.anexarButton.BackgroundImage = CType(resources.GetObject("anexarButton.BackgroundImage"), System.Drawing.Image)
        Me.anexarButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.anexarButton.FlatAppearance.BorderSize = 0
        Me.anexarButton.Location = New System.Drawing.Point(556, 98)
        Me.anexarButton.Name = "anexarButton"
        Me.anexarButton.Size = New System.Drawing.Size(75, 23)
        Me.anexarButton.TabIndex = 25
        Me.anexarButton.UseVisualStyleBackColor = False
        '
        'OFD
        '
        Me.OFD.FileName = "Anexo de Arquivos"
        '
        'lstAnexos
        '
        Me.lstAnexos.FormattingEnabled = True
        Me.lstAnexos.Location = New System.Drawing.Point(15, 66)
        Me.lstAnexos.Name = "lstAnexos"
        Me.lstAnexos.Size = New System.Drawing.Size(488, 69)
        Me.lstAnexos.TabIndex = 26
        '
        'removerAnexoButton
        '
        Me.removerAnexoButton.Location = New System.Drawing.Point(656, 99)
        Me.removerAnexoButton.Name = "removerAnexoButton"
        Me.removerAnexoButton.Size = New System.Drawing.Size(75, 23)
        Me.removerAnexoButton.TabIndex = 27
        Me.removerAnexoButton.Text = "Remover Anexo"
        Me.removerAnexoButton.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Anexar"
        '
        'enviarPictureBox
        '
        Me.enviarPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.enviarPictureBox.Image = My.Resources.Resources._1496706505_Telegram
        Me.enviarPictureBox.Location = New System.Drawing.Point(467, 369)
        Me.enviarPictureBox.Name = "enviarPictureBox"
        Me.enviarPictureBox.Size = New System.Drawing.Size(36, 34)
        Me.enviarPictureBox.TabIndex = 29
        Me.enviarPictureBox.TabStop = False
        Me.enviarPictureBox.Tag = "Enviar"
        '
        'addAnexoPictureBox
        '
        Me.addAnexoPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.addAnexoPictureBox.Image = My.Resources.Resources._1496707923_add
        Me.addAnexoPictureBox.Location = New System.Drawing.Point(445, 142)
        Me.addAnexoPictureBox.Name = "addAnexoPictureBox"
        Me.addAnexoPictureBox.Size = New System.Drawing.Size(26, 26)
        Me.addAnexoPictureBox.TabIndex = 30
        Me.addAnexoPictureBox.TabStop = False
        Me.addAnexoPictureBox.Tag = "Adicionar"
        '
        'delAnexoPictureBox
        '
        Me.delAnexoPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.delAnexoPictureBox.Image = My.Resources.Resources._1496707930_cross
        Me.delAnexoPictureBox.Location = New System.Drawing.Point(477, 142)
        Me.delAnexoPictureBox.Name = "delAnexoPictureBox"
        Me.delAnexoPictureBox.Size = New System.Drawing.Size(26, 26)
        Me.delAnexoPictureBox.TabIndex = 31
        Me.delAnexoPictureBox.TabStop = False
        Me.delAnexoPictureBox.Tag = "Remover"
        '
        'FrmGerenciarResposta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(515, 428)
        Me.Controls.Add(Me.delAnexoPictureBox)
        Me.Controls.Add(Me.addAnexoPictureBox)
        Me.Controls.Add(Me.enviarPictureBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.removerAnexoButton)
        Me.Controls.Add(Me.lstAnexos)
        Me.Controls.Add(Me.anexarButton)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCC)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtBCC)
        Me.Controls.Add(Me.lblobg)
        Me.Controls.Add(Me.richtxtMensagem)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtemail_destinatario)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.mensagemLabel)
        Me.Controls.Add(Me.assuntoLabel)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtAssunto)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGerenciarResposta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "eSIC - Análise de Resposta"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.enviarPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.addAnexoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.delAnexoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAssunto As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents assuntoLabel As System.Windows.Forms.Label
    Friend WithEvents mensagemLabel As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents enviarToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cancelarToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtemail_destinatario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents richtxtMensagem As System.Windows.Forms.RichTextBox
    Friend WithEvents lblobg As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBCC As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCC As System.Windows.Forms.TextBox
    Friend WithEvents anexarButton As System.Windows.Forms.Button
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lstAnexos As System.Windows.Forms.ListBox
    Friend WithEvents removerAnexoButton As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents enviarPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents addAnexoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents delAnexoPictureBox As System.Windows.Forms.PictureBox
End Class
