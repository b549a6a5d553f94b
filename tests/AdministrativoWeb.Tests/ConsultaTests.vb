Imports System.IO

Public Class ConsultaTests

    ''' <summary>Clicks the delete cell of the first row, answering Yes.</summary>
    Private Shared Sub Excluir(ByVal grid As DataGridView)
        ' The row is selected and the content click is raised for column 0, row 0, so both the
        ' selection and the clicked cell point at the first row. Yes is queued first for the
        ' confirmation.
        grid.Rows(0).Selected = True
        Ui.Answers.Enqueue(DialogResult.Yes)
        Ui.Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(0, 0))
    End Sub

    <Fact>
    Public Sub Consulta_FindsPlanningDocumentsByTypeAndYear_DeleteRemovesRecordFileAndFolder()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   Dim pasta = PastaFtp()
                   Dim loa = Publicado("LOA/2026/loa.pdf")
                   ' Each row differs from the search in one field: LDO has the other type and the
                   ' second LOA the other year, so only LOA 2026 should be listed.
                   Exec(Site, "INSERT INTO tb_planejamento_orc (tipo, exercicio, descricao, link_arquivo) VALUES ('LOA', 2026, 'LOA 2026', @p0), ('LDO', 2026, 'LDO 2026', @p1), ('LOA', 2025, 'LOA 2025', @p2)",
                        loa, Publicado("LDO/2026/ldo.pdf"), Publicado("LOA/2025/loa.pdf"))
                   menu.ConsultaToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmConsulta
                   tela.cmbTipo.Text = "LOA - Lei Orçamentária Anual"
                   tela.txtExercicio.Text = "2026"
                   tela.btConsultar.PerformClick()
                   Assert.Equal(1, tela.DtGrid.Rows.Count)
                   ' Cell 4 shows the value stored in link_arquivo.
                   Assert.Equal(loa, tela.DtGrid.Rows(0).Cells(4).Value)
                   Excluir(tela.DtGrid)
                   Assert.Equal("Arquivo deletado com sucesso!", Ui.Messages.Last())
                   Assert.Equal(0L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_planejamento_orc WHERE link_arquivo = @p0", loa)))
                   ' The delete removes the whole LOA/2026 folder while the LOA/2025 file stays,
                   ' so only the deleted row's folder goes.
                   Assert.False(Directory.Exists(Path.Combine(pasta, "LOA", "2026")))
                   Assert.True(File.Exists(Path.Combine(pasta, "LOA", "2025", "loa.pdf")))
                   ' The grid is refreshed after a delete, leaving no rows.
                   Assert.Equal(0, tela.DtGrid.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub ConsultarExecucao_FindsByTypeYearAndMonth_DeleteRemovesRecordAndFile()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   Dim pasta = PastaFtp()
                   Dim rgf = Publicado("RGF/2026/marco/rgf.pdf")
                   Exec(Site, "INSERT INTO tb_execucao_orc (tipo, exercicio, mes, descricao, link_arquivo) VALUES ('RGF', 2026, 3, 'RGF março', @p0), ('RGF', 2026, 4, 'RGF abril', @p1), ('RRE', 2026, 3, 'RREO março', @p2)",
                        rgf, Publicado("RGF/2026/abril/rgf.pdf"), Publicado("RRE/2026/marco/rreo.pdf"))
                   Dim tela = Sessao.Forms.FrmConsultarExecucaoOrcamentaria
                   ' This screen is opened straight from its form, not through the menu.
                   tela.Show()
                   tela.cmbTipo.Text = "Responsabilidade Fiscal - RGF"
                   tela.txtExercicio.Text = "2026"
                   ' The month index is the month minus one (index 0 gives January in the
                   ' personnel test), so 2 picks March; of the three rows only RGF March matches.
                   tela.cmbMensal.SelectedIndex = 2
                   tela.btConsultar.PerformClick()
                   Assert.Equal(1, tela.DtGrid.Rows.Count)
                   Assert.Equal(rgf, tela.DtGrid.Rows(0).Cells(4).Value)
                   Excluir(tela.DtGrid)
                   Assert.Equal(0L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_execucao_orc WHERE link_arquivo = @p0", rgf)))
                   Assert.False(File.Exists(NoServidor(rgf)))
                   ' The April file under the same year stays, so only the deleted row's file is
                   ' removed.
                   Assert.True(File.Exists(Path.Combine(pasta, "RGF", "2026", "abril", "rgf.pdf")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaAnexo_FindsOfficialActsByTypeAndYear_DeleteRemovesRecordAndFile()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   PastaFtp()
                   Dim lei = Publicado("LEI/2026/lei-10.pdf")
                   Exec(Site, "INSERT INTO tb_atos_oficiais (tipo, exercicio, data, numero, descricao, link_arquivo) VALUES ('LEI', 2026, '2026-03-05', 10, 'Lei 10', @p0), ('DCT', 2026, '2026-03-06', 11, 'Decreto 11', @p1)",
                        lei, Publicado("DCT/2026/dct-11.pdf"))
                   menu.ConsultaAnexoToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmConsultaAnexo
                   ' The combo text names the type; only the LEI row matches, and the DCT row is
                   ' left alone.
                   tela.cmbTipo.Text = "LEI - Leis"
                   tela.txtExercicio.Text = "2026"
                   tela.btConsultar.PerformClick()
                   Assert.Equal(1, tela.DtGrid.Rows.Count)
                   Excluir(tela.DtGrid)
                   ' This screen's success text is capitalised differently from the planning
                   ' screen's, and the assert compares the exact text.
                   Assert.Equal("Arquivo Deletado com Sucesso!", Ui.Messages.Last())
                   Assert.Equal(0L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_atos_oficiais WHERE tipo = 'LEI'")))
                   Assert.False(File.Exists(NoServidor(lei)))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaPessoal_FindsByYearAndMonth_DeleteRemovesRecordAndFile()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   PastaFtp()
                   Dim folha = Publicado("GDP/2026/janeiro/folha.pdf")
                   Exec(Site, "INSERT INTO tb_pessoal (tipo, exercicio, mes, descricao, link_arquivo) VALUES ('GDP', 2026, 1, 'Folha de janeiro', @p0), ('GDP', 2026, 2, 'Folha de fevereiro', @p1), ('GDP', 2026, 1, 'Folha sem arquivo', NULL)",
                        folha, Publicado("GDP/2026/fevereiro/folha.pdf"))
                   menu.ConsultaPessoalToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmConsultaPessoal
                   ' Index 0 of both combos gives the first type and January. Both January rows
                   ' are listed, the one with a NULL link included, and the February row is not.
                   tela.cmbTipo.SelectedIndex = 0
                   tela.txtExercicio.Text = "2026"
                   tela.cmbMensal.SelectedIndex = 0
                   tela.btConsultar.PerformClick()
                   Assert.Equal(2, tela.DtGrid.Rows.Count)
                   Excluir(tela.DtGrid)
                   ' After the first delete, one January row is left, the one with no link, and
                   ' February is untouched.
                   Assert.Equal(1L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_pessoal WHERE mes = 1")))
                   Assert.Equal(1L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_pessoal WHERE mes = 2")))
                   Assert.False(File.Exists(NoServidor(folha)))
                   ' A row with no link fails to delete: the error is shown and the search works again.
                   Excluir(tela.DtGrid)
                   Assert.StartsWith("Erro na Consulta", Ui.Messages.Last())
                   Assert.True(tela.btConsultar.Enabled)
                   Assert.Equal(Cursors.Arrow, tela.Cursor)
               End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaTI_FindsInformationByType_DeleteRemovesRecordAndFile()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   PastaFtp()
                   ' The link folder holds the start and end year as 2025 - 2026, spaces included.
                   Dim contrato = Publicado("TI/Contratos/2025 - 2026/contrato-1.pdf")
                   Exec(Site, "INSERT INTO tb_upload_informacao (tipo_informacao, tipo_divulgacao, exercicio_inicial, exercicio_final, descricao, detalhe_adicional, link_arquivo) VALUES (1, 1, 2025, 2026, 'Contrato 1', 'Limpeza', @p0), (3, 1, 2026, 2026, 'Edital 2', 'Pregão', 'N/A')", contrato)
                   menu.ConsultaTIToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmConsultaTI
                   ' The text 1 - Contratos selects tipo_informacao 1; the type 3 row with link
                   ' N/A stays out.
                   tela.cmbTipo.Text = "1 - Contratos"
                   tela.btConsultar.PerformClick()
                   Assert.Equal(1, tela.DtGrid.Rows.Count)
                   Excluir(tela.DtGrid)
                   Assert.Equal(0L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_upload_informacao WHERE tipo_informacao = 1")))
                   Assert.False(File.Exists(NoServidor(contrato)))
                   ' A search the database cannot answer says so.
                   Exec(Site, "DROP TABLE tb_upload_informacao")
                   tela.btConsultar.PerformClick()
                   ' Exactly this text is expected here, unlike the Erro na Consulta prefix that
                   ' the other screens give on failure.
                   Assert.Equal("Erro ao carregar os registros!", Ui.Messages.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub ConsultaArquivos_FindsFilesBySubMenu_DeleteRemovesRecordAndFile()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   PastaFtp()
                   ' The submenu ties the name Audiências Públicas to filter 1, which matches the
                   ' tipo of both file rows below.
                   Exec(Site, "INSERT INTO submenus (IDMenu, Texto, Filtro, Descricao) VALUES (13, 'Audiências Públicas', '1', 'Atas')")
                   Exec(Site, "INSERT INTO filtros (Filtro, Exercicio, Descricao) VALUES ('1', 1, 1)")
                   Dim ata = Publicado("Arquivos/1/2026/ata.pdf")
                   Exec(Site, "INSERT INTO tb_arquivos (tipo, descricao, link_arquivo, exercicio, tipo_informacao, codigo_arquivo) VALUES ('1', 'Ata da audiência', @p0, 2026, 0, 0), ('1', NULL, @p1, 2025, 0, 0)", ata, Publicado("Arquivos/1/2025/ata.pdf"))
                   menu.ConsultaArquivosToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmConsultaArquivos
                   tela.nomeSubMenuComboBox.Text = "Audiências Públicas"
                   tela.btConsultar.PerformClick()
                   ' Both years are listed: the search goes by the submenu's filter, and no year
                   ' is given.
                   Assert.Equal(2, tela.DtGrid.Rows.Count)
                   Excluir(tela.DtGrid)
                   ' The described 2026 row was first and is the one deleted, which leaves the row
                   ' with no description.
                   Assert.Equal(1L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_arquivos")))
                   Assert.False(File.Exists(NoServidor(ata)))
                   ' A row with no description fails to delete: the error is shown and the search works again.
                   Excluir(tela.DtGrid)
                   Assert.StartsWith("Erro na Consulta", Ui.Messages.Last())
                   Assert.True(tela.btConsultar.Enabled)
                   Assert.Equal(Cursors.Arrow, tela.Cursor)
               End Sub)
    End Sub
End Class
