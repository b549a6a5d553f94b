Imports System.IO

''' <summary>
''' Checks the print button of the two query screens. Documents are seeded in both site tables, the
''' button is clicked, and the report window that follows is captured through the dialog callback
''' for its heading and its Descricao column. The tests check that only rows matching the filters
''' and the logged-in user appear, so another user's temp_upload row stays out. They also check that
''' user 1's temp_upload rows are gone afterwards, including when the report template file is
''' missing and an error is shown instead.
''' </summary>
Public Class RelatorioTests

    ''' <summary>Clicks Imprimir and returns the report window's heading and the descriptions it listed.</summary>
    Private Shared Function Imprimir(ByVal botao As ToolStripButton) As Tuple(Of String, List(Of String))
        ' Stays Nothing when no report window reaches the callback, which is how the
        ' missing-template case is detected.
        Dim titulo As String = Nothing
        Dim linhas As New List(Of String)
        Ui.OnDialog = Sub(f)
                          titulo = f.Text
                          Dim grade = f.Controls.OfType(Of DataGridView)().Single()
                          ' Reads the column named "Descricao"; a report grid without that column
                          ' would throw here.
                          linhas.AddRange(grade.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Descricao").Value)))
                      End Sub
        botao.PerformClick()
        Return Tuple.Create(titulo, linhas)
    End Function

    Private Shared Sub Documentos()
        ' Inserts two plan documents for 2026 (LOA and LDO) and two RGF rows for 2026, months 3
        ' and 4, so that each filter has a row it must leave out.
        Exec(Site, "INSERT INTO tb_planejamento_orc (tipo, exercicio, descricao, link_arquivo) VALUES ('LOA', 2026, 'LOA 2026', 'http://www.municipio.example/transparencia/001/LOA/2026/loa.pdf'), ('LDO', 2026, 'LDO 2026', 'http://www.municipio.example/transparencia/001/LDO/2026/ldo.pdf')")
        Exec(Site, "INSERT INTO tb_execucao_orc (tipo, exercicio, mes, descricao, link_arquivo) VALUES ('RGF', 2026, 3, 'RGF março', 'http://www.municipio.example/transparencia/001/RGF/2026/marco/rgf.pdf'), ('RGF', 2026, 4, 'RGF abril', 'http://www.municipio.example/transparencia/001/RGF/2026/abril/rgf.pdf')")
        ' Another user's print in progress stays out of this user's report.
        Exec(Admin, "INSERT INTO temp_upload (descricao, tipo, exerc, link_arquivo, usuario) VALUES ('De outro usuário', 'LOA', '2026', 'x', 99)")
    End Sub

    <Fact>
    Public Sub Consulta_Imprimir_ShowsThisUsersRowsForTheFilters_ThenEmptiesTemp()
        Ui.Run(Sub()
                   Dim menu = Entrar()
                   Documentos()
                   menu.ConsultaToolStripMenuItem.PerformClick()
                   Dim tela = Sessao.Forms.FrmConsulta
                   ' LOA with 2026 must list only "LOA 2026": not the LDO row, and not user 99's
                   ' temp_upload row of the same type and year.
                   tela.cmbTipo.Text = "LOA - Lei Orçamentária Anual"
                   tela.txtExercicio.Text = "2026"
                   Dim relatorio = Imprimir(tela.btImprimir)
                   ' The heading names the logged-in user as code-login, here 1-admin.
                   Assert.Equal("Arquivos Enviados - Usuário: 1-admin", relatorio.Item1)
                   Assert.Equal({"LOA 2026"}, relatorio.Item2)
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM temp_upload WHERE usuario = 1")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ConsultarExecucao_Imprimir_ShowsTheMonthsRows_AMissingTemplateIsReported()
        Ui.Run(Sub()
                   Entrar()
                   Documentos()
                   Dim tela = Sessao.Forms.FrmConsultarExecucaoOrcamentaria
                   tela.Show()
                   tela.cmbTipo.Text = "Responsabilidade Fiscal - RGF"
                   tela.txtExercicio.Text = "2026"
                   ' Index 2 is expected to pick month 3, so the report lists "RGF março" and not
                   ' the April row.
                   tela.cmbMensal.SelectedIndex = 2
                   Dim relatorio = Imprimir(tela.btImprimir)
                   Assert.Equal({"RGF março"}, relatorio.Item2)
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM temp_upload WHERE usuario = 1")))

                   Dim modelo = Path.Combine(Application.StartupPath, "relatorios", "rel_upload_mysql.mrt")
                   ' The template is moved aside to force the report error; the Finally block puts
                   ' it back so that later tests still find it even if an assertion here fails.
                   File.Move(modelo, modelo & ".bak")
                   Try
                       Assert.Null(Imprimir(tela.btImprimir).Item1)
                       Assert.StartsWith("Erro ao Gerar Relatório!", Ui.Messages.Last())
                   Finally
                       File.Move(modelo & ".bak", modelo)
                   End Try
                   ' The temp rows are removed even when the report could not be built.
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM temp_upload WHERE usuario = 1")))
               End Sub)
    End Sub
End Class
