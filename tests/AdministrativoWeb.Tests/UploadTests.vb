Imports System.IO

''' <summary>
''' Each test runs on Ui's single UI thread, signs in with Entrar, prepares the server folder with
''' PastaFtp and then drives a screen as a user would, while Ui's timer records every message box's
''' text in Ui.Messages and answers it from Ui.Answers.
''' </summary>
Public Class UploadTests

    ''' <summary>Clicks the screen's send button and returns the link FrmMsgBox showed, if any.</summary>
    Private Shared Function Enviar(ByVal botao As Object) As String
        Dim link As String = Nothing
        ' Ui hands only modal forms to OnDialog, so a FrmMsgBox reaches this handler while the
        ' click is still blocked in its dialog; link is filled before PerformClick returns, and
        ' stays Nothing when the send is refused and no FrmMsgBox opens.
        Ui.OnDialog = Sub(f) If TypeOf f Is FrmMsgBox Then link = DirectCast(f, FrmMsgBox).lblLink.Text
        ' botao is typed Object, so this call is late-bound and the helper takes the send button
        ' of any screen.
        botao.PerformClick()
        Return link
    End Function

    Private Shared Sub Escolher(ByVal procurar As Button, ByVal arquivo As String)
        ' ChooseFile only arms OnDialog; the file dialog opened by the browse click then gets the
        ' path in its name box and its Open button clicked.
        Ui.ChooseFile(arquivo)
        procurar.PerformClick()
    End Sub

    <Fact>
    Public Sub Upload_ExecutionDocument_GoesToItsMonthFolder_IsRecorded_AndAskedBeforeReplacing()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   Dim pasta = PastaFtp()
                   menu.RGFToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmUpload
                   Dim arquivo = Sessao.Arquivo("rgf-marco.pdf")
                   Ui.ChooseFile(arquivo)
                   tela.btProcurar.PerformClick()
                   Assert.Equal(arquivo, tela.txtCaminho.Text)
                   tela.txtDescricao.Text = "RGF de março"
                   tela.txtExercicio.Text = "2026"
                   ' No month is selected yet, so the send is refused with a message box and no
                   ' FrmMsgBox, leaving the link Nothing.
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.Equal("Campo Mês é Obrigatório!", Ui.Messages.Last())
                   ' Index 2 is the third month: the link's folder becomes marco and the row is
                   ' stored with mes = 3.
                   tela.cmbMensal.SelectedIndex = 2
                   Dim link = Enviar(tela.btnEnviar)
                   Assert.Equal("http://www.municipio.example/transparencia/001/RGF/2026/marco/rgf-marco.pdf", link)
                   ' The sent content lands under the type, year and month folders inside the
                   ' folder PastaFtp returned.
                   Assert.Equal("conteúdo", File.ReadAllText(Path.Combine(pasta, "RGF", "2026", "marco", "rgf-marco.pdf")))
                   ' The stored link must be the same text the FrmMsgBox showed.
                   Assert.Equal(link, Scalar(Site, "SELECT link_arquivo FROM tb_execucao_orc WHERE tipo = 'RGF' AND exercicio = 2026 AND mes = 3"))
                   Assert.True(tela.Enabled)

                   ' Again, from the same open screen: asked to replace; No keeps the record and the screen usable.
                   tela.txtDescricao.Text = "RGF de março"
                   tela.txtExercicio.Text = "2026"
                   tela.cmbMensal.SelectedIndex = 2
                   ' The answer is queued before the click so the replace question finds it; with
                   ' an empty queue Ui would answer OK or Yes.
                   Ui.Answers.Enqueue(DialogResult.No)
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.StartsWith("Já existe um arquivo com o mesmo nome", Ui.Messages.Last())
                   ' Answering No leaves the screen enabled, so the user can send again without
                   ' reopening it.
                   Assert.True(tela.Enabled)
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   Assert.Equal(link, Enviar(tela.btnEnviar))
                   ' Yes replaces the existing row instead of adding one, so a single row remains
                   ' after both sends.
                   Assert.Equal(1L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_execucao_orc")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_Planning_PPAStoresItsEndYear_LOAOpenedAfterItStoresNone()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   PastaFtp()
                   menu.PPAToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmUpload
                   Escolher(tela.btProcurar, Sessao.Arquivo("ppa.pdf"))
                   tela.txtDescricao.Text = "PPA"
                   tela.txtExercicio.Text = "2026"
                   ' PPA takes an end year, so its folder name joins the start and end years with
                   ' " - ".
                   tela.txtExercicio1.Text = "2029"
                   Assert.Equal("http://www.municipio.example/transparencia/001/PPA/2026 - 2029/ppa.pdf", Enviar(tela.btnEnviar))
                   ' The same tela is used after the LOA item, so the end year typed for PPA must
                   ' not reach the LOA row.
                   menu.LOAToolStripMenuItem.PerformClick()
                   Escolher(tela.btProcurar, Sessao.Arquivo("loa.pdf"))
                   tela.txtDescricao.Text = "LOA"
                   tela.txtExercicio.Text = "2026"
                   Assert.Equal("http://www.municipio.example/transparencia/001/LOA/2026/loa.pdf", Enviar(tela.btnEnviar))
                   Assert.Equal(2029, CInt(Scalar(Site, "SELECT exercicio1 FROM tb_planejamento_orc WHERE tipo = 'PPA'")))
                   ' The LOA row's end year is NULL, which Scalar returns as DBNull.Value.
                   Assert.Equal(DBNull.Value, Scalar(Site, "SELECT exercicio1 FROM tb_planejamento_orc WHERE tipo = 'LOA'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_OfficialAct_GoesToItsYearFolder_AnEmptyFieldIsRefused_ReplacedOnYes()
        Ui.Run(Sub()
                   Entrar()
                   PastaFtp()
                   ' cadsis.TipoArquivo is set before the screen is shown; the LEI value becomes
                   ' the type folder in the link and the tipo in the row.
                   cadsis.TipoArquivo = "LEI"
                   Dim tela = Sessao.Forms.FrmFileUpload
                   ' Shown without ShowDialog, the screen is not modal, so Ui answers only the
                   ' message boxes it opens.
                   tela.Show()
                   Escolher(tela.btProcurar, Sessao.Arquivo("lei-10.pdf"))
                   tela.txtExercicio.Text = "2026"
                   tela.txtData.Text = "05/03/2026"
                   tela.txtNumero.Text = "10"
                   ' The description is still empty, so the send is refused and the screen stays
                   ' enabled.
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.Equal("Campo Descrição é Obrigatório!", Ui.Messages.Last())
                   Assert.True(tela.Enabled)
                   tela.txtDescricao.Text = "Lei 10"
                   ' A date that does not exist is refused before anything is sent.
                   tela.txtData.Text = "05/13/2026"
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.Equal("Data Inválida!", Ui.Messages.Last())
                   ' The file the link would point to must not exist, proving nothing was sent
                   ' before the date check.
                   Assert.False(File.Exists(NoServidor("http://www.municipio.example/transparencia/001/LEI/2026/lei-10.pdf")))
                   ' A year pasted with a letter stops the send, and the error is shown.
                   tela.txtData.Text = "05/03/2026"
                   tela.txtExercicio.Text = "20x6"
                   Assert.Null(Enviar(tela.btnEnviar))
                   ' Only the start of the error message is compared.
                   Assert.StartsWith("Erro ao Enviar!", Ui.Messages.Last())
                   tela.txtExercicio.Text = "2026"
                   Dim link = Enviar(tela.btnEnviar)
                   Assert.Equal("http://www.municipio.example/transparencia/001/LEI/2026/lei-10.pdf", link)
                   Assert.True(File.Exists(NoServidor(link)))
                   ' The date is read day first: 05/03 is stored with month 03 and day 05.
                   Assert.Equal(link, Scalar(Site, "SELECT link_arquivo FROM tb_atos_oficiais WHERE tipo = 'LEI' AND numero = 10 AND data = '2026-03-05'"))
                   ' The progress bar is back at zero once a send completes.
                   Assert.Equal(0, tela.ProgressBar1.Value)
                   ' Sent again and replaced: the bar is reset as after the first send.
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   ' Yes to the replace question sends to the same link again.
                   Assert.Equal(link, Enviar(tela.btnEnviar))
                   Assert.Equal(0, tela.ProgressBar1.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_Personnel_GoesToItsMonthFolder_AnExpiredReleaseDateIsRefused()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   ' The type's folder already holds last year's, last changed in the year sent.
                   Dim anterior = Directory.CreateDirectory(Path.Combine(PastaFtp(), "GDP", "2019")).FullName
                   Directory.SetLastWriteTime(anterior, New Date(2020, 3, 1))
                   menu.GDPToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmPessoal
                   Escolher(tela.btProcurar, Sessao.Arquivo("folha.pdf"))
                   tela.txtDescricao.Text = "Folha de janeiro"
                   tela.txtExercicio.Text = "20x0"
                   ' Index 0 is the first month: folder janeiro and mes = 1.
                   tela.cmbMensal.SelectedIndex = 0
                   ' A year pasted with a letter stops the send, and the error is shown.
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.StartsWith("Erro ao Enviar!", Ui.Messages.Last())
                   tela.txtExercicio.Text = "2020"
                   ' A release date one day before today counts as expired; the send is refused
                   ' and the screen stays usable.
                   cadsis.WkLiberado = Date.Today.AddDays(-1)
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.StartsWith("Data de Liberação Expirada!", Ui.Messages.Last())
                   Assert.True(tela.Enabled)
                   ' A release date equal to today is still accepted.
                   cadsis.WkLiberado = Date.Today
                   Dim link = Enviar(tela.btnEnviar)
                   Assert.Equal("http://www.municipio.example/transparencia/001/GDP/2020/janeiro/folha.pdf", link)
                   Assert.True(File.Exists(NoServidor(link)))
                   Assert.Equal(link, Scalar(Site, "SELECT link_arquivo FROM tb_pessoal WHERE tipo = 'GDP' AND exercicio = 2020 AND mes = 1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_InformationByType_WithAFileOrDetailsOnly()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   PastaFtp()
                   menu.TIToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmUploadTipoInformacao
                   ' Type 1 with the year option gives the Contratos folder followed by the start
                   ' and end years joined with " - ".
                   tela.txtTipoInformacao.Text = "1"
                   tela.cmbTipoDivulgacao.SelectedIndex = 0
                   tela.rbExercicio.Checked = True
                   tela.txtExercicioInicial.Text = "2025"
                   tela.txtExercicioFinal.Text = "2026"
                   tela.txtDescricao.Text = "Contrato 1"
                   tela.txtDetalhe.Text = "Limpeza urbana"
                   Escolher(tela.btProcurar, Sessao.Arquivo("contrato-1.pdf"))
                   Dim link = Enviar(tela.btnEnviar)
                   Assert.Equal("http://www.municipio.example/transparencia/001/TI/Contratos/2025 - 2026/contrato-1.pdf", link)
                   Assert.True(File.Exists(NoServidor(link)))
                   ' The @p0 parameter takes the value passed after the query.
                   Assert.Equal("Limpeza urbana", Scalar(Site, "SELECT detalhe_adicional FROM tb_upload_informacao WHERE link_arquivo = @p0", link))

                   tela.txtTipoInformacao.Text = "3"
                   tela.cmbTipoDivulgacao.SelectedIndex = 0
                   ' Checking the detail option and then the year option still records type 3 with
                   ' details only.
                   tela.rbDetalhe.Checked = True
                   tela.rbExercicio.Checked = True
                   tela.txtExercicioInicial.Text = "2026"
                   tela.txtExercicioFinal.Text = "2026"
                   tela.txtDescricao.Text = "Edital 2"
                   tela.txtDetalhe.Text = "Pregão 2"
                   ' The returned link is not needed here; the row is checked below.
                   Enviar(tela.btnEnviar)
                   ' An entry recorded without a sent file stores N/A in place of a link.
                   Assert.Equal("N/A", Scalar(Site, "SELECT link_arquivo FROM tb_upload_informacao WHERE tipo_informacao = 3"))

                   ' Cleared, so neither period option is checked: the file goes to its type's folder.
                   ' It is large enough that the progress reckoning passes the Integer range.
                   tela.btnLimpar.PerformClick()
                   tela.txtTipoInformacao.Text = "2"
                   tela.cmbTipoDivulgacao.SelectedIndex = 0
                   tela.txtExercicioInicial.Text = "2026"
                   tela.txtExercicioFinal.Text = "2026"
                   tela.txtDescricao.Text = "Licitação 4"
                   tela.txtDetalhe.Text = "Obras"
                   ' At 22000000 bytes, multiplying by 100 gives 2200000000, above Integer's
                   ' maximum of 2147483647, so the reckoning must use a wider type.
                   Escolher(tela.btProcurar, Sessao.Arquivo("licitacao-4.pdf", New String("x"c, 22000000)))
                   link = Enviar(tela.btnEnviar)
                   Assert.Equal("http://www.municipio.example/transparencia/001/TI/Licitacoes/licitacao-4.pdf", link)
                   ' The server copy must keep every byte of the large file.
                   Assert.Equal(22000000L, New FileInfo(NoServidor(link)).Length)

                   ' A period by date takes whole dates.
                   tela.rbData.Checked = True
                   ' "05/03" has no year, so the initial date is refused before anything is
                   ' written.
                   tela.txtDataInicial.Text = "05/03"
                   tela.txtDataFinal.Text = "10/03/2026"
                   Assert.Null(Enviar(tela.btnEnviar))
                   Assert.Equal("Data Inválida!", Ui.Messages.Last())
                   ' Three rows come from the three accepted sends; the refused one added none.
                   Assert.Equal(3L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_upload_informacao")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Upload_Files_SubMenusRegisteredWithTheirFilters_GoToTheirOwnFolders_AndEachFilterIsRequired()
        Ui.Run(Sub()
                   Entrar()
                   Dim pasta = PastaFtp()
                   Dim cadastro = Sessao.Forms.FrmCadastroTipoArquivo
                   cadastro.Show()
                   ' Menu 13 enables the search criteria group, which holds the filter check
                   ' boxes.
                   cadastro.descricaoComboBox.SelectedValue = 13
                   Assert.True(cadastro.criteriosPesquisaGroupBox.Enabled)
                   cadastro.descricaoSubMenuTextBox.Text = "Atas das audiências"
                   cadastro.exercicioCheckBox.Checked = True
                   ' The submenu name is still empty, so registration is refused.
                   cadastro.cadastrarButton.PerformClick()
                   Assert.Equal("Um ou mais campos estão em brancos!", Ui.Messages.Last())
                   cadastro.nomeSubMenuTextBox.Text = "Audiências Públicas"
                   cadastro.cadastrarButton.PerformClick()
                   Assert.Equal("O seu novo Sub-Menu foi criado com sucesso!", Ui.Messages.Last())
                   ' The submenu's generated Filtro code is read back; it names the upload folder
                   ' and a filters row whose Exercicio flag matches the checked year box.
                   Dim filtro = CStr(Scalar(Site, "SELECT Filtro FROM submenus WHERE Texto = 'Audiências Públicas' AND IDMenu = 13"))
                   Assert.Equal(1L, CLng(Scalar(Site, "SELECT COUNT(*) FROM filtros WHERE Filtro = @p0 AND Exercicio = 1", filtro)))
                   cadastro.Close()
                   ' After Close the screen is fetched again, so the second submenu starts from an
                   ' empty form.
                   cadastro = Sessao.Forms.FrmCadastroTipoArquivo
                   cadastro.Show()
                   cadastro.descricaoComboBox.SelectedValue = 13
                   cadastro.nomeSubMenuTextBox.Text = "Convênios"
                   cadastro.descricaoSubMenuTextBox.Text = "Convênios por vigência"
                   cadastro.dataInicialCheckBox.Checked = True
                   cadastro.dataFinalCheckBox.Checked = True
                   cadastro.cadastrarButton.PerformClick()
                   cadastro.Close()
                   Dim convenios = CStr(Scalar(Site, "SELECT Filtro FROM submenus WHERE Texto = 'Convênios'"))

                   Dim tela = Sessao.Forms.FrmArquivos
                   tela.Show()
                   ' Choosing by filter code shows the submenu's name and enables the year box,
                   ' since that filter requires a year.
                   tela.nameSubMenuComboBox.SelectedValue = filtro
                   Assert.Equal("Audiências Públicas", tela.nameSubMenuComboBox.Text)
                   Assert.True(tela.exercicioTextBox.Enabled)
                   Escolher(tela.btProcurar, Sessao.Arquivo("ata.pdf"))
                   tela.txtDescricao.Text = "Ata da audiência"
                   tela.exercicioTextBox.Text = "2026"
                   Dim link = Enviar(tela.btnEnviar)
                   Assert.Equal("http://www.municipio.example/transparencia/001/Arquivos/" & filtro & "/2026/ata.pdf", link)
                   Assert.True(File.Exists(NoServidor(link)))
                   Assert.Equal(link, Scalar(Site, "SELECT link_arquivo FROM tb_arquivos WHERE tipo = @p0 AND exercicio = 2026", filtro))

                   ' The first folder's listing line ("... Mar 01  2020 1") holds the second code.
                   Directory.SetLastWriteTime(Path.Combine(pasta, "Arquivos", filtro), New Date(2020, 3, 1))
                   ' xUnit's Contains takes the substring first, so this requires the second code
                   ' to appear inside "2020", the year now shown in the first folder's listing
                   ' line.
                   Assert.Contains(convenios, "2020")
                   tela.nameSubMenuComboBox.SelectedValue = convenios
                   Escolher(tela.btProcurar, Sessao.Arquivo("convenio.pdf"))
                   tela.txtDescricao.Text = "Convênio 1"
                   tela.dataInicialTextBox.Text = "01/02/2026"
                   Assert.Null(Enviar(tela.btnEnviar))
                   ' This filter requires both dates, so a missing final date is refused and the
                   ' screen stays enabled.
                   Assert.Equal("Campo Data Final é Obrigatório!", Ui.Messages.Last())
                   Assert.True(tela.Enabled)
                   tela.dataFinalTextBox.Text = "31/12/2026"
                   link = Enviar(tela.btnEnviar)
                   ' A date-range filter names its folder with both dates, day first, joined by
                   ' dots.
                   Assert.Equal("http://www.municipio.example/transparencia/001/Arquivos/" & convenios & "/01.02.2026.31.12.2026/convenio.pdf", link)
                   Assert.True(File.Exists(NoServidor(link)))
                   ' DATE gives year-month-day, so the stored dates show that the typed fields
                   ' were read day first.
                   Assert.Equal("2026-02-01 2026-12-31", Scalar(Site, "SELECT CONCAT(DATE(data_inicial), ' ', DATE(data_final)) FROM tb_arquivos WHERE link_arquivo = @p0", link))
               End Sub)
    End Sub
End Class
