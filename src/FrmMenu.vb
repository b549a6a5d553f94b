''' <summary>
''' Serves as the main MDI window. On load it switches on the menu for the organ in WkOrgao, and
''' when WkSIC is set it shows the e-SIC toolbar and grid and fills the grid with pending requests.
''' Most menu clicks hand off to the one dbMenu in objMenu; the upload items first put the clicked
''' item's Tag into the shared TipoArquivo, and the budget items also put the target table into
''' _table, for the upload form to read. Double-clicking a request stores ID_SIC, _VIEWFLAG and
''' _VERRESP before the detail form is shown, since that form reads them as it loads. Closing the
''' window passes WkCodUsuario to cadsis.DeletaUsuarioLogado.
''' </summary>
Public Class FrmMenu
    ''' <summary>
    ''' Created with the form; every handler below that opens a screen through dbMenu uses this same
    ''' instance.
    ''' </summary>
    Protected objMenu As New dbMenu

    ''' <summary>
    ''' Set to 1 while a detail form is opened to view an answered request; the detail form
    ''' reads it on load and puts it back to 0.
    ''' </summary>
    Public _VERRESP As Integer

    Private Sub FrmMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' WkLiberado is nullable: GerenciamentoMenuBottom runs only when it holds a value, and it
        ' runs before the organ-specific menu is switched on.
        If WkLiberado.HasValue Then objMenu.GerenciamentoMenuBottom()
        ' Only organs 1, 2 and 3 switch on a menu; any other value leaves the menu as the step
        ' above left it.
        Select Case WkOrgao
            Case 1
                objMenu.ATIVA_PREFEITURA()
            Case 2
                objMenu.ATIVA_CAMARA()
            Case 3
                objMenu.ATIVA_IPREM()
        End Select
        ' The toolbar and the grid share one flag, so a user without e-SIC sees neither.
        SicToolStrip.Visible = WkSIC
        DtGrid.Visible = WkSIC
        ' Clicking the pending button in code fills the grid as a user click would, so the window
        ' opens on the pending list.
        If WkSIC Then PendentesToolStripButton.PerformClick()
    End Sub

    Private Sub FrmMenu_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Fires on every close of the menu window, however it was closed, with the code of the
        ' user who logged in.
        cadsis.DeletaUsuarioLogado(WkCodUsuario)
    End Sub

#Region "e-SIC"
    ''' <summary>
    ''' The three list buttons all refill the one DtGrid; which list it holds at double-click time
    ''' decides which detail form opens.
    ''' </summary>
    Private Sub PendentesToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PendentesToolStripButton.Click
        objMenu.SIC_AlimentaGrid(DtGrid)
    End Sub

    Private Sub emAnaliseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles emAnaliseToolStripButton.Click
        objMenu.SIC_AlimentaGridEmAnalise(DtGrid)
    End Sub

    Private Sub RespondidosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RespondidosToolStripButton.Click
        objMenu.SIC_AlimentaGridRespondido(DtGrid)
    End Sub

    ''' <summary>
    ''' By the list the grid shows (its Tag: P pending, E under analysis, A answered), a pending
    ''' request opens to be answered, one under analysis opens with its answer, and an answered one
    ''' opens to be viewed. A detail window still open is closed first, so that the one shown loads
    ''' the request clicked.
    ''' </summary>
    Private Sub DtGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtGrid.CellDoubleClick
        ' A double-click on the column header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Close disposes a shown form, and the next reference to a default instance builds a new
        ' one, so that form's Load runs again and reads the new ID_SIC.
        FrmExibirResposta.Close()
        FrmMsgDetalhadaSIC.Close()
        FrmRespostaMsgSIC.Close()
        FrmGerenciarResposta.Close()
        ' The ninth column (index 8) holds the request id; it is stored before any detail form is
        ' touched, since those forms read it on load.
        ID_SIC = DtGrid.Rows(e.RowIndex).Cells(8).Value.ToString
        ' Both flags follow the same test: with Tag A, _VIEWFLAG is the string 1 and _VERRESP the
        ' integer 1; with P or E both are 0.
        _VIEWFLAG = If(DtGrid.Tag = "A", "1", "0")
        _VERRESP = If(DtGrid.Tag = "A", 1, 0)
        ' Example: Tag E opens FrmExibirResposta, while P and A both open FrmMsgDetalhadaSIC, told
        ' apart by the flags above. The CType gives both branches of If the common type Form.
        Dim detalhe As Form = If(DtGrid.Tag = "E", CType(FrmExibirResposta, Form), FrmMsgDetalhadaSIC)
        ' Setting MdiParent makes the detail window a child inside this form.
        detalhe.MdiParent = Me
        detalhe.StartPosition = FormStartPosition.CenterScreen
        detalhe.Show()
    End Sub
#End Region

#Region "Cadastros"
    Private Sub EmpresaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmpresaToolStripMenuItem.Click
        objMenu.AbreEmpresa()
    End Sub

    Private Sub UsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsuariosToolStripMenuItem.Click
        objMenu.AbreCadUser()
    End Sub

    Private Sub ConfiguracaoWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfiguracaoWebToolStripMenuItem.Click
        objMenu.AbreConfigWeb()
    End Sub

    Private Sub LiberacaoChaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiberacaoChaveToolStripMenuItem.Click
        objMenu.AbreChave()
    End Sub

    Private Sub CadastroTipoArquivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastroTipoArquivoToolStripMenuItem.Click
        objMenu.AbreCadastroTipoArquivo()
    End Sub

    Private Sub CadastrarLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CadastrarLinkToolStripMenuItem.Click
        ' Unlike ConsultaTI and the e-SIC detail forms opened in this class, the two link forms
        ' get no MdiParent, so they open as separate top-level windows.
        FrmCadastrarLink.StartPosition = FormStartPosition.CenterScreen
        FrmCadastrarLink.Show()
    End Sub

    Private Sub RemoverLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoverLinkToolStripMenuItem.Click
        FrmRemoverLink.StartPosition = FormStartPosition.CenterScreen
        FrmRemoverLink.Show()
    End Sub
#End Region

#Region "Enviar Arquivos"
    ''' <summary>
    ''' Planning documents (tb_planejamento_orc) are sent by year, PPA by a start and an end
    ''' year; execution documents (tb_execucao_orc) by year and month.
    ''' </summary>
    Private Sub Orcamento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PPAToolStripMenuItem.Click, LDOToolStripMenuItem.Click, LOAToolStripMenuItem.Click, RELToolStripMenuItem.Click, PRBToolStripMenuItem.Click, PRRToolStripMenuItem.Click, RREToolStripMenuItem.Click, RGFToolStripMenuItem.Click, TCUToolStripMenuItem.Click
        ' One handler serves nine budget items; the clicked item's Tag is the type code the upload
        ' form works with.
        Dim item = DirectCast(sender, ToolStripMenuItem)
        TipoArquivo = item.Tag
        ' Only PPA, LDO and LOA are yearly; every other tag is monthly. Example: RGF gives mensal
        ' True, so _table is tb_execucao_orc; LDO gives False and tb_planejamento_orc.
        Dim mensal As Boolean = Not (TipoArquivo = "PPA" Or TipoArquivo = "LDO" Or TipoArquivo = "LOA")
        _table = If(mensal, "tb_execucao_orc", "tb_planejamento_orc")
        ' The caption is set on the default FrmUpload before AbreUpload, so the window shows the
        ' clicked item's text.
        FrmUpload.Text = item.Text
        objMenu.AbreUpload()
        objMenu.Exercicio(mensal)
        ' These two lines run after Exercicio, so for yearly types they have the last word on the
        ' end-year label and box: shown for PPA, hidden for LDO and LOA. Monthly types keep what
        ' Exercicio left.
        If Not mensal Then
            FrmUpload.lbl.Visible = (TipoArquivo = "PPA")
            FrmUpload.txtExercicio1.Visible = (TipoArquivo = "PPA")
        End If
    End Sub

    ''' <summary>
    ''' The official acts share one handler too; only TipoArquivo and the caption are set here, and
    ''' _table is left as it was.
    ''' </summary>
    Private Sub AtosOficiais_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PTRToolStripMenuItem.Click, LEIToolStripMenuItem.Click, DCTToolStripMenuItem.Click, LCTToolStripMenuItem.Click, CTTToolStripMenuItem.Click, CVNToolStripMenuItem.Click
        Dim item = DirectCast(sender, ToolStripMenuItem)
        TipoArquivo = item.Tag
        FrmFileUpload.Text = item.Text
        objMenu.AbreFileUpload()
    End Sub

    Private Sub GDPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GDPToolStripMenuItem.Click
        TipoArquivo = GDPToolStripMenuItem.Tag
        objMenu.AbrePessoal()
    End Sub

    Private Sub TIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TIToolStripMenuItem.Click
        TipoArquivo = TIToolStripMenuItem.Tag
        ' This item opens through a new dbUploadTipoInformacao made on each click, not through
        ' objMenu.
        Call New dbUploadTipoInformacao().OpenTypeInformation()
    End Sub

    Private Sub ArquivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArquivosToolStripMenuItem.Click
        objMenu.AbreArquivos()
    End Sub
#End Region

#Region "Consultas"
    Private Sub ConsultaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaToolStripMenuItem.Click
        objMenu.AbreConsulta()
    End Sub

    Private Sub ConsultaExecucaoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaExecucaoToolStripMenuItem.Click
        objMenu.AbreExecucaoOrcamentaria()
    End Sub

    Private Sub ConsultaAnexoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaAnexoToolStripMenuItem.Click
        objMenu.AbreConsultaAnexo()
    End Sub

    Private Sub ConsultaPessoalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaPessoalToolStripMenuItem.Click
        objMenu.AbreConsultaPessoal()
    End Sub

    Private Sub ConsultaTIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaTIToolStripMenuItem.Click
        ' The TI query screen is opened here directly as an MDI child, not through objMenu.
        FrmConsultaTI.MdiParent = Me
        FrmConsultaTI.StartPosition = FormStartPosition.CenterScreen
        FrmConsultaTI.Show()
    End Sub

    Private Sub ConsultaArquivosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConsultaArquivosToolStripMenuItem.Click
        objMenu.AbreConsultaArquivos()
    End Sub
#End Region

End Class
