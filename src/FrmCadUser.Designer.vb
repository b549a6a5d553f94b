Imports MySql.Data.MySqlClient
Imports System.text.regularexpressions

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCadUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCadUser))
        Me.Frame = New System.Windows.Forms.Panel()
        Me.txtCpf = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblobrigatorio = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CmbNivel = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtSenha = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtRG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtResponsavel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtUsuario = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbSIC = New System.Windows.Forms.CheckBox()
        Me.BtPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.BtPrimeiro = New System.Windows.Forms.ToolStripButton()
        Me.BtAnterior = New System.Windows.Forms.ToolStripButton()
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.BtNovo = New System.Windows.Forms.ToolStripButton()
        Me.BtAlterar = New System.Windows.Forms.ToolStripButton()
        Me.BtSalvar = New System.Windows.Forms.ToolStripButton()
        Me.BtExcluir = New System.Windows.Forms.ToolStripButton()
        Me.BtCancela = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtUltimo = New System.Windows.Forms.ToolStripButton()
        Me.BtProximo = New System.Windows.Forms.ToolStripButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame.SuspendLayout()
        Me.ToolBotoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame
        '
        Me.Frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frame.Controls.Add(Me.txtCpf)
        Me.Frame.Controls.Add(Me.Label12)
        Me.Frame.Controls.Add(Me.Label11)
        Me.Frame.Controls.Add(Me.Label10)
        Me.Frame.Controls.Add(Me.Label9)
        Me.Frame.Controls.Add(Me.Label4)
        Me.Frame.Controls.Add(Me.lblobrigatorio)
        Me.Frame.Controls.Add(Me.Label8)
        Me.Frame.Controls.Add(Me.CmbNivel)
        Me.Frame.Controls.Add(Me.Label6)
        Me.Frame.Controls.Add(Me.TxtSenha)
        Me.Frame.Controls.Add(Me.Label2)
        Me.Frame.Controls.Add(Me.TxtRG)
        Me.Frame.Controls.Add(Me.Label5)
        Me.Frame.Controls.Add(Me.TxtResponsavel)
        Me.Frame.Controls.Add(Me.Label3)
        Me.Frame.Controls.Add(Me.TxtUsuario)
        Me.Frame.Controls.Add(Me.Label1)
        Me.Frame.Controls.Add(Me.cbSIC)
        Me.Frame.Location = New System.Drawing.Point(1, 28)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(346, 136)
        Me.Frame.TabIndex = 188
        '
        'txtCpf
        '
        Me.txtCpf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCpf.Location = New System.Drawing.Point(193, 61)
        Me.txtCpf.MaxLength = 100
        Me.txtCpf.Name = "txtCpf"
        Me.txtCpf.Size = New System.Drawing.Size(144, 23)
        Me.txtCpf.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(72, 86)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 15)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "*"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(24, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(12, 15)
        Me.Label11.TabIndex = 221
        Me.Label11.Text = "*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(215, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 15)
        Me.Label10.TabIndex = 220
        Me.Label10.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(312, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 15)
        Me.Label9.TabIndex = 219
        Me.Label9.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(189, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 15)
        Me.Label4.TabIndex = 218
        Me.Label4.Text = "*"
        '
        'lblobrigatorio
        '
        Me.lblobrigatorio.AutoSize = True
        Me.lblobrigatorio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblobrigatorio.ForeColor = System.Drawing.Color.Red
        Me.lblobrigatorio.Location = New System.Drawing.Point(45, 5)
        Me.lblobrigatorio.Name = "lblobrigatorio"
        Me.lblobrigatorio.Size = New System.Drawing.Size(12, 15)
        Me.lblobrigatorio.TabIndex = 217
        Me.lblobrigatorio.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(190, 46)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 15)
        Me.Label8.TabIndex = 216
        Me.Label8.Text = "CPF"
        '
        'CmbNivel
        '
        Me.CmbNivel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNivel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbNivel.FormattingEnabled = True
        Me.CmbNivel.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.CmbNivel.Location = New System.Drawing.Point(285, 20)
        Me.CmbNivel.Name = "CmbNivel"
        Me.CmbNivel.Size = New System.Drawing.Size(52, 23)
        Me.CmbNivel.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(282, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Nível"
        '
        'TxtSenha
        '
        Me.TxtSenha.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSenha.Location = New System.Drawing.Point(157, 20)
        Me.TxtSenha.MaxLength = 50
        Me.TxtSenha.Name = "TxtSenha"
        Me.TxtSenha.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtSenha.Size = New System.Drawing.Size(122, 23)
        Me.TxtSenha.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(154, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Senha"
        '
        'TxtRG
        '
        Me.TxtRG.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRG.Location = New System.Drawing.Point(7, 61)
        Me.TxtRG.MaxLength = 13
        Me.TxtRG.Name = "TxtRG"
        Me.TxtRG.Size = New System.Drawing.Size(180, 23)
        Me.TxtRG.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(22, 15)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "RG"
        '
        'TxtResponsavel
        '
        Me.TxtResponsavel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtResponsavel.Location = New System.Drawing.Point(7, 103)
        Me.TxtResponsavel.MaxLength = 100
        Me.TxtResponsavel.Name = "TxtResponsavel"
        Me.TxtResponsavel.Size = New System.Drawing.Size(189, 24)
        Me.TxtResponsavel.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Responsável"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUsuario.Location = New System.Drawing.Point(5, 20)
        Me.TxtUsuario.MaxLength = 100
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(146, 23)
        Me.TxtUsuario.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Usuário"
        '
        'cbSIC
        '
        Me.cbSIC.AutoSize = True
        Me.cbSIC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbSIC.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSIC.Location = New System.Drawing.Point(202, 113)
        Me.cbSIC.Name = "cbSIC"
        Me.cbSIC.Size = New System.Drawing.Size(135, 17)
        Me.cbSIC.TabIndex = 6
        Me.cbSIC.Text = "Responsável pelo SIC"
        Me.cbSIC.UseVisualStyleBackColor = True
        '
        'BtPesquisar
        '
        Me.BtPesquisar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtPesquisar.Image = CType(resources.GetObject("BtPesquisar.Image"), System.Drawing.Image)
        Me.BtPesquisar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtPesquisar.Name = "BtPesquisar"
        Me.BtPesquisar.Size = New System.Drawing.Size(23, 22)
        Me.BtPesquisar.Text = "ToolStripButton1"
        Me.BtPesquisar.ToolTipText = "Pesquisa Itens Cadastrado"
        Me.BtPesquisar.Visible = False
        '
        'BtPrimeiro
        '
        Me.BtPrimeiro.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtPrimeiro.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtPrimeiro.Image = CType(resources.GetObject("BtPrimeiro.Image"), System.Drawing.Image)
        Me.BtPrimeiro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtPrimeiro.Name = "BtPrimeiro"
        Me.BtPrimeiro.Size = New System.Drawing.Size(23, 22)
        Me.BtPrimeiro.Text = "ToolStripButton4"
        Me.BtPrimeiro.ToolTipText = "Move para o Primeiro"
        '
        'BtAnterior
        '
        Me.BtAnterior.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtAnterior.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtAnterior.Image = CType(resources.GetObject("BtAnterior.Image"), System.Drawing.Image)
        Me.BtAnterior.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtAnterior.Name = "BtAnterior"
        Me.BtAnterior.Size = New System.Drawing.Size(23, 22)
        Me.BtAnterior.Text = "ToolStripButton3"
        Me.BtAnterior.ToolTipText = "Move para o Anterior"
        '
        'ToolBotoes
        '
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtNovo, Me.BtAlterar, Me.BtSalvar, Me.BtExcluir, Me.BtCancela, Me.ToolStripSeparator1, Me.BtUltimo, Me.BtProximo, Me.BtAnterior, Me.BtPrimeiro, Me.BtPesquisar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(349, 25)
        Me.ToolBotoes.TabIndex = 0
        Me.ToolBotoes.Text = "ToolStrip1"
        '
        'BtNovo
        '
        Me.BtNovo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtNovo.Image = CType(resources.GetObject("BtNovo.Image"), System.Drawing.Image)
        Me.BtNovo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtNovo.Name = "BtNovo"
        Me.BtNovo.Size = New System.Drawing.Size(23, 22)
        Me.BtNovo.Text = "ToolStripButton1"
        Me.BtNovo.ToolTipText = "Incluir Novo Registro"
        '
        'BtAlterar
        '
        Me.BtAlterar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtAlterar.Image = CType(resources.GetObject("BtAlterar.Image"), System.Drawing.Image)
        Me.BtAlterar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtAlterar.Name = "BtAlterar"
        Me.BtAlterar.Size = New System.Drawing.Size(23, 22)
        Me.BtAlterar.Text = "ToolStripButton2"
        Me.BtAlterar.ToolTipText = "Alterar um registro"
        '
        'BtSalvar
        '
        Me.BtSalvar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtSalvar.Image = CType(resources.GetObject("BtSalvar.Image"), System.Drawing.Image)
        Me.BtSalvar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtSalvar.Name = "BtSalvar"
        Me.BtSalvar.Size = New System.Drawing.Size(23, 22)
        Me.BtSalvar.Text = "ToolStripButton3"
        Me.BtSalvar.ToolTipText = "Salvar Registro"
        '
        'BtExcluir
        '
        Me.BtExcluir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtExcluir.Image = CType(resources.GetObject("BtExcluir.Image"), System.Drawing.Image)
        Me.BtExcluir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtExcluir.Name = "BtExcluir"
        Me.BtExcluir.Size = New System.Drawing.Size(23, 22)
        Me.BtExcluir.Text = "ToolStripButton4"
        Me.BtExcluir.ToolTipText = "Excluir Registro"
        '
        'BtCancela
        '
        Me.BtCancela.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtCancela.Image = CType(resources.GetObject("BtCancela.Image"), System.Drawing.Image)
        Me.BtCancela.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtCancela.Name = "BtCancela"
        Me.BtCancela.Size = New System.Drawing.Size(23, 22)
        Me.BtCancela.Text = "Cancela Operação"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BtUltimo
        '
        Me.BtUltimo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtUltimo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtUltimo.Image = CType(resources.GetObject("BtUltimo.Image"), System.Drawing.Image)
        Me.BtUltimo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtUltimo.Name = "BtUltimo"
        Me.BtUltimo.Size = New System.Drawing.Size(23, 22)
        Me.BtUltimo.Text = "ToolStripButton1"
        Me.BtUltimo.ToolTipText = "Move para o Último"
        '
        'BtProximo
        '
        Me.BtProximo.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.BtProximo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BtProximo.Image = CType(resources.GetObject("BtProximo.Image"), System.Drawing.Image)
        Me.BtProximo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BtProximo.Name = "BtProximo"
        Me.BtProximo.Size = New System.Drawing.Size(23, 22)
        Me.BtProximo.Text = "ToolStripButton2"
        Me.BtProximo.ToolTipText = "Move para o Próximo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(244, 167)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 16)
        Me.Label13.TabIndex = 228
        Me.Label13.Text = "*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(255, 167)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 12)
        Me.Label7.TabIndex = 227
        Me.Label7.Text = "Campos Obrigatórios"
        '
        'FrmCadUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(349, 180)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Frame)
        Me.Controls.Add(Me.ToolBotoes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmCadUser"
        Me.Text = "Cadastro de Usuários"
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Frame As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CmbNivel As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtSenha As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtRG As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtResponsavel As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtPrimeiro As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents BtNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtAlterar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtProximo As System.Windows.Forms.ToolStripButton
    Friend WithEvents cbSIC As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblobrigatorio As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCpf As System.Windows.Forms.TextBox
End Class
