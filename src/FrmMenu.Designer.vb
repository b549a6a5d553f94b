<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenu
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.CadastrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguracaoWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LiberacaoChaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastroTipoArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CadastrarLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoverLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlanejamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PPAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LDOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LOAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExecucaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RELToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrestacaoContasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PRRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResponsabilidadeFiscalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RREToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RGFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParecerPrevioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TCUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtosOficiaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PTRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LEIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DCTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestaoPessoalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GDPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicitacaoContratosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LCTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CVNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiversosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArquivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaExecucaoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaAnexoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaPessoalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaTIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultaArquivosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SicToolStrip = New System.Windows.Forms.ToolStrip()
        Me.PendentesToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.emAnaliseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.RespondidosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DtGrid = New System.Windows.Forms.DataGridView()
        Me.ColImagem = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColDataHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAssunto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTelefones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoResposta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDuvidas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.orgaoToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.usuarioToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.versaoToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dataLiberacaoToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuPrincipal.SuspendLayout()
        Me.SicToolStrip.SuspendLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuPrincipal
        '
        Me.MenuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CadastrosToolStripMenuItem, Me.EnviarToolStripMenuItem, Me.ConsultasToolStripMenuItem})
        Me.MenuPrincipal.Location = New System.Drawing.Point(0, 0)
        Me.MenuPrincipal.Name = "MenuPrincipal"
        Me.MenuPrincipal.Size = New System.Drawing.Size(1000, 24)
        Me.MenuPrincipal.TabIndex = 0
        '
        'CadastrosToolStripMenuItem
        '
        Me.CadastrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmpresaToolStripMenuItem, Me.UsuariosToolStripMenuItem, Me.ConfiguracaoWebToolStripMenuItem, Me.LiberacaoChaveToolStripMenuItem, Me.CadastroTipoArquivoToolStripMenuItem, Me.CadastrarLinkToolStripMenuItem, Me.RemoverLinkToolStripMenuItem})
        Me.CadastrosToolStripMenuItem.Name = "CadastrosToolStripMenuItem"
        Me.CadastrosToolStripMenuItem.Text = "Cadastros"
        '
        'EmpresaToolStripMenuItem
        '
        Me.EmpresaToolStripMenuItem.Name = "EmpresaToolStripMenuItem"
        Me.EmpresaToolStripMenuItem.Text = "Empresa"
        '
        'UsuariosToolStripMenuItem
        '
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Text = "Usuários"
        '
        'ConfiguracaoWebToolStripMenuItem
        '
        Me.ConfiguracaoWebToolStripMenuItem.Name = "ConfiguracaoWebToolStripMenuItem"
        Me.ConfiguracaoWebToolStripMenuItem.Text = "Configurações Web"
        '
        'LiberacaoChaveToolStripMenuItem
        '
        Me.LiberacaoChaveToolStripMenuItem.Name = "LiberacaoChaveToolStripMenuItem"
        Me.LiberacaoChaveToolStripMenuItem.Text = "Liberação de Chave"
        '
        'CadastroTipoArquivoToolStripMenuItem
        '
        Me.CadastroTipoArquivoToolStripMenuItem.Name = "CadastroTipoArquivoToolStripMenuItem"
        Me.CadastroTipoArquivoToolStripMenuItem.Text = "Tipos de Arquivo"
        '
        'CadastrarLinkToolStripMenuItem
        '
        Me.CadastrarLinkToolStripMenuItem.Name = "CadastrarLinkToolStripMenuItem"
        Me.CadastrarLinkToolStripMenuItem.Text = "Cadastrar Link"
        '
        'RemoverLinkToolStripMenuItem
        '
        Me.RemoverLinkToolStripMenuItem.Name = "RemoverLinkToolStripMenuItem"
        Me.RemoverLinkToolStripMenuItem.Text = "Remover Link"
        '
        'EnviarToolStripMenuItem
        '
        Me.EnviarToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlanejamentoToolStripMenuItem, Me.ExecucaoToolStripMenuItem, Me.PrestacaoContasToolStripMenuItem, Me.ResponsabilidadeFiscalToolStripMenuItem, Me.ParecerPrevioToolStripMenuItem, Me.AtosOficiaisToolStripMenuItem, Me.GestaoPessoalToolStripMenuItem, Me.LicitacaoContratosToolStripMenuItem, Me.DiversosToolStripMenuItem})
        Me.EnviarToolStripMenuItem.Name = "EnviarToolStripMenuItem"
        Me.EnviarToolStripMenuItem.Text = "Enviar Arquivos"
        '
        'PlanejamentoToolStripMenuItem
        '
        Me.PlanejamentoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PPAToolStripMenuItem, Me.LDOToolStripMenuItem, Me.LOAToolStripMenuItem})
        Me.PlanejamentoToolStripMenuItem.Name = "PlanejamentoToolStripMenuItem"
        Me.PlanejamentoToolStripMenuItem.Text = "Planejamento Orçamentário"
        '
        'PPAToolStripMenuItem
        '
        Me.PPAToolStripMenuItem.Name = "PPAToolStripMenuItem"
        Me.PPAToolStripMenuItem.Tag = "PPA"
        Me.PPAToolStripMenuItem.Text = "PPA - Plano Plurianual"
        '
        'LDOToolStripMenuItem
        '
        Me.LDOToolStripMenuItem.Name = "LDOToolStripMenuItem"
        Me.LDOToolStripMenuItem.Tag = "LDO"
        Me.LDOToolStripMenuItem.Text = "LDO - Lei de Diretrizes Orçamentárias"
        '
        'LOAToolStripMenuItem
        '
        Me.LOAToolStripMenuItem.Name = "LOAToolStripMenuItem"
        Me.LOAToolStripMenuItem.Tag = "LOA"
        Me.LOAToolStripMenuItem.Text = "LOA - Lei Orçamentária Anual"
        '
        'ExecucaoToolStripMenuItem
        '
        Me.ExecucaoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RELToolStripMenuItem})
        Me.ExecucaoToolStripMenuItem.Name = "ExecucaoToolStripMenuItem"
        Me.ExecucaoToolStripMenuItem.Text = "Execução Orçamentária"
        '
        'RELToolStripMenuItem
        '
        Me.RELToolStripMenuItem.Name = "RELToolStripMenuItem"
        Me.RELToolStripMenuItem.Tag = "REL"
        Me.RELToolStripMenuItem.Text = "Execução Orçamentária - Relatórios"
        '
        'PrestacaoContasToolStripMenuItem
        '
        Me.PrestacaoContasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PRBToolStripMenuItem, Me.PRRToolStripMenuItem})
        Me.PrestacaoContasToolStripMenuItem.Name = "PrestacaoContasToolStripMenuItem"
        Me.PrestacaoContasToolStripMenuItem.Text = "Prestação de Contas"
        '
        'PRBToolStripMenuItem
        '
        Me.PRBToolStripMenuItem.Name = "PRBToolStripMenuItem"
        Me.PRBToolStripMenuItem.Tag = "PRB"
        Me.PRBToolStripMenuItem.Text = "Prestação de Contas - Balanços"
        '
        'PRRToolStripMenuItem
        '
        Me.PRRToolStripMenuItem.Name = "PRRToolStripMenuItem"
        Me.PRRToolStripMenuItem.Tag = "PRR"
        Me.PRRToolStripMenuItem.Text = "Prestação de Contas - Relatórios"
        '
        'ResponsabilidadeFiscalToolStripMenuItem
        '
        Me.ResponsabilidadeFiscalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RREToolStripMenuItem, Me.RGFToolStripMenuItem})
        Me.ResponsabilidadeFiscalToolStripMenuItem.Name = "ResponsabilidadeFiscalToolStripMenuItem"
        Me.ResponsabilidadeFiscalToolStripMenuItem.Text = "Responsabilidade Fiscal"
        '
        'RREToolStripMenuItem
        '
        Me.RREToolStripMenuItem.Name = "RREToolStripMenuItem"
        Me.RREToolStripMenuItem.Tag = "RRE"
        Me.RREToolStripMenuItem.Text = "Responsabilidade Fiscal - RREO"
        '
        'RGFToolStripMenuItem
        '
        Me.RGFToolStripMenuItem.Name = "RGFToolStripMenuItem"
        Me.RGFToolStripMenuItem.Tag = "RGF"
        Me.RGFToolStripMenuItem.Text = "Responsabilidade Fiscal - RGF"
        '
        'ParecerPrevioToolStripMenuItem
        '
        Me.ParecerPrevioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TCUToolStripMenuItem})
        Me.ParecerPrevioToolStripMenuItem.Name = "ParecerPrevioToolStripMenuItem"
        Me.ParecerPrevioToolStripMenuItem.Text = "Parecer Prévio do Tribunal de Contas"
        '
        'TCUToolStripMenuItem
        '
        Me.TCUToolStripMenuItem.Name = "TCUToolStripMenuItem"
        Me.TCUToolStripMenuItem.Tag = "TCU"
        Me.TCUToolStripMenuItem.Text = "Parecer Prévio do Tribunal - TCU"
        '
        'AtosOficiaisToolStripMenuItem
        '
        Me.AtosOficiaisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PTRToolStripMenuItem, Me.LEIToolStripMenuItem, Me.DCTToolStripMenuItem})
        Me.AtosOficiaisToolStripMenuItem.Name = "AtosOficiaisToolStripMenuItem"
        Me.AtosOficiaisToolStripMenuItem.Text = "Atos Oficiais"
        '
        'PTRToolStripMenuItem
        '
        Me.PTRToolStripMenuItem.Name = "PTRToolStripMenuItem"
        Me.PTRToolStripMenuItem.Tag = "PTR"
        Me.PTRToolStripMenuItem.Text = "PTR - Portarias"
        '
        'LEIToolStripMenuItem
        '
        Me.LEIToolStripMenuItem.Name = "LEIToolStripMenuItem"
        Me.LEIToolStripMenuItem.Tag = "LEI"
        Me.LEIToolStripMenuItem.Text = "LEI - Leis"
        '
        'DCTToolStripMenuItem
        '
        Me.DCTToolStripMenuItem.Name = "DCTToolStripMenuItem"
        Me.DCTToolStripMenuItem.Tag = "DCT"
        Me.DCTToolStripMenuItem.Text = "DCT - Decretos"
        '
        'GestaoPessoalToolStripMenuItem
        '
        Me.GestaoPessoalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GDPToolStripMenuItem})
        Me.GestaoPessoalToolStripMenuItem.Name = "GestaoPessoalToolStripMenuItem"
        Me.GestaoPessoalToolStripMenuItem.Text = "Gestão Pessoal"
        '
        'GDPToolStripMenuItem
        '
        Me.GDPToolStripMenuItem.Name = "GDPToolStripMenuItem"
        Me.GDPToolStripMenuItem.Tag = "GDP"
        Me.GDPToolStripMenuItem.Text = "GDP - Gestão de Pessoal (Cargos/Salários - Pessoal Ativo)"
        '
        'LicitacaoContratosToolStripMenuItem
        '
        Me.LicitacaoContratosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LCTToolStripMenuItem, Me.CTTToolStripMenuItem, Me.CVNToolStripMenuItem, Me.TIToolStripMenuItem})
        Me.LicitacaoContratosToolStripMenuItem.Name = "LicitacaoContratosToolStripMenuItem"
        Me.LicitacaoContratosToolStripMenuItem.Text = "Licitações e Contratos"
        '
        'LCTToolStripMenuItem
        '
        Me.LCTToolStripMenuItem.Name = "LCTToolStripMenuItem"
        Me.LCTToolStripMenuItem.Tag = "LCT"
        Me.LCTToolStripMenuItem.Text = "LCT - Licitações"
        '
        'CTTToolStripMenuItem
        '
        Me.CTTToolStripMenuItem.Name = "CTTToolStripMenuItem"
        Me.CTTToolStripMenuItem.Tag = "CTT"
        Me.CTTToolStripMenuItem.Text = "CTT - Contratos"
        '
        'CVNToolStripMenuItem
        '
        Me.CVNToolStripMenuItem.Name = "CVNToolStripMenuItem"
        Me.CVNToolStripMenuItem.Tag = "CVN"
        Me.CVNToolStripMenuItem.Text = "CVN - Convênios"
        '
        'TIToolStripMenuItem
        '
        Me.TIToolStripMenuItem.Name = "TIToolStripMenuItem"
        Me.TIToolStripMenuItem.Tag = "TI"
        Me.TIToolStripMenuItem.Text = "Informações por Tipo"
        '
        'DiversosToolStripMenuItem
        '
        Me.DiversosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivosToolStripMenuItem})
        Me.DiversosToolStripMenuItem.Name = "DiversosToolStripMenuItem"
        Me.DiversosToolStripMenuItem.Text = "Diversos"
        '
        'ArquivosToolStripMenuItem
        '
        Me.ArquivosToolStripMenuItem.Name = "ArquivosToolStripMenuItem"
        Me.ArquivosToolStripMenuItem.Text = "Arquivos"
        '
        'ConsultasToolStripMenuItem
        '
        Me.ConsultasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConsultaToolStripMenuItem, Me.ConsultaExecucaoToolStripMenuItem, Me.ConsultaAnexoToolStripMenuItem, Me.ConsultaPessoalToolStripMenuItem, Me.ConsultaTIToolStripMenuItem, Me.ConsultaArquivosToolStripMenuItem})
        Me.ConsultasToolStripMenuItem.Name = "ConsultasToolStripMenuItem"
        Me.ConsultasToolStripMenuItem.Text = "Consultas"
        '
        'ConsultaToolStripMenuItem
        '
        Me.ConsultaToolStripMenuItem.Name = "ConsultaToolStripMenuItem"
        Me.ConsultaToolStripMenuItem.Text = "Planejamento e Execução Orçamentária"
        '
        'ConsultaExecucaoToolStripMenuItem
        '
        Me.ConsultaExecucaoToolStripMenuItem.Name = "ConsultaExecucaoToolStripMenuItem"
        Me.ConsultaExecucaoToolStripMenuItem.Text = "Execução Orçamentária"
        '
        'ConsultaAnexoToolStripMenuItem
        '
        Me.ConsultaAnexoToolStripMenuItem.Name = "ConsultaAnexoToolStripMenuItem"
        Me.ConsultaAnexoToolStripMenuItem.Text = "Atos Oficiais, Licitações e Contratos"
        '
        'ConsultaPessoalToolStripMenuItem
        '
        Me.ConsultaPessoalToolStripMenuItem.Name = "ConsultaPessoalToolStripMenuItem"
        Me.ConsultaPessoalToolStripMenuItem.Text = "Gestão Pessoal"
        '
        'ConsultaTIToolStripMenuItem
        '
        Me.ConsultaTIToolStripMenuItem.Name = "ConsultaTIToolStripMenuItem"
        Me.ConsultaTIToolStripMenuItem.Text = "Informações por Tipo"
        '
        'ConsultaArquivosToolStripMenuItem
        '
        Me.ConsultaArquivosToolStripMenuItem.Name = "ConsultaArquivosToolStripMenuItem"
        Me.ConsultaArquivosToolStripMenuItem.Text = "Arquivos"
        '
        'SicToolStrip
        '
        Me.SicToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PendentesToolStripButton, Me.emAnaliseToolStripButton, Me.RespondidosToolStripButton})
        Me.SicToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.SicToolStrip.Name = "SicToolStrip"
        Me.SicToolStrip.Size = New System.Drawing.Size(1000, 25)
        Me.SicToolStrip.TabIndex = 1
        '
        'PendentesToolStripButton
        '
        Me.PendentesToolStripButton.Name = "PendentesToolStripButton"
        Me.PendentesToolStripButton.Text = "Pendentes"
        '
        'emAnaliseToolStripButton
        '
        Me.emAnaliseToolStripButton.Name = "emAnaliseToolStripButton"
        Me.emAnaliseToolStripButton.Text = "Em Análise"
        '
        'RespondidosToolStripButton
        '
        Me.RespondidosToolStripButton.Name = "RespondidosToolStripButton"
        Me.RespondidosToolStripButton.Text = "Atendidos"
        '
        'DtGrid
        '
        Me.DtGrid.AllowUserToAddRows = False
        Me.DtGrid.AllowUserToDeleteRows = False
        Me.DtGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColImagem, Me.ColDataHora, Me.ColNome, Me.ColAssunto, Me.ColEmail, Me.ColTelefones, Me.ColTipoResposta, Me.ColDuvidas, Me.ColId})
        Me.DtGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.ReadOnly = True
        Me.DtGrid.RowHeadersVisible = False
        Me.DtGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtGrid.Size = New System.Drawing.Size(1000, 220)
        Me.DtGrid.TabIndex = 2
        '
        'ColImagem
        '
        Me.ColImagem.HeaderText = ""
        Me.ColImagem.Name = "ColImagem"
        Me.ColImagem.Width = 24
        '
        'ColDataHora
        '
        Me.ColDataHora.HeaderText = "Data/Hora"
        Me.ColDataHora.Name = "ColDataHora"
        '
        'ColNome
        '
        Me.ColNome.HeaderText = "Nome"
        Me.ColNome.Name = "ColNome"
        '
        'ColAssunto
        '
        Me.ColAssunto.HeaderText = "Assunto"
        Me.ColAssunto.Name = "ColAssunto"
        '
        'ColEmail
        '
        Me.ColEmail.HeaderText = "E-mail"
        Me.ColEmail.Name = "ColEmail"
        '
        'ColTelefones
        '
        Me.ColTelefones.HeaderText = "Telefones"
        Me.ColTelefones.Name = "ColTelefones"
        '
        'ColTipoResposta
        '
        Me.ColTipoResposta.HeaderText = "Resposta por"
        Me.ColTipoResposta.Name = "ColTipoResposta"
        '
        'ColDuvidas
        '
        Me.ColDuvidas.HeaderText = "Dúvidas"
        Me.ColDuvidas.Name = "ColDuvidas"
        '
        'ColId
        '
        Me.ColId.HeaderText = "Id"
        Me.ColId.Name = "ColId"
        Me.ColId.Visible = False
        '
        'MenuStatusStrip
        '
        Me.MenuStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.orgaoToolStripLabel, Me.usuarioToolStripLabel, Me.versaoToolStripLabel, Me.dataLiberacaoToolStripLabel})
        Me.MenuStatusStrip.Name = "MenuStatusStrip"
        Me.MenuStatusStrip.Size = New System.Drawing.Size(1000, 22)
        Me.MenuStatusStrip.TabIndex = 3
        '
        'orgaoToolStripLabel
        '
        Me.orgaoToolStripLabel.Name = "orgaoToolStripLabel"
        Me.orgaoToolStripLabel.Spring = True
        '
        'usuarioToolStripLabel
        '
        Me.usuarioToolStripLabel.Name = "usuarioToolStripLabel"
        '
        'versaoToolStripLabel
        '
        Me.versaoToolStripLabel.Name = "versaoToolStripLabel"
        '
        'dataLiberacaoToolStripLabel
        '
        Me.dataLiberacaoToolStripLabel.Name = "dataLiberacaoToolStripLabel"
        '
        'FrmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.DtGrid)
        Me.Controls.Add(Me.SicToolStrip)
        Me.Controls.Add(Me.MenuStatusStrip)
        Me.Controls.Add(Me.MenuPrincipal)
        Me.MainMenuStrip = Me.MenuPrincipal
        Me.IsMdiContainer = True
        Me.Name = "FrmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrativo Web"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuPrincipal.ResumeLayout(False)
        Me.MenuPrincipal.PerformLayout()
        Me.SicToolStrip.ResumeLayout(False)
        Me.SicToolStrip.PerformLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStatusStrip.ResumeLayout(False)
        Me.MenuStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents CadastrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmpresaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UsuariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfiguracaoWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LiberacaoChaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastroTipoArquivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CadastrarLinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoverLinkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnviarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlanejamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PPAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LDOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LOAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecucaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RELToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrestacaoContasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PRBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PRRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResponsabilidadeFiscalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RREToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RGFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParecerPrevioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCUToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtosOficiaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PTRToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LEIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DCTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GestaoPessoalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GDPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicitacaoContratosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LCTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CTTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CVNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DiversosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArquivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaExecucaoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaAnexoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaPessoalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaTIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaArquivosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents PendentesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents emAnaliseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RespondidosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ColImagem As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ColDataHora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAssunto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEmail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTelefones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoResposta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDuvidas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents orgaoToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents usuarioToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents versaoToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dataLiberacaoToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
