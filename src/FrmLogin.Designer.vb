<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLogin))
        Me.lblVERSAO = New System.Windows.Forms.Label()
        Me.TxtSenha = New System.Windows.Forms.TextBox()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.entrarButton = New System.Windows.Forms.Button()
        Me.bemvindoLabel = New System.Windows.Forms.Label()
        Me.infoLabel = New System.Windows.Forms.Label()
        Me.assinaturaLabel = New System.Windows.Forms.Label()
        Me.sairButton = New System.Windows.Forms.Button()
        Me.avisoPanel = New System.Windows.Forms.Panel()
        Me.avisoDetalhadoLabel = New System.Windows.Forms.Label()
        Me.avisoLabel = New System.Windows.Forms.Label()
        Me.tituloAvisoLabel = New System.Windows.Forms.Label()
        Me.fecharAvisoButton = New System.Windows.Forms.Button()
        Me.avisoPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblVERSAO
        '
        Me.lblVERSAO.BackColor = System.Drawing.Color.Transparent
        Me.lblVERSAO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVERSAO.ForeColor = System.Drawing.Color.White
        Me.lblVERSAO.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblVERSAO.Location = New System.Drawing.Point(450, 102)
        Me.lblVERSAO.Name = "lblVERSAO"
        Me.lblVERSAO.Size = New System.Drawing.Size(53, 23)
        Me.lblVERSAO.TabIndex = 5
        Me.lblVERSAO.Text = "0.0.0.0"
        Me.lblVERSAO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSenha
        '
        Me.TxtSenha.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSenha.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSenha.Location = New System.Drawing.Point(273, 176)
        Me.TxtSenha.Name = "TxtSenha"
        Me.TxtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSenha.Size = New System.Drawing.Size(192, 23)
        Me.TxtSenha.TabIndex = 1
        Me.TxtSenha.UseSystemPasswordChar = True
        '
        'TxtUsuario
        '
        Me.TxtUsuario.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(75, 176)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(192, 23)
        Me.TxtUsuario.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(73, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Usuário"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(270, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Senha"
        '
        'entrarButton
        '
        Me.entrarButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.entrarButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.entrarButton.FlatAppearance.BorderSize = 0
        Me.entrarButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.entrarButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(19, Byte), Integer))
        Me.entrarButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.entrarButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.entrarButton.ForeColor = System.Drawing.Color.White
        Me.entrarButton.Location = New System.Drawing.Point(289, 260)
        Me.entrarButton.Name = "entrarButton"
        Me.entrarButton.Size = New System.Drawing.Size(75, 32)
        Me.entrarButton.TabIndex = 2
        Me.entrarButton.Text = "Entrar"
        Me.entrarButton.UseVisualStyleBackColor = False
        '
        'bemvindoLabel
        '
        Me.bemvindoLabel.BackColor = System.Drawing.Color.Transparent
        Me.bemvindoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bemvindoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.bemvindoLabel.Location = New System.Drawing.Point(71, 229)
        Me.bemvindoLabel.Name = "bemvindoLabel"
        Me.bemvindoLabel.Size = New System.Drawing.Size(170, 33)
        Me.bemvindoLabel.TabIndex = 10
        Me.bemvindoLabel.Text = "Seja bem-vindo"
        '
        'infoLabel
        '
        Me.infoLabel.BackColor = System.Drawing.Color.Transparent
        Me.infoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.infoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.infoLabel.Location = New System.Drawing.Point(73, 260)
        Me.infoLabel.Name = "infoLabel"
        Me.infoLabel.Size = New System.Drawing.Size(167, 43)
        Me.infoLabel.TabIndex = 11
        Me.infoLabel.Text = "Identifique-se para utilizar o sistema Administrativo Web"
        '
        'assinaturaLabel
        '
        Me.assinaturaLabel.BackColor = System.Drawing.Color.Transparent
        Me.assinaturaLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.assinaturaLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assinaturaLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.assinaturaLabel.Location = New System.Drawing.Point(0, 351)
        Me.assinaturaLabel.Name = "assinaturaLabel"
        Me.assinaturaLabel.Size = New System.Drawing.Size(557, 23)
        Me.assinaturaLabel.TabIndex = 12
        Me.assinaturaLabel.Text = "Copyright © 2017 MILELOR SISTEMAS - Software e Soluções de TI. Todos os direitos reserv" & _
    "ados. ®"
        Me.assinaturaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sairButton
        '
        Me.sairButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.sairButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.sairButton.FlatAppearance.BorderSize = 0
        Me.sairButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.sairButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.sairButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.sairButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sairButton.ForeColor = System.Drawing.Color.White
        Me.sairButton.Location = New System.Drawing.Point(370, 260)
        Me.sairButton.Name = "sairButton"
        Me.sairButton.Size = New System.Drawing.Size(75, 32)
        Me.sairButton.TabIndex = 3
        Me.sairButton.Text = "Sair"
        Me.sairButton.UseVisualStyleBackColor = False
        '
        'avisoPanel
        '
        Me.avisoPanel.BackColor = System.Drawing.Color.Transparent
        Me.avisoPanel.Controls.Add(Me.avisoDetalhadoLabel)
        Me.avisoPanel.Controls.Add(Me.avisoLabel)
        Me.avisoPanel.Controls.Add(Me.tituloAvisoLabel)
        Me.avisoPanel.Controls.Add(Me.fecharAvisoButton)
        Me.avisoPanel.Location = New System.Drawing.Point(26, 148)
        Me.avisoPanel.Name = "avisoPanel"
        Me.avisoPanel.Size = New System.Drawing.Size(501, 193)
        Me.avisoPanel.TabIndex = 13
        '
        'avisoDetalhadoLabel
        '
        Me.avisoDetalhadoLabel.BackColor = System.Drawing.Color.Transparent
        Me.avisoDetalhadoLabel.Font = New System.Drawing.Font("Source Code Pro Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.avisoDetalhadoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.avisoDetalhadoLabel.Location = New System.Drawing.Point(59, 65)
        Me.avisoDetalhadoLabel.Name = "avisoDetalhadoLabel"
        Me.avisoDetalhadoLabel.Size = New System.Drawing.Size(377, 80)
        Me.avisoDetalhadoLabel.TabIndex = 20
        Me.avisoDetalhadoLabel.Text = "Por favor, se não for possível realizar o login neste sistema entre em contato co" & _
    "m a empresa para novas orientações."
        Me.avisoDetalhadoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'avisoLabel
        '
        Me.avisoLabel.BackColor = System.Drawing.Color.Transparent
        Me.avisoLabel.Font = New System.Drawing.Font("Source Code Pro", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.avisoLabel.Location = New System.Drawing.Point(28, 31)
        Me.avisoLabel.Name = "avisoLabel"
        Me.avisoLabel.Size = New System.Drawing.Size(437, 44)
        Me.avisoLabel.TabIndex = 19
        Me.avisoLabel.Text = "O Administrativo Web está passando por uma migração para o WebSite."
        Me.avisoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tituloAvisoLabel
        '
        Me.tituloAvisoLabel.BackColor = System.Drawing.Color.Transparent
        Me.tituloAvisoLabel.Font = New System.Drawing.Font("Source Code Pro", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tituloAvisoLabel.Location = New System.Drawing.Point(-28, 5)
        Me.tituloAvisoLabel.Name = "tituloAvisoLabel"
        Me.tituloAvisoLabel.Size = New System.Drawing.Size(557, 23)
        Me.tituloAvisoLabel.TabIndex = 18
        Me.tituloAvisoLabel.Text = "O SISTEMA ESTÁ SENDO DESABILITADO!"
        Me.tituloAvisoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fecharAvisoButton
        '
        Me.fecharAvisoButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.fecharAvisoButton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.fecharAvisoButton.FlatAppearance.BorderSize = 0
        Me.fecharAvisoButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.fecharAvisoButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(138, Byte), Integer))
        Me.fecharAvisoButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fecharAvisoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fecharAvisoButton.ForeColor = System.Drawing.Color.White
        Me.fecharAvisoButton.Location = New System.Drawing.Point(31, 150)
        Me.fecharAvisoButton.Name = "fecharAvisoButton"
        Me.fecharAvisoButton.Size = New System.Drawing.Size(434, 32)
        Me.fecharAvisoButton.TabIndex = 17
        Me.fecharAvisoButton.Text = "FECHAR AVISO E REALIZAR LOGIN"
        Me.fecharAvisoButton.UseVisualStyleBackColor = False
        '
        'FrmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Login_Adm_Web
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(557, 374)
        Me.Controls.Add(Me.avisoPanel)
        Me.Controls.Add(Me.lblVERSAO)
        Me.Controls.Add(Me.assinaturaLabel)
        Me.Controls.Add(Me.infoLabel)
        Me.Controls.Add(Me.bemvindoLabel)
        Me.Controls.Add(Me.entrarButton)
        Me.Controls.Add(Me.sairButton)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtSenha)
        Me.Controls.Add(Me.TxtUsuario)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.avisoPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVERSAO As System.Windows.Forms.Label
    Friend WithEvents TxtSenha As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents entrarButton As System.Windows.Forms.Button
    Friend WithEvents bemvindoLabel As System.Windows.Forms.Label
    Friend WithEvents infoLabel As System.Windows.Forms.Label
    Friend WithEvents assinaturaLabel As System.Windows.Forms.Label
    Friend WithEvents sairButton As System.Windows.Forms.Button
    Friend WithEvents avisoPanel As System.Windows.Forms.Panel
    Friend WithEvents avisoDetalhadoLabel As System.Windows.Forms.Label
    Friend WithEvents avisoLabel As System.Windows.Forms.Label
    Friend WithEvents tituloAvisoLabel As System.Windows.Forms.Label
    Friend WithEvents fecharAvisoButton As System.Windows.Forms.Button

End Class
