''' <summary>
''' Exercises the main window FrmMenu after Entrar has reset both test databases, saved the settings
''' and logged in as admin, so every test starts from the same rows. The tests click menu items and
''' toolbar buttons, insert rows straight into the databases, and read the windows back through the
''' project's default form instances in Sessao.Forms, which are the same objects the program shows.
''' They check which screen each menu entry opens and what type, table and fields the upload entries
''' set. They also check the SIC request lists with their counts and double-click targets, the
''' status bar and logout, and saving and removing a site link.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Returns the first visible open form of type T, or Nothing when no form of that type is
    ''' visible.
    ''' </summary>
    Private Shared Function Aberta(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    <Fact>
    Public Sub Menu_EveryEntryOpensItsScreen()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   Dim dialogos As New List(Of String)
                   ' Screens opened as dialogs reach this callback, and their type names are
                   ' collected here. This lets an entry be checked even when its screen does not
                   ' stay among the visible open forms.
                   Ui.OnDialog = Sub(f) dialogos.Add(f.GetType().Name)
                   ' Maps each menu entry to the type name of the screen it must open; the string
                   ' is compared with GetType().Name, so it must match the form class name
                   ' exactly.
                   Dim esperado As New Dictionary(Of ToolStripMenuItem, String) From {
                       {menu.EmpresaToolStripMenuItem, "FrmEmpresa"}, {menu.UsuariosToolStripMenuItem, "FrmCadUser"},
                       {menu.ConfiguracaoWebToolStripMenuItem, "FrmConfiguracaoWeb"}, {menu.LiberacaoChaveToolStripMenuItem, "FrmLiberacaoChave"},
                       {menu.CadastroTipoArquivoToolStripMenuItem, "FrmCadastroTipoArquivo"}, {menu.CadastrarLinkToolStripMenuItem, "FrmCadastrarLink"},
                       {menu.RemoverLinkToolStripMenuItem, "FrmRemoverLink"}, {menu.PTRToolStripMenuItem, "FrmFileUpload"},
                       {menu.GDPToolStripMenuItem, "FrmPessoal"}, {menu.TIToolStripMenuItem, "FrmUploadTipoInformacao"},
                       {menu.ArquivosToolStripMenuItem, "FrmArquivos"}, {menu.ConsultaToolStripMenuItem, "FrmConsulta"},
                       {menu.ConsultaExecucaoToolStripMenuItem, "FrmConsultarExecucaoOrcamentaria"}, {menu.ConsultaAnexoToolStripMenuItem, "FrmConsultaAnexo"},
                       {menu.ConsultaPessoalToolStripMenuItem, "FrmConsultaPessoal"}, {menu.ConsultaTIToolStripMenuItem, "FrmConsultaTI"},
                       {menu.ConsultaArquivosToolStripMenuItem, "FrmConsultaArquivos"}}
                   For Each par In esperado
                       ' Cleared for each entry so that a dialog opened by an earlier entry cannot
                       ' satisfy this entry's check.
                       dialogos.Clear()
                       par.Key.PerformClick()
                       ' Taken after the click, so a screen shown without a dialog is found here;
                       ' the message argument on the next line names the screen that failed.
                       Dim abertas = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name)
                       Assert.True(dialogos.Contains(par.Value) OrElse abertas.Contains(par.Value), par.Value)
                   Next
                   ' The value expected is the one TIToolStripMenuItem sets; the consulta and
                   ' Arquivos entries are expected to leave TipoArquivo unchanged.
                   Assert.Equal("TI", cadsis.TipoArquivo)
               End Sub)
    End Sub

    <Fact>
    Public Sub Menu_UploadEntriesSetTheTypeTableAndFields()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   ' Taken before any click because the upload entries are expected to show and
                   ' reconfigure this one default instance, so its fields are read again after
                   ' each click.
                   Dim upload = Sessao.Forms.FrmUpload
                   menu.PPAToolStripMenuItem.PerformClick()
                   ' PPA selects the planning table tb_planejamento_orc and needs only the
                   ' exercise field, so the monthly combo stays hidden.
                   Assert.Equal("PPA", cadsis.TipoArquivo)
                   Assert.Equal("tb_planejamento_orc", cadsis._table)
                   Assert.True(upload.Visible)
                   Assert.True(upload.txtExercicio1.Visible)
                   Assert.False(upload.cmbMensal.Visible)
                   ' LOA hides both inputs, so the exercise field that PPA showed is not left
                   ' visible on the shared window.
                   menu.LOAToolStripMenuItem.PerformClick()
                   Assert.False(upload.txtExercicio1.Visible)
                   Assert.False(upload.cmbMensal.Visible)
                   ' RGF switches to the execution table tb_execucao_orc and the monthly combo,
                   ' and retitles the window.
                   menu.RGFToolStripMenuItem.PerformClick()
                   Assert.Equal("RGF", cadsis.TipoArquivo)
                   Assert.Equal("tb_execucao_orc", cadsis._table)
                   Assert.True(upload.cmbMensal.Visible)
                   Assert.False(upload.txtExercicio1.Visible)
                   Assert.Equal("Responsabilidade Fiscal - RGF", upload.Text)
               End Sub)
    End Sub

    Private Shared Sub Pedido(ByVal nome As String, ByVal respondido As Object, Optional ByVal tipo As String = "e-mail")
        Exec(Site, "INSERT INTO tb_informacoes (data_hora_enviado, ip_host, assunto, nome, email, cidade, uf, telefones, duvidas, endereco, tiporesposta, respondido) " &
             "VALUES (NOW(), '127.0.0.1', 'Gastos', @p0, 'cidadao@example.org', 'Campinas', 'SP', '1999998888', 'Quanto foi gasto?', 'Rua A, 1', @p1, @p2)", nome, tipo, respondido)
    End Sub

    <Fact>
    Public Sub Sic_ListsShowTheirRowsAndCounts_ADoubleClickOpensTheRightDetail()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   Assert.True(menu.SicToolStrip.Visible)
                   ' The database was just reset, so the grid starts empty.
                   Assert.Equal(0, menu.DtGrid.Rows.Count)
                   ' Four requests are inserted: Ana "P", Bruno NULL, Carla "E", and Davi "A" with
                   ' a letter as the answer channel.
                   Pedido("Ana", "P")
                   Pedido("Bruno", DBNull.Value)
                   Pedido("Carla", "E")
                   Pedido("Davi", "A", "carta")
                   menu.PendentesToolStripButton.PerformClick()
                   ' Ana's "P" and Bruno's NULL both count as pending, so this list has 2 rows
                   ' while the other two buttons each show (1).
                   Assert.Equal(2, menu.DtGrid.Rows.Count)
                   Assert.Equal("(2) Pendentes", menu.PendentesToolStripButton.Text)
                   Assert.Equal("(1) Em Análise", menu.emAnaliseToolStripButton.Text)
                   Assert.Equal("(1) Atendidos", menu.RespondidosToolStripButton.Text)

                   ' Column 1, row 0 is a cell of the first listed request, which is expected to
                   ' be Ana's.
                   Ui.Raise(menu.DtGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                   Dim detalhe = Sessao.Forms.FrmMsgDetalhadaSIC
                   Assert.True(detalhe.Visible)
                   Assert.Equal("Ana", detalhe.txtNome.Text)
                   ' A pending request opens in FrmMsgDetalhadaSIC with the reply button enabled
                   ' and no channel label.
                   Assert.True(detalhe.responderToolStripButton.Enabled)
                   Assert.False(detalhe.lblInfo.Visible)
                   detalhe.Close()

                   menu.emAnaliseToolStripButton.PerformClick()
                   ' Cells(2) holds the requester's name; the under-analysis list has only Carla's
                   ' row.
                   Assert.Equal("Carla", menu.DtGrid.Rows.Cast(Of DataGridViewRow)().Single().Cells(2).Value)
                   Ui.Raise(menu.DtGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                   ' A request under analysis opens FrmExibirResposta instead of the detail
                   ' window.
                   Assert.True(Sessao.Forms.FrmExibirResposta.Visible)
                   Assert.Equal("Carla", Sessao.Forms.FrmExibirResposta.txtNome.Text)
                   Sessao.Forms.FrmExibirResposta.Close()

                   menu.RespondidosToolStripButton.PerformClick()
                   Ui.Raise(menu.DtGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 0))
                   detalhe = Sessao.Forms.FrmMsgDetalhadaSIC
                   Assert.Equal("Davi", detalhe.txtNome.Text)
                   ' While an answered request is open in the detail window, _VERRESP reads 1;
                   ' closing the window sets it back to 0.
                   Assert.Equal(1, menu._VERRESP)
                   ' The label shows Davi's tiporesposta "carta", and the reply button is hidden
                   ' for an answered request.
                   Assert.Equal("Respondido Via: carta", detalhe.lblInfo.Text)
                   Assert.False(detalhe.responderToolStripButton.Visible)
                   detalhe.Close()
                   Assert.Equal(0, menu._VERRESP)
               End Sub)
    End Sub

    <Fact>
    Public Sub Menu_StatusBarShowsTheSession_AUserWithoutSicGetsNoList_ClosingEndsTheSession()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   ' The labels show tb_empresa.nome as Empresa inserted it, the login name, the
                   ' entry assembly's version, and the release date that Chave stored one year
                   ' from today, formatted with CStr in the current culture.
                   Assert.Equal("Prefeitura de Teste", menu.orgaoToolStripLabel.Text)
                   Assert.Equal("admin", menu.usuarioToolStripLabel.Text)
                   Assert.Equal(Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString(), menu.versaoToolStripLabel.Text)
                   Assert.Equal(CStr(Date.Today.AddYears(1)), menu.dataLiberacaoToolStripLabel.Text)
                   ' Closing the main window is expected to delete the session rows from tb_login.
                   menu.Close()
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_login")))

                   Exec(Admin, "UPDATE tb_usuario SET sic = 0")
                   cadsis.WkSIC = False
                   ' The earlier window was closed and disposed, so the default instance yields a
                   ' new FrmMenu; a user without SIC gets neither the SIC toolbar nor the request
                   ' grid.
                   Sessao.Forms.FrmMenu.Show()
                   Assert.False(Sessao.Forms.FrmMenu.SicToolStrip.Visible)
                   Assert.False(Sessao.Forms.FrmMenu.DtGrid.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub Links_SavedForASiteMenuAndRemovedAgain_EmptyFieldsRefused()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   menu.CadastrarLinkToolStripMenuItem.PerformClick()
                   Dim cadastrar = Sessao.Forms.FrmCadastrarLink
                   ' Saving with no menu chosen and no URL is refused with this message.
                   Ui.Raise(cadastrar.hyperLinkPictureBox, "OnClick", EventArgs.Empty)
                   Assert.Equal("Todos os campos são obrigatórios!", Ui.Messages.Last())
                   ' Row 6 of the site's menus table is the one that receives the URL.
                   cadastrar.menuComboBox.SelectedValue = 6
                   cadastrar.urlTextBox.Text = "http://www.municipio.example/atos"
                   Ui.Raise(cadastrar.hyperLinkPictureBox, "OnClick", EventArgs.Empty)
                   Assert.Equal("URL adicionada com sucesso!", Ui.Messages.Last())
                   Assert.Equal("http://www.municipio.example/atos", Scalar(Site, "SELECT Link FROM menus WHERE ID = 6"))
                   cadastrar.Close()

                   menu.RemoverLinkToolStripMenuItem.PerformClick()
                   Dim remover = Sessao.Forms.FrmRemoverLink
                   remover.menuComboBox.SelectedValue = 6
                   ' Closing the drop-down is what loads the chosen menu's current URL into the
                   ' text box, so it is raised after SelectedValue is set.
                   Ui.Raise(remover.menuComboBox, "OnDropDownClosed", EventArgs.Empty)
                   Assert.Equal("http://www.municipio.example/atos", remover.urlTextBox.Text)
                   ' Removal keeps the menu row: Link becomes an empty string rather than NULL,
                   ' and Controller is checked to still read "A1".
                   Ui.Raise(remover.hyperLinkPictureBox, "OnClick", EventArgs.Empty)
                   Assert.Equal("", Scalar(Site, "SELECT Link FROM menus WHERE ID = 6"))
                   Assert.Equal("A1", Scalar(Site, "SELECT Controller FROM menus WHERE ID = 6"))
               End Sub)
    End Sub
End Class
