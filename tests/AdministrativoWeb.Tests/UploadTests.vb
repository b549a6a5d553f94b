Imports System.IO

Public Class UploadTests

    ''' <summary>Sends the file from FrmUpload and returns the link FrmMsgBox showed, if any.</summary>
    Private Shared Function Enviar(ByVal tela As FrmUpload) As String
        Dim link As String = Nothing
        Ui.OnDialog = Sub(f) If TypeOf f Is FrmMsgBox Then link = DirectCast(f, FrmMsgBox).lblLink.Text
        tela.btnEnviar.PerformClick()
        Return link
    End Function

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
                   tela.cmbMensal.SelectedIndex = 2
                   Dim link = Enviar(tela)
                   Assert.Equal("http://www.municipio.example/transparencia/001/RGF/2026/marco/rgf-marco.pdf", link)
                   Assert.Equal("conteúdo", File.ReadAllText(Path.Combine(pasta, "RGF", "2026", "marco", "rgf-marco.pdf")))
                   Assert.Equal(link, Scalar(Site, "SELECT link_arquivo FROM tb_execucao_orc WHERE tipo = 'RGF' AND exercicio = 2026 AND mes = 3"))
                   Assert.True(tela.Enabled)

                   ' Again, from the same open screen: asked to replace; No keeps the record and the screen usable.
                   tela.txtDescricao.Text = "RGF de março"
                   tela.txtExercicio.Text = "2026"
                   tela.cmbMensal.SelectedIndex = 2
                   Ui.Answers.Enqueue(DialogResult.No)
                   Assert.Null(Enviar(tela))
                   Assert.StartsWith("Já existe um arquivo com o mesmo nome", Ui.Messages.Last())
                   Assert.True(tela.Enabled)
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   Assert.Equal(link, Enviar(tela))
                   Assert.Equal(1L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_execucao_orc")))
               End Sub)
    End Sub
End Class
