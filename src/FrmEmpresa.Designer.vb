<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmpresa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEmpresa))
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.BtNovo = New System.Windows.Forms.ToolStripButton()
        Me.BtAlterar = New System.Windows.Forms.ToolStripButton()
        Me.BtSalvar = New System.Windows.Forms.ToolStripButton()
        Me.BtExcluir = New System.Windows.Forms.ToolStripButton()
        Me.BtCancela = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BtUltimo = New System.Windows.Forms.ToolStripButton()
        Me.BtProximo = New System.Windows.Forms.ToolStripButton()
        Me.BtAnterior = New System.Windows.Forms.ToolStripButton()
        Me.BtPrimeiro = New System.Windows.Forms.ToolStripButton()
        Me.BtPesquisar = New System.Windows.Forms.ToolStripButton()
        Me.Frame = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.dataCancelamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.empresaGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.diasFuncionamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.horariosFuncionamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.emailContatoTextBox = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.siteContatoTextBox = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.siteOrgaoTextBox = New System.Windows.Forms.TextBox()
        Me.eSicGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lblEmailSIC = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtTelefoneSIC = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtHorarioSIC = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtSetorSIC = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtEnderecoSIC = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtEmailSIC = New System.Windows.Forms.TextBox()
        Me.emailSSLChecBox = New System.Windows.Forms.CheckBox()
        Me.lblSenhaSIC = New System.Windows.Forms.Label()
        Me.protocoloLabel = New System.Windows.Forms.Label()
        Me.txtSenhaSIC = New System.Windows.Forms.TextBox()
        Me.emailPortTextBox = New System.Windows.Forms.TextBox()
        Me.smtpLabel = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.smtpTextBox = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNovoCodigo = New System.Windows.Forms.TextBox()
        Me.lblNovoCodigo = New System.Windows.Forms.Label()
        Me.txtEndereco = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblobrigatorio = New System.Windows.Forms.Label()
        Me.TxtDocto_Juridico1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtResp_Juridico1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtDocto_Juridico = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TxtResp_Juridico = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BtLocalizar = New System.Windows.Forms.Button()
        Me.PBrasao = New System.Windows.Forms.PictureBox()
        Me.TxtCargo_Resp = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtResp_Setor = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TxtDocto_Vice = New System.Windows.Forms.TextBox()
        Me.docVicePrefeitoLabel = New System.Windows.Forms.Label()
        Me.TxtVice_Prefeito = New System.Windows.Forms.TextBox()
        Me.vicePrefeitoLabel = New System.Windows.Forms.Label()
        Me.TxtDocto_Prefeito = New System.Windows.Forms.TextBox()
        Me.docPrefeitoLabel = New System.Windows.Forms.Label()
        Me.TxtExercicio_Corrente = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtInscricao = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCep = New System.Windows.Forms.MaskedTextBox()
        Me.CmbUf = New System.Windows.Forms.ComboBox()
        Me.TxtPrefeito = New System.Windows.Forms.TextBox()
        Me.prefeitoLabel = New System.Windows.Forms.Label()
        Me.TxtTelefones = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbCidade = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtComplemento = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtBairro = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtNumero = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtCnpj = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtNome = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCodigo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tipoOrgaoGroupBox = New System.Windows.Forms.GroupBox()
        Me.ipremRadioButtonL2 = New System.Windows.Forms.RadioButton()
        Me.camaraRadioButton = New System.Windows.Forms.RadioButton()
        Me.prefeituraRadioButton = New System.Windows.Forms.RadioButton()
        Me.PainelConsulta = New System.Windows.Forms.Panel()
        Me.OptDescricao = New System.Windows.Forms.RadioButton()
        Me.OptCodigo = New System.Windows.Forms.RadioButton()
        Me.TxtParam = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DtGrid = New System.Windows.Forms.DataGridView()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.prazoMedioAtendimentoTextBox = New System.Windows.Forms.TextBox()
        Me.prazoMedioAtendimentoLabel = New System.Windows.Forms.Label()
        Me.ToolBotoes.SuspendLayout()
        Me.Frame.SuspendLayout()
        Me.empresaGroupBox.SuspendLayout()
        Me.eSicGroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PBrasao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tipoOrgaoGroupBox.SuspendLayout()
        Me.PainelConsulta.SuspendLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBotoes
        '
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtNovo, Me.BtAlterar, Me.BtSalvar, Me.BtExcluir, Me.BtCancela, Me.ToolStripSeparator1, Me.BtUltimo, Me.BtProximo, Me.BtAnterior, Me.BtPrimeiro, Me.BtPesquisar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(887, 25)
        Me.ToolBotoes.TabIndex = 15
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
        Me.BtUltimo.ToolTipText = "Mover para o Último"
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
        Me.BtProximo.ToolTipText = "Mover para o Próximo"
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
        Me.BtAnterior.ToolTipText = "Mover para o Anterior"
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
        Me.BtPrimeiro.ToolTipText = "Mover para o Primeiro"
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
        '
        'Frame
        '
        Me.Frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Frame.Controls.Add(Me.Label63)
        Me.Frame.Controls.Add(Me.dataCancelamentoTextBox)
        Me.Frame.Controls.Add(Me.Label64)
        Me.Frame.Controls.Add(Me.Label62)
        Me.Frame.Controls.Add(Me.empresaGroupBox)
        Me.Frame.Controls.Add(Me.eSicGroupBox)
        Me.Frame.Controls.Add(Me.Label15)
        Me.Frame.Controls.Add(Me.Label14)
        Me.Frame.Controls.Add(Me.txtNovoCodigo)
        Me.Frame.Controls.Add(Me.lblNovoCodigo)
        Me.Frame.Controls.Add(Me.txtEndereco)
        Me.Frame.Controls.Add(Me.Label41)
        Me.Frame.Controls.Add(Me.Label40)
        Me.Frame.Controls.Add(Me.Label35)
        Me.Frame.Controls.Add(Me.Label34)
        Me.Frame.Controls.Add(Me.Label33)
        Me.Frame.Controls.Add(Me.Label32)
        Me.Frame.Controls.Add(Me.Label31)
        Me.Frame.Controls.Add(Me.Label30)
        Me.Frame.Controls.Add(Me.Label29)
        Me.Frame.Controls.Add(Me.Label28)
        Me.Frame.Controls.Add(Me.Label27)
        Me.Frame.Controls.Add(Me.Label26)
        Me.Frame.Controls.Add(Me.Label25)
        Me.Frame.Controls.Add(Me.Label24)
        Me.Frame.Controls.Add(Me.lblobrigatorio)
        Me.Frame.Controls.Add(Me.TxtDocto_Juridico1)
        Me.Frame.Controls.Add(Me.Label22)
        Me.Frame.Controls.Add(Me.TxtResp_Juridico1)
        Me.Frame.Controls.Add(Me.Label23)
        Me.Frame.Controls.Add(Me.TxtDocto_Juridico)
        Me.Frame.Controls.Add(Me.Label21)
        Me.Frame.Controls.Add(Me.TxtResp_Juridico)
        Me.Frame.Controls.Add(Me.Label20)
        Me.Frame.Controls.Add(Me.BtLocalizar)
        Me.Frame.Controls.Add(Me.PBrasao)
        Me.Frame.Controls.Add(Me.TxtCargo_Resp)
        Me.Frame.Controls.Add(Me.Label18)
        Me.Frame.Controls.Add(Me.TxtResp_Setor)
        Me.Frame.Controls.Add(Me.Label19)
        Me.Frame.Controls.Add(Me.TxtDocto_Vice)
        Me.Frame.Controls.Add(Me.docVicePrefeitoLabel)
        Me.Frame.Controls.Add(Me.TxtVice_Prefeito)
        Me.Frame.Controls.Add(Me.vicePrefeitoLabel)
        Me.Frame.Controls.Add(Me.TxtDocto_Prefeito)
        Me.Frame.Controls.Add(Me.docPrefeitoLabel)
        Me.Frame.Controls.Add(Me.TxtExercicio_Corrente)
        Me.Frame.Controls.Add(Me.Label4)
        Me.Frame.Controls.Add(Me.TxtInscricao)
        Me.Frame.Controls.Add(Me.Label3)
        Me.Frame.Controls.Add(Me.TxtCep)
        Me.Frame.Controls.Add(Me.CmbUf)
        Me.Frame.Controls.Add(Me.TxtPrefeito)
        Me.Frame.Controls.Add(Me.prefeitoLabel)
        Me.Frame.Controls.Add(Me.TxtTelefones)
        Me.Frame.Controls.Add(Me.Label13)
        Me.Frame.Controls.Add(Me.Label12)
        Me.Frame.Controls.Add(Me.Label10)
        Me.Frame.Controls.Add(Me.CmbCidade)
        Me.Frame.Controls.Add(Me.Label11)
        Me.Frame.Controls.Add(Me.TxtComplemento)
        Me.Frame.Controls.Add(Me.Label9)
        Me.Frame.Controls.Add(Me.TxtBairro)
        Me.Frame.Controls.Add(Me.Label8)
        Me.Frame.Controls.Add(Me.TxtNumero)
        Me.Frame.Controls.Add(Me.Label7)
        Me.Frame.Controls.Add(Me.Label6)
        Me.Frame.Controls.Add(Me.TxtCnpj)
        Me.Frame.Controls.Add(Me.Label5)
        Me.Frame.Controls.Add(Me.TxtNome)
        Me.Frame.Controls.Add(Me.Label2)
        Me.Frame.Controls.Add(Me.TxtCodigo)
        Me.Frame.Controls.Add(Me.Label1)
        Me.Frame.Controls.Add(Me.tipoOrgaoGroupBox)
        Me.Frame.Location = New System.Drawing.Point(6, 28)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(875, 551)
        Me.Frame.TabIndex = 16
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Red
        Me.Label63.Location = New System.Drawing.Point(270, 49)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(12, 15)
        Me.Label63.TabIndex = 251
        Me.Label63.Text = "*"
        '
        'dataCancelamentoTextBox
        '
        Me.dataCancelamentoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dataCancelamentoTextBox.Location = New System.Drawing.Point(165, 66)
        Me.dataCancelamentoTextBox.MaxLength = 50
        Me.dataCancelamentoTextBox.Name = "dataCancelamentoTextBox"
        Me.dataCancelamentoTextBox.Size = New System.Drawing.Size(125, 23)
        Me.dataCancelamentoTextBox.TabIndex = 249
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(162, 50)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(111, 15)
        Me.Label64.TabIndex = 250
        Me.Label64.Text = "Data Cancelamento"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Red
        Me.Label62.Location = New System.Drawing.Point(851, 144)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(12, 15)
        Me.Label62.TabIndex = 248
        Me.Label62.Text = "*"
        '
        'empresaGroupBox
        '
        Me.empresaGroupBox.Controls.Add(Me.Label61)
        Me.empresaGroupBox.Controls.Add(Me.Label60)
        Me.empresaGroupBox.Controls.Add(Me.Label59)
        Me.empresaGroupBox.Controls.Add(Me.Label58)
        Me.empresaGroupBox.Controls.Add(Me.Label57)
        Me.empresaGroupBox.Controls.Add(Me.Label47)
        Me.empresaGroupBox.Controls.Add(Me.diasFuncionamentoTextBox)
        Me.empresaGroupBox.Controls.Add(Me.Label48)
        Me.empresaGroupBox.Controls.Add(Me.horariosFuncionamentoTextBox)
        Me.empresaGroupBox.Controls.Add(Me.Label17)
        Me.empresaGroupBox.Controls.Add(Me.emailContatoTextBox)
        Me.empresaGroupBox.Controls.Add(Me.Label45)
        Me.empresaGroupBox.Controls.Add(Me.siteContatoTextBox)
        Me.empresaGroupBox.Controls.Add(Me.Label46)
        Me.empresaGroupBox.Controls.Add(Me.siteOrgaoTextBox)
        Me.empresaGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.empresaGroupBox.Location = New System.Drawing.Point(4, 440)
        Me.empresaGroupBox.Name = "empresaGroupBox"
        Me.empresaGroupBox.Size = New System.Drawing.Size(863, 104)
        Me.empresaGroupBox.TabIndex = 246
        Me.empresaGroupBox.TabStop = False
        Me.empresaGroupBox.Text = "Informações Adicionais da Empresa"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Red
        Me.Label61.Location = New System.Drawing.Point(807, 58)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(12, 15)
        Me.Label61.TabIndex = 247
        Me.Label61.Text = "*"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Red
        Me.Label60.Location = New System.Drawing.Point(236, 59)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(12, 15)
        Me.Label60.TabIndex = 246
        Me.Label60.Text = "*"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.Red
        Me.Label59.Location = New System.Drawing.Point(633, 13)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(12, 15)
        Me.Label59.TabIndex = 245
        Me.Label59.Text = "*"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.Red
        Me.Label58.Location = New System.Drawing.Point(317, 13)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(12, 15)
        Me.Label58.TabIndex = 244
        Me.Label58.Text = "*"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Red
        Me.Label57.Location = New System.Drawing.Point(96, 13)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(12, 15)
        Me.Label57.TabIndex = 243
        Me.Label57.Text = "*"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(13, 60)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(228, 15)
        Me.Label47.TabIndex = 241
        Me.Label47.Text = "Dias de Funcionamento (Segunda à Sexta)"
        '
        'diasFuncionamentoTextBox
        '
        Me.diasFuncionamentoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.diasFuncionamentoTextBox.Location = New System.Drawing.Point(16, 75)
        Me.diasFuncionamentoTextBox.MaxLength = 150
        Me.diasFuncionamentoTextBox.Name = "diasFuncionamentoTextBox"
        Me.diasFuncionamentoTextBox.Size = New System.Drawing.Size(512, 23)
        Me.diasFuncionamentoTextBox.TabIndex = 239
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(531, 60)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(281, 15)
        Me.Label48.TabIndex = 242
        Me.Label48.Text = "Horários de Funcionamento (7h às 11h - 13h às 17h)"
        '
        'horariosFuncionamentoTextBox
        '
        Me.horariosFuncionamentoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.horariosFuncionamentoTextBox.Location = New System.Drawing.Point(534, 75)
        Me.horariosFuncionamentoTextBox.MaxLength = 150
        Me.horariosFuncionamentoTextBox.Name = "horariosFuncionamentoTextBox"
        Me.horariosFuncionamentoTextBox.Size = New System.Drawing.Size(323, 23)
        Me.horariosFuncionamentoTextBox.TabIndex = 240
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 15)
        Me.Label17.TabIndex = 236
        Me.Label17.Text = "E-mail Contato"
        '
        'emailContatoTextBox
        '
        Me.emailContatoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.emailContatoTextBox.Location = New System.Drawing.Point(16, 31)
        Me.emailContatoTextBox.MaxLength = 150
        Me.emailContatoTextBox.Name = "emailContatoTextBox"
        Me.emailContatoTextBox.Size = New System.Drawing.Size(223, 23)
        Me.emailContatoTextBox.TabIndex = 233
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(531, 16)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(105, 15)
        Me.Label45.TabIndex = 237
        Me.Label45.Text = "Contato (Link Site)"
        '
        'siteContatoTextBox
        '
        Me.siteContatoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.siteContatoTextBox.Location = New System.Drawing.Point(534, 31)
        Me.siteContatoTextBox.MaxLength = 150
        Me.siteContatoTextBox.Name = "siteContatoTextBox"
        Me.siteContatoTextBox.Size = New System.Drawing.Size(323, 23)
        Me.siteContatoTextBox.TabIndex = 234
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(242, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(79, 15)
        Me.Label46.TabIndex = 238
        Me.Label46.Text = "Site do Órgão"
        '
        'siteOrgaoTextBox
        '
        Me.siteOrgaoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.siteOrgaoTextBox.Location = New System.Drawing.Point(245, 31)
        Me.siteOrgaoTextBox.MaxLength = 150
        Me.siteOrgaoTextBox.Name = "siteOrgaoTextBox"
        Me.siteOrgaoTextBox.Size = New System.Drawing.Size(283, 23)
        Me.siteOrgaoTextBox.TabIndex = 235
        '
        'eSicGroupBox
        '
        Me.eSicGroupBox.BackColor = System.Drawing.SystemColors.ControlLight
        Me.eSicGroupBox.Controls.Add(Me.Label52)
        Me.eSicGroupBox.Controls.Add(Me.Label49)
        Me.eSicGroupBox.Controls.Add(Me.lblEmailSIC)
        Me.eSicGroupBox.Controls.Add(Me.GroupBox1)
        Me.eSicGroupBox.Controls.Add(Me.txtEmailSIC)
        Me.eSicGroupBox.Controls.Add(Me.emailSSLChecBox)
        Me.eSicGroupBox.Controls.Add(Me.lblSenhaSIC)
        Me.eSicGroupBox.Controls.Add(Me.protocoloLabel)
        Me.eSicGroupBox.Controls.Add(Me.txtSenhaSIC)
        Me.eSicGroupBox.Controls.Add(Me.emailPortTextBox)
        Me.eSicGroupBox.Controls.Add(Me.smtpLabel)
        Me.eSicGroupBox.Controls.Add(Me.Label16)
        Me.eSicGroupBox.Controls.Add(Me.smtpTextBox)
        Me.eSicGroupBox.Controls.Add(Me.Label42)
        Me.eSicGroupBox.Controls.Add(Me.Label51)
        Me.eSicGroupBox.Controls.Add(Me.Label50)
        Me.eSicGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eSicGroupBox.Location = New System.Drawing.Point(4, 305)
        Me.eSicGroupBox.Name = "eSicGroupBox"
        Me.eSicGroupBox.Size = New System.Drawing.Size(863, 129)
        Me.eSicGroupBox.TabIndex = 245
        Me.eSicGroupBox.TabStop = False
        Me.eSicGroupBox.Text = "Configuração eSic"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Red
        Me.Label52.Location = New System.Drawing.Point(843, 14)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(12, 15)
        Me.Label52.TabIndex = 248
        Me.Label52.Text = "*"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Red
        Me.Label49.Location = New System.Drawing.Point(78, 16)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(12, 15)
        Me.Label49.TabIndex = 245
        Me.Label49.Text = "*"
        '
        'lblEmailSIC
        '
        Me.lblEmailSIC.AutoSize = True
        Me.lblEmailSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmailSIC.Location = New System.Drawing.Point(13, 16)
        Me.lblEmailSIC.Name = "lblEmailSIC"
        Me.lblEmailSIC.Size = New System.Drawing.Size(69, 15)
        Me.lblEmailSIC.TabIndex = 61
        Me.lblEmailSIC.Text = "E-mail (SIC)"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.Label65)
        Me.GroupBox1.Controls.Add(Me.prazoMedioAtendimentoTextBox)
        Me.GroupBox1.Controls.Add(Me.prazoMedioAtendimentoLabel)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.txtTelefoneSIC)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.txtHorarioSIC)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.txtSetorSIC)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.txtEnderecoSIC)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Location = New System.Drawing.Point(2, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(855, 60)
        Me.GroupBox1.TabIndex = 244
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "eSic Físico"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Red
        Me.Label56.Location = New System.Drawing.Point(638, 11)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(12, 15)
        Me.Label56.TabIndex = 239
        Me.Label56.Text = "*"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Red
        Me.Label55.Location = New System.Drawing.Point(573, 10)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(12, 15)
        Me.Label55.TabIndex = 238
        Me.Label55.Text = "*"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Red
        Me.Label54.Location = New System.Drawing.Point(340, 12)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(12, 15)
        Me.Label54.TabIndex = 237
        Me.Label54.Text = "*"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Red
        Me.Label53.Location = New System.Drawing.Point(64, 13)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(12, 15)
        Me.Label53.TabIndex = 236
        Me.Label53.Text = "*"
        '
        'txtTelefoneSIC
        '
        Me.txtTelefoneSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefoneSIC.Location = New System.Drawing.Point(591, 29)
        Me.txtTelefoneSIC.MaxLength = 30
        Me.txtTelefoneSIC.Name = "txtTelefoneSIC"
        Me.txtTelefoneSIC.Size = New System.Drawing.Size(69, 23)
        Me.txtTelefoneSIC.TabIndex = 59
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(588, 13)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, 15)
        Me.Label39.TabIndex = 60
        Me.Label39.Text = "Telefone"
        '
        'txtHorarioSIC
        '
        Me.txtHorarioSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorarioSIC.Location = New System.Drawing.Point(444, 29)
        Me.txtHorarioSIC.MaxLength = 150
        Me.txtHorarioSIC.Name = "txtHorarioSIC"
        Me.txtHorarioSIC.Size = New System.Drawing.Size(141, 23)
        Me.txtHorarioSIC.TabIndex = 57
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(441, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(136, 15)
        Me.Label36.TabIndex = 58
        Me.Label36.Text = "Horário de Atendimento"
        '
        'txtSetorSIC
        '
        Me.txtSetorSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSetorSIC.Location = New System.Drawing.Point(312, 29)
        Me.txtSetorSIC.MaxLength = 200
        Me.txtSetorSIC.Name = "txtSetorSIC"
        Me.txtSetorSIC.Size = New System.Drawing.Size(126, 23)
        Me.txtSetorSIC.TabIndex = 55
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(309, 13)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(34, 15)
        Me.Label43.TabIndex = 56
        Me.Label43.Text = "Setor"
        '
        'txtEnderecoSIC
        '
        Me.txtEnderecoSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnderecoSIC.Location = New System.Drawing.Point(14, 29)
        Me.txtEnderecoSIC.MaxLength = 255
        Me.txtEnderecoSIC.Name = "txtEnderecoSIC"
        Me.txtEnderecoSIC.Size = New System.Drawing.Size(292, 23)
        Me.txtEnderecoSIC.TabIndex = 53
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(11, 13)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(56, 15)
        Me.Label44.TabIndex = 54
        Me.Label44.Text = "Endereço"
        '
        'txtEmailSIC
        '
        Me.txtEmailSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmailSIC.Location = New System.Drawing.Point(16, 31)
        Me.txtEmailSIC.MaxLength = 150
        Me.txtEmailSIC.Name = "txtEmailSIC"
        Me.txtEmailSIC.Size = New System.Drawing.Size(337, 23)
        Me.txtEmailSIC.TabIndex = 24
        '
        'emailSSLChecBox
        '
        Me.emailSSLChecBox.AutoSize = True
        Me.emailSSLChecBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.emailSSLChecBox.Location = New System.Drawing.Point(789, 39)
        Me.emailSSLChecBox.Name = "emailSSLChecBox"
        Me.emailSSLChecBox.Size = New System.Drawing.Size(46, 17)
        Me.emailSSLChecBox.TabIndex = 243
        Me.emailSSLChecBox.Text = "SSL"
        Me.emailSSLChecBox.UseVisualStyleBackColor = True
        '
        'lblSenhaSIC
        '
        Me.lblSenhaSIC.AutoSize = True
        Me.lblSenhaSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSenhaSIC.Location = New System.Drawing.Point(357, 16)
        Me.lblSenhaSIC.Name = "lblSenhaSIC"
        Me.lblSenhaSIC.Size = New System.Drawing.Size(39, 15)
        Me.lblSenhaSIC.TabIndex = 62
        Me.lblSenhaSIC.Text = "Senha"
        '
        'protocoloLabel
        '
        Me.protocoloLabel.AutoSize = True
        Me.protocoloLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.protocoloLabel.Location = New System.Drawing.Point(785, 16)
        Me.protocoloLabel.Name = "protocoloLabel"
        Me.protocoloLabel.Size = New System.Drawing.Size(59, 15)
        Me.protocoloLabel.TabIndex = 242
        Me.protocoloLabel.Text = "Protocolo"
        '
        'txtSenhaSIC
        '
        Me.txtSenhaSIC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenhaSIC.Location = New System.Drawing.Point(360, 31)
        Me.txtSenhaSIC.MaxLength = 150
        Me.txtSenhaSIC.Name = "txtSenhaSIC"
        Me.txtSenhaSIC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSenhaSIC.Size = New System.Drawing.Size(167, 23)
        Me.txtSenhaSIC.TabIndex = 25
        '
        'emailPortTextBox
        '
        Me.emailPortTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.emailPortTextBox.Location = New System.Drawing.Point(725, 31)
        Me.emailPortTextBox.MaxLength = 150
        Me.emailPortTextBox.Name = "emailPortTextBox"
        Me.emailPortTextBox.Size = New System.Drawing.Size(58, 23)
        Me.emailPortTextBox.TabIndex = 239
        '
        'smtpLabel
        '
        Me.smtpLabel.AutoSize = True
        Me.smtpLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.smtpLabel.Location = New System.Drawing.Point(533, 16)
        Me.smtpLabel.Name = "smtpLabel"
        Me.smtpLabel.Size = New System.Drawing.Size(38, 15)
        Me.smtpLabel.TabIndex = 232
        Me.smtpLabel.Text = "SMTP"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(722, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 15)
        Me.Label16.TabIndex = 240
        Me.Label16.Text = "Porta"
        '
        'smtpTextBox
        '
        Me.smtpTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.smtpTextBox.Location = New System.Drawing.Point(536, 31)
        Me.smtpTextBox.MaxLength = 150
        Me.smtpTextBox.Name = "smtpTextBox"
        Me.smtpTextBox.Size = New System.Drawing.Size(183, 23)
        Me.smtpTextBox.TabIndex = 26
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.Red
        Me.Label42.Location = New System.Drawing.Point(567, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(12, 15)
        Me.Label42.TabIndex = 235
        Me.Label42.Text = "*"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Red
        Me.Label51.Location = New System.Drawing.Point(754, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(12, 15)
        Me.Label51.TabIndex = 247
        Me.Label51.Text = "*"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Red
        Me.Label50.Location = New System.Drawing.Point(393, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(12, 15)
        Me.Label50.TabIndex = 246
        Me.Label50.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(2, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(12, 15)
        Me.Label15.TabIndex = 238
        Me.Label15.Text = "*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(1, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(12, 15)
        Me.Label14.TabIndex = 237
        Me.Label14.Text = "*"
        '
        'txtNovoCodigo
        '
        Me.txtNovoCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNovoCodigo.Location = New System.Drawing.Point(276, 23)
        Me.txtNovoCodigo.MaxLength = 10
        Me.txtNovoCodigo.Name = "txtNovoCodigo"
        Me.txtNovoCodigo.Size = New System.Drawing.Size(71, 23)
        Me.txtNovoCodigo.TabIndex = 1
        '
        'lblNovoCodigo
        '
        Me.lblNovoCodigo.AutoSize = True
        Me.lblNovoCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNovoCodigo.Location = New System.Drawing.Point(273, 6)
        Me.lblNovoCodigo.Name = "lblNovoCodigo"
        Me.lblNovoCodigo.Size = New System.Drawing.Size(78, 15)
        Me.lblNovoCodigo.TabIndex = 234
        Me.lblNovoCodigo.Text = "Novo Código"
        '
        'txtEndereco
        '
        Me.txtEndereco.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndereco.Location = New System.Drawing.Point(296, 66)
        Me.txtEndereco.Name = "txtEndereco"
        Me.txtEndereco.Size = New System.Drawing.Size(320, 23)
        Me.txtEndereco.TabIndex = 6
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Red
        Me.Label41.Location = New System.Drawing.Point(543, 216)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(12, 15)
        Me.Label41.TabIndex = 230
        Me.Label41.Text = "*"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Red
        Me.Label40.Location = New System.Drawing.Point(100, 217)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(12, 15)
        Me.Label40.TabIndex = 229
        Me.Label40.Text = "*"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(661, 90)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(12, 15)
        Me.Label35.TabIndex = 75
        Me.Label35.Text = "*"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(403, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(12, 15)
        Me.Label34.TabIndex = 74
        Me.Label34.Text = "*"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Red
        Me.Label33.Location = New System.Drawing.Point(327, 91)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(12, 15)
        Me.Label33.TabIndex = 73
        Me.Label33.Text = "*"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Red
        Me.Label32.Location = New System.Drawing.Point(212, 93)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(12, 15)
        Me.Label32.TabIndex = 72
        Me.Label32.Text = "*"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Red
        Me.Label31.Location = New System.Drawing.Point(82, 92)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(12, 15)
        Me.Label31.TabIndex = 71
        Me.Label31.Text = "*"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Red
        Me.Label30.Location = New System.Drawing.Point(722, 51)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(12, 15)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "*"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Red
        Me.Label29.Location = New System.Drawing.Point(667, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(12, 15)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "*"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(345, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(12, 15)
        Me.Label28.TabIndex = 68
        Me.Label28.Text = "*"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(402, 8)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(12, 15)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "*"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(59, 51)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(12, 15)
        Me.Label26.TabIndex = 67
        Me.Label26.Text = "*"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(450, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(12, 15)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "*"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(605, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 16)
        Me.Label24.TabIndex = 65
        Me.Label24.Text = "*"
        '
        'lblobrigatorio
        '
        Me.lblobrigatorio.AutoSize = True
        Me.lblobrigatorio.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblobrigatorio.ForeColor = System.Drawing.Color.Red
        Me.lblobrigatorio.Location = New System.Drawing.Point(261, 7)
        Me.lblobrigatorio.Name = "lblobrigatorio"
        Me.lblobrigatorio.Size = New System.Drawing.Size(13, 16)
        Me.lblobrigatorio.TabIndex = 64
        Me.lblobrigatorio.Text = "*"
        '
        'TxtDocto_Juridico1
        '
        Me.TxtDocto_Juridico1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDocto_Juridico1.Location = New System.Drawing.Point(540, 275)
        Me.TxtDocto_Juridico1.MaxLength = 150
        Me.TxtDocto_Juridico1.Name = "TxtDocto_Juridico1"
        Me.TxtDocto_Juridico1.Size = New System.Drawing.Size(93, 23)
        Me.TxtDocto_Juridico1.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(537, 259)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(92, 15)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "Docto Jurídico 1"
        '
        'TxtResp_Juridico1
        '
        Me.TxtResp_Juridico1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtResp_Juridico1.Location = New System.Drawing.Point(322, 275)
        Me.TxtResp_Juridico1.MaxLength = 150
        Me.TxtResp_Juridico1.Name = "TxtResp_Juridico1"
        Me.TxtResp_Juridico1.Size = New System.Drawing.Size(210, 23)
        Me.TxtResp_Juridico1.TabIndex = 22
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(319, 259)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(125, 15)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "Responsável Jurídico 1"
        '
        'TxtDocto_Juridico
        '
        Me.TxtDocto_Juridico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDocto_Juridico.Location = New System.Drawing.Point(221, 275)
        Me.TxtDocto_Juridico.MaxLength = 150
        Me.TxtDocto_Juridico.Name = "TxtDocto_Juridico"
        Me.TxtDocto_Juridico.Size = New System.Drawing.Size(91, 23)
        Me.TxtDocto_Juridico.TabIndex = 21
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(218, 259)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(83, 15)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "Docto Jurídico"
        '
        'TxtResp_Juridico
        '
        Me.TxtResp_Juridico.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtResp_Juridico.Location = New System.Drawing.Point(5, 275)
        Me.TxtResp_Juridico.MaxLength = 150
        Me.TxtResp_Juridico.Name = "TxtResp_Juridico"
        Me.TxtResp_Juridico.Size = New System.Drawing.Size(210, 23)
        Me.TxtResp_Juridico.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(2, 259)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(116, 15)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "Responsável Jurídico"
        '
        'BtLocalizar
        '
        Me.BtLocalizar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtLocalizar.Location = New System.Drawing.Point(640, 273)
        Me.BtLocalizar.Name = "BtLocalizar"
        Me.BtLocalizar.Size = New System.Drawing.Size(227, 25)
        Me.BtLocalizar.TabIndex = 25
        Me.BtLocalizar.Text = "Localizar"
        Me.BtLocalizar.UseVisualStyleBackColor = True
        '
        'PBrasao
        '
        Me.PBrasao.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PBrasao.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PBrasao.Location = New System.Drawing.Point(640, 150)
        Me.PBrasao.Name = "PBrasao"
        Me.PBrasao.Size = New System.Drawing.Size(227, 117)
        Me.PBrasao.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBrasao.TabIndex = 49
        Me.PBrasao.TabStop = False
        '
        'TxtCargo_Resp
        '
        Me.TxtCargo_Resp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCargo_Resp.Location = New System.Drawing.Point(442, 233)
        Me.TxtCargo_Resp.MaxLength = 150
        Me.TxtCargo_Resp.Name = "TxtCargo_Resp"
        Me.TxtCargo_Resp.Size = New System.Drawing.Size(191, 23)
        Me.TxtCargo_Resp.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(439, 217)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 15)
        Me.Label18.TabIndex = 48
        Me.Label18.Text = "Cargo Responsável"
        '
        'TxtResp_Setor
        '
        Me.TxtResp_Setor.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtResp_Setor.Location = New System.Drawing.Point(5, 233)
        Me.TxtResp_Setor.MaxLength = 150
        Me.TxtResp_Setor.Name = "TxtResp_Setor"
        Me.TxtResp_Setor.Size = New System.Drawing.Size(431, 23)
        Me.TxtResp_Setor.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(2, 217)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(102, 15)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "Responsável Setor"
        '
        'TxtDocto_Vice
        '
        Me.TxtDocto_Vice.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDocto_Vice.Location = New System.Drawing.Point(442, 191)
        Me.TxtDocto_Vice.MaxLength = 50
        Me.TxtDocto_Vice.Name = "TxtDocto_Vice"
        Me.TxtDocto_Vice.Size = New System.Drawing.Size(191, 23)
        Me.TxtDocto_Vice.TabIndex = 17
        '
        'docVicePrefeitoLabel
        '
        Me.docVicePrefeitoLabel.AutoSize = True
        Me.docVicePrefeitoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.docVicePrefeitoLabel.Location = New System.Drawing.Point(439, 176)
        Me.docVicePrefeitoLabel.Name = "docVicePrefeitoLabel"
        Me.docVicePrefeitoLabel.Size = New System.Drawing.Size(139, 15)
        Me.docVicePrefeitoLabel.TabIndex = 44
        Me.docVicePrefeitoLabel.Text = "Documento Vice Prefeito"
        '
        'TxtVice_Prefeito
        '
        Me.TxtVice_Prefeito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVice_Prefeito.Location = New System.Drawing.Point(5, 191)
        Me.TxtVice_Prefeito.MaxLength = 150
        Me.TxtVice_Prefeito.Name = "TxtVice_Prefeito"
        Me.TxtVice_Prefeito.Size = New System.Drawing.Size(431, 23)
        Me.TxtVice_Prefeito.TabIndex = 16
        '
        'vicePrefeitoLabel
        '
        Me.vicePrefeitoLabel.AutoSize = True
        Me.vicePrefeitoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.vicePrefeitoLabel.Location = New System.Drawing.Point(12, 176)
        Me.vicePrefeitoLabel.Name = "vicePrefeitoLabel"
        Me.vicePrefeitoLabel.Size = New System.Drawing.Size(73, 15)
        Me.vicePrefeitoLabel.TabIndex = 42
        Me.vicePrefeitoLabel.Text = "Vice Prefeito"
        '
        'TxtDocto_Prefeito
        '
        Me.TxtDocto_Prefeito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDocto_Prefeito.Location = New System.Drawing.Point(441, 150)
        Me.TxtDocto_Prefeito.MaxLength = 50
        Me.TxtDocto_Prefeito.Name = "TxtDocto_Prefeito"
        Me.TxtDocto_Prefeito.Size = New System.Drawing.Size(193, 23)
        Me.TxtDocto_Prefeito.TabIndex = 15
        '
        'docPrefeitoLabel
        '
        Me.docPrefeitoLabel.AutoSize = True
        Me.docPrefeitoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.docPrefeitoLabel.Location = New System.Drawing.Point(438, 135)
        Me.docPrefeitoLabel.Name = "docPrefeitoLabel"
        Me.docPrefeitoLabel.Size = New System.Drawing.Size(114, 15)
        Me.docPrefeitoLabel.TabIndex = 40
        Me.docPrefeitoLabel.Text = "Documento Prefeito"
        '
        'TxtExercicio_Corrente
        '
        Me.TxtExercicio_Corrente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TxtExercicio_Corrente.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExercicio_Corrente.Location = New System.Drawing.Point(353, 23)
        Me.TxtExercicio_Corrente.MaxLength = 4
        Me.TxtExercicio_Corrente.Name = "TxtExercicio_Corrente"
        Me.TxtExercicio_Corrente.Size = New System.Drawing.Size(64, 23)
        Me.TxtExercicio_Corrente.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(350, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 15)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "Exercício"
        '
        'TxtInscricao
        '
        Me.TxtInscricao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInscricao.Location = New System.Drawing.Point(5, 66)
        Me.TxtInscricao.MaxLength = 50
        Me.TxtInscricao.Name = "TxtInscricao"
        Me.TxtInscricao.Size = New System.Drawing.Size(154, 23)
        Me.TxtInscricao.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 15)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Inscrição"
        '
        'TxtCep
        '
        Me.TxtCep.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCep.Location = New System.Drawing.Point(640, 108)
        Me.TxtCep.Mask = "00000-000"
        Me.TxtCep.Name = "TxtCep"
        Me.TxtCep.Size = New System.Drawing.Size(227, 23)
        Me.TxtCep.TabIndex = 13
        '
        'CmbUf
        '
        Me.CmbUf.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbUf.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbUf.FormattingEnabled = True
        Me.CmbUf.Location = New System.Drawing.Point(312, 108)
        Me.CmbUf.Name = "CmbUf"
        Me.CmbUf.Size = New System.Drawing.Size(46, 23)
        Me.CmbUf.TabIndex = 11
        '
        'TxtPrefeito
        '
        Me.TxtPrefeito.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtPrefeito.Location = New System.Drawing.Point(5, 150)
        Me.TxtPrefeito.MaxLength = 150
        Me.TxtPrefeito.Name = "TxtPrefeito"
        Me.TxtPrefeito.Size = New System.Drawing.Size(430, 23)
        Me.TxtPrefeito.TabIndex = 14
        '
        'prefeitoLabel
        '
        Me.prefeitoLabel.AutoSize = True
        Me.prefeitoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prefeitoLabel.Location = New System.Drawing.Point(10, 135)
        Me.prefeitoLabel.Name = "prefeitoLabel"
        Me.prefeitoLabel.Size = New System.Drawing.Size(48, 15)
        Me.prefeitoLabel.TabIndex = 34
        Me.prefeitoLabel.Text = "Prefeito"
        '
        'TxtTelefones
        '
        Me.TxtTelefones.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTelefones.Location = New System.Drawing.Point(173, 108)
        Me.TxtTelefones.MaxLength = 50
        Me.TxtTelefones.Name = "TxtTelefones"
        Me.TxtTelefones.Size = New System.Drawing.Size(133, 23)
        Me.TxtTelefones.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(170, 93)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 15)
        Me.Label13.TabIndex = 26
        Me.Label13.Text = "Fone(s)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(637, 93)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(28, 15)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "CEP"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(309, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 15)
        Me.Label10.TabIndex = 22
        Me.Label10.Text = "UF"
        '
        'CmbCidade
        '
        Me.CmbCidade.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.CmbCidade.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbCidade.FormattingEnabled = True
        Me.CmbCidade.Location = New System.Drawing.Point(365, 108)
        Me.CmbCidade.Name = "CmbCidade"
        Me.CmbCidade.Size = New System.Drawing.Size(269, 23)
        Me.CmbCidade.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(362, 93)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 15)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Cidade"
        '
        'TxtComplemento
        '
        Me.TxtComplemento.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtComplemento.Location = New System.Drawing.Point(5, 108)
        Me.TxtComplemento.MaxLength = 150
        Me.TxtComplemento.Name = "TxtComplemento"
        Me.TxtComplemento.Size = New System.Drawing.Size(162, 23)
        Me.TxtComplemento.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(2, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 15)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Complemento"
        '
        'TxtBairro
        '
        Me.TxtBairro.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBairro.Location = New System.Drawing.Point(691, 66)
        Me.TxtBairro.MaxLength = 150
        Me.TxtBairro.Name = "TxtBairro"
        Me.TxtBairro.Size = New System.Drawing.Size(176, 23)
        Me.TxtBairro.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(688, 51)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 15)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Bairro"
        '
        'TxtNumero
        '
        Me.TxtNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNumero.Location = New System.Drawing.Point(622, 66)
        Me.TxtNumero.MaxLength = 15
        Me.TxtNumero.Name = "TxtNumero"
        Me.TxtNumero.Size = New System.Drawing.Size(63, 23)
        Me.TxtNumero.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(619, 49)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Número"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(293, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 15)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Endereço"
        '
        'TxtCnpj
        '
        Me.TxtCnpj.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCnpj.Location = New System.Drawing.Point(423, 23)
        Me.TxtCnpj.MaxLength = 14
        Me.TxtCnpj.Name = "TxtCnpj"
        Me.TxtCnpj.Size = New System.Drawing.Size(142, 23)
        Me.TxtCnpj.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(420, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(34, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "CNPJ"
        '
        'TxtNome
        '
        Me.TxtNome.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNome.Location = New System.Drawing.Point(571, 23)
        Me.TxtNome.MaxLength = 150
        Me.TxtNome.Name = "TxtNome"
        Me.TxtNome.Size = New System.Drawing.Size(296, 23)
        Me.TxtNome.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(568, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nome"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCodigo.Location = New System.Drawing.Point(222, 23)
        Me.TxtCodigo.MaxLength = 10
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(49, 23)
        Me.TxtCodigo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(219, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código"
        '
        'tipoOrgaoGroupBox
        '
        Me.tipoOrgaoGroupBox.Controls.Add(Me.ipremRadioButtonL2)
        Me.tipoOrgaoGroupBox.Controls.Add(Me.camaraRadioButton)
        Me.tipoOrgaoGroupBox.Controls.Add(Me.prefeituraRadioButton)
        Me.tipoOrgaoGroupBox.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoOrgaoGroupBox.Location = New System.Drawing.Point(5, 7)
        Me.tipoOrgaoGroupBox.Name = "tipoOrgaoGroupBox"
        Me.tipoOrgaoGroupBox.Size = New System.Drawing.Size(211, 40)
        Me.tipoOrgaoGroupBox.TabIndex = 236
        Me.tipoOrgaoGroupBox.TabStop = False
        Me.tipoOrgaoGroupBox.Text = "Orgão"
        '
        'ipremRadioButtonL2
        '
        Me.ipremRadioButtonL2.AutoSize = True
        Me.ipremRadioButtonL2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ipremRadioButtonL2.Location = New System.Drawing.Point(153, 19)
        Me.ipremRadioButtonL2.Name = "ipremRadioButtonL2"
        Me.ipremRadioButtonL2.Size = New System.Drawing.Size(53, 17)
        Me.ipremRadioButtonL2.TabIndex = 2
        Me.ipremRadioButtonL2.TabStop = True
        Me.ipremRadioButtonL2.Text = "Iprem"
        Me.ipremRadioButtonL2.UseVisualStyleBackColor = True
        '
        'camaraRadioButton
        '
        Me.camaraRadioButton.AutoSize = True
        Me.camaraRadioButton.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.camaraRadioButton.Location = New System.Drawing.Point(85, 19)
        Me.camaraRadioButton.Name = "camaraRadioButton"
        Me.camaraRadioButton.Size = New System.Drawing.Size(62, 17)
        Me.camaraRadioButton.TabIndex = 1
        Me.camaraRadioButton.TabStop = True
        Me.camaraRadioButton.Text = "Câmara"
        Me.camaraRadioButton.UseVisualStyleBackColor = True
        '
        'prefeituraRadioButton
        '
        Me.prefeituraRadioButton.AutoSize = True
        Me.prefeituraRadioButton.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prefeituraRadioButton.Location = New System.Drawing.Point(6, 19)
        Me.prefeituraRadioButton.Name = "prefeituraRadioButton"
        Me.prefeituraRadioButton.Size = New System.Drawing.Size(73, 17)
        Me.prefeituraRadioButton.TabIndex = 0
        Me.prefeituraRadioButton.TabStop = True
        Me.prefeituraRadioButton.Text = "Prefeitura"
        Me.prefeituraRadioButton.UseVisualStyleBackColor = True
        '
        'PainelConsulta
        '
        Me.PainelConsulta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PainelConsulta.Controls.Add(Me.OptDescricao)
        Me.PainelConsulta.Controls.Add(Me.OptCodigo)
        Me.PainelConsulta.Controls.Add(Me.TxtParam)
        Me.PainelConsulta.Controls.Add(Me.Button1)
        Me.PainelConsulta.Controls.Add(Me.DtGrid)
        Me.PainelConsulta.Location = New System.Drawing.Point(905, 28)
        Me.PainelConsulta.Name = "PainelConsulta"
        Me.PainelConsulta.Size = New System.Drawing.Size(875, 551)
        Me.PainelConsulta.TabIndex = 17
        Me.PainelConsulta.Visible = False
        '
        'OptDescricao
        '
        Me.OptDescricao.AutoSize = True
        Me.OptDescricao.Location = New System.Drawing.Point(73, 13)
        Me.OptDescricao.Name = "OptDescricao"
        Me.OptDescricao.Size = New System.Drawing.Size(53, 17)
        Me.OptDescricao.TabIndex = 12
        Me.OptDescricao.Text = "Nome"
        Me.OptDescricao.UseVisualStyleBackColor = True
        '
        'OptCodigo
        '
        Me.OptCodigo.AutoSize = True
        Me.OptCodigo.Checked = True
        Me.OptCodigo.Location = New System.Drawing.Point(9, 13)
        Me.OptCodigo.Name = "OptCodigo"
        Me.OptCodigo.Size = New System.Drawing.Size(58, 17)
        Me.OptCodigo.TabIndex = 11
        Me.OptCodigo.TabStop = True
        Me.OptCodigo.Text = "Código"
        Me.OptCodigo.UseVisualStyleBackColor = True
        '
        'TxtParam
        '
        Me.TxtParam.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtParam.Location = New System.Drawing.Point(132, 12)
        Me.TxtParam.Name = "TxtParam"
        Me.TxtParam.Size = New System.Drawing.Size(648, 20)
        Me.TxtParam.TabIndex = 10
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(786, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(77, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Consultar"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DtGrid
        '
        Me.DtGrid.AllowUserToAddRows = False
        Me.DtGrid.AllowUserToDeleteRows = False
        Me.DtGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtGrid.Location = New System.Drawing.Point(9, 37)
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.ReadOnly = True
        Me.DtGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtGrid.Size = New System.Drawing.Size(854, 501)
        Me.DtGrid.TabIndex = 6
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(741, 582)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 15)
        Me.Label37.TabIndex = 228
        Me.Label37.Text = "*"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(751, 582)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(124, 12)
        Me.Label38.TabIndex = 227
        Me.Label38.Text = "Todos os campos obrigatórios."
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Red
        Me.Label65.Location = New System.Drawing.Point(818, 9)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(12, 15)
        Me.Label65.TabIndex = 242
        Me.Label65.Text = "*"
        '
        'prazoMedioAtendimentoTextBox
        '
        Me.prazoMedioAtendimentoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prazoMedioAtendimentoTextBox.Location = New System.Drawing.Point(666, 29)
        Me.prazoMedioAtendimentoTextBox.MaxLength = 30
        Me.prazoMedioAtendimentoTextBox.Name = "prazoMedioAtendimentoTextBox"
        Me.prazoMedioAtendimentoTextBox.Size = New System.Drawing.Size(156, 23)
        Me.prazoMedioAtendimentoTextBox.TabIndex = 240
        '
        'prazoMedioAtendimentoLabel
        '
        Me.prazoMedioAtendimentoLabel.AutoSize = True
        Me.prazoMedioAtendimentoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.prazoMedioAtendimentoLabel.Location = New System.Drawing.Point(663, 13)
        Me.prazoMedioAtendimentoLabel.Name = "prazoMedioAtendimentoLabel"
        Me.prazoMedioAtendimentoLabel.Size = New System.Drawing.Size(159, 15)
        Me.prazoMedioAtendimentoLabel.TabIndex = 241
        Me.prazoMedioAtendimentoLabel.Text = "Prazo Médio de Atend. (dias)"
        '
        'FrmEmpresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(887, 601)
        Me.Controls.Add(Me.PainelConsulta)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.ToolBotoes)
        Me.Controls.Add(Me.Frame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmEmpresa"
        Me.Text = "Cadastro de Empresa"
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        Me.empresaGroupBox.ResumeLayout(False)
        Me.empresaGroupBox.PerformLayout()
        Me.eSicGroupBox.ResumeLayout(False)
        Me.eSicGroupBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PBrasao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tipoOrgaoGroupBox.ResumeLayout(False)
        Me.tipoOrgaoGroupBox.PerformLayout()
        Me.PainelConsulta.ResumeLayout(False)
        Me.PainelConsulta.PerformLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents BtNovo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtAlterar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtSalvar As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtExcluir As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtCancela As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BtUltimo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtProximo As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtAnterior As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtPrimeiro As System.Windows.Forms.ToolStripButton
    Friend WithEvents BtPesquisar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Frame As System.Windows.Forms.Panel
    Friend WithEvents TxtDocto_Juridico1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtResp_Juridico1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtDocto_Juridico As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TxtResp_Juridico As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents BtLocalizar As System.Windows.Forms.Button
    Friend WithEvents PBrasao As System.Windows.Forms.PictureBox
    Friend WithEvents TxtCargo_Resp As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtResp_Setor As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtDocto_Vice As System.Windows.Forms.TextBox
    Friend WithEvents docVicePrefeitoLabel As System.Windows.Forms.Label
    Friend WithEvents TxtVice_Prefeito As System.Windows.Forms.TextBox
    Friend WithEvents vicePrefeitoLabel As System.Windows.Forms.Label
    Friend WithEvents TxtDocto_Prefeito As System.Windows.Forms.TextBox
    Friend WithEvents docPrefeitoLabel As System.Windows.Forms.Label
    Friend WithEvents TxtExercicio_Corrente As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtInscricao As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCep As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CmbUf As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPrefeito As System.Windows.Forms.TextBox
    Friend WithEvents TxtTelefones As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbCidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtComplemento As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtBairro As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCnpj As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PainelConsulta As System.Windows.Forms.Panel
    Friend WithEvents OptDescricao As System.Windows.Forms.RadioButton
    Friend WithEvents OptCodigo As System.Windows.Forms.RadioButton
    Friend WithEvents TxtParam As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents txtSenhaSIC As System.Windows.Forms.TextBox
    Friend WithEvents lblSenhaSIC As System.Windows.Forms.Label
    Friend WithEvents txtEmailSIC As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailSIC As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblobrigatorio As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtEndereco As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents smtpTextBox As System.Windows.Forms.TextBox
    Friend WithEvents smtpLabel As System.Windows.Forms.Label
    Friend WithEvents prefeitoLabel As System.Windows.Forms.Label
    Friend WithEvents txtNovoCodigo As System.Windows.Forms.TextBox
    Friend WithEvents lblNovoCodigo As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents tipoOrgaoGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents camaraRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents prefeituraRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents protocoloLabel As System.Windows.Forms.Label
    Friend WithEvents emailPortTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents emailSSLChecBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTelefoneSIC As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtHorarioSIC As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtSetorSIC As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtEnderecoSIC As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents eSicGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents empresaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents emailContatoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents siteContatoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents siteOrgaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents diasFuncionamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents horariosFuncionamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents dataCancelamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents ipremRadioButtonL2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents prazoMedioAtendimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents prazoMedioAtendimentoLabel As System.Windows.Forms.Label
End Class
