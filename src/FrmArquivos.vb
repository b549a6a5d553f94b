' Uploads a chosen local file to a server path built from a submenu and its filter fields, then
' records the file's resulting web address in MySQL tables. Choosing a submenu sets _codigo_menu,
' and that code decides three things: which filter controls are enabled, which checks
' Validação_Verificação applies, and which writer class stores the record. btnEnviar_Click runs
' the whole chain in order: license and field checks, validation (which also fills the yyyy-mm-dd
' date fields), path building, duplicate lookup with an optional replace, upload, and then the
' table writes. The shared _arquivo instance does the lookups, the upload and the wait-state
' handling throughout.
Imports MySql.Data.MySqlClient
Imports System.IO
Public Class FrmArquivos

#Region "..:: Declaração Campos ::.."

    '-Classes-
    Protected _arquivo As New dbArquivos

    '-Variáveis-
    Public _CONFIG_DATA_MySql As String
    ''' <summary>
    ''' Together with _CONFIG_DATA_MySql, these fields hold dates converted from dd/mm/yyyy to
    ''' yyyy-mm-dd. btnEnviar_Click empties all three, Validação_Verificação fills those whose
    ''' fields apply, and the GravaMySql calls read them, so validation must run before any write.
    ''' </summary>
    Public _CONFIG_DATA_MySql_Inicial As String
    Public _CONFIG_DATA_MySql_Final As String
    '-Pegar o Nome do arquivo e Pasta, para depois gravar no MySql
    Private FileName As String
    ''' <summary>
    ''' Menu code of the current submenu, set when the selection changes. Validação_Verificação and
    ''' btnEnviar_Click both branch on it; while it is empty or matches none of the IndexMenu values
    ''' they test, both fall to their generic Case Else and final Else paths.
    ''' </summary>
    Private _codigo_menu As String = ""
    Private _nome_menu As String = ""
    Private _tabela As String = ""

    Private Declare Function CreateRoundRectRgn Lib "Gdi32" (ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal X3 As Integer, ByVal Y3 As Integer) As Integer
#End Region

#Region "..:: Eventos ::.."

    ''' <summary>
    ''' Reacts to a submenu choice. It copies the submenu's value into filtroSubMenuTextBox,
    ''' resolves the menu code from that value and enables only the filter fields that code uses.
    ''' </summary>
    Private Sub nameSubMenuComboBox_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nameSubMenuComboBox.SelectedValueChanged

        Try

            ' SelectedIndex is -1 when nothing is selected, including after the reset in the Catch
            ' below, so that reset does not run the lookups again.
            If nameSubMenuComboBox.SelectedIndex <> -1 Then

                filtroSubMenuTextBox.Text = nameSubMenuComboBox.SelectedValue
                ' From here on the text box, not the combo, is the source of the submenu value:
                ' CriaCaminho, cadsis.IsInt and every GravaMySql call in btnEnviar_Click read
                ' filtroSubMenuTextBox.Text.
                _codigo_menu = _arquivo.IdentificaMenu(filtroSubMenuTextBox.Text)
                _nome_menu = _arquivo.IdentificaNomeMenu(_codigo_menu)

                Dim arquivo As New dbArquivos
                Me.DesabilitarFiltros()
                arquivo.LimparAcao()
                ' Each known menu code first clears every filter and then enables its own subset.
                ' The Filtro methods only switch controls on, so without the reset, fields enabled
                ' for a previous submenu would stay enabled.
                If _codigo_menu = IndexMenu.PlanejamentoOrcamentario Then
                    Me.DesabilitarFiltros()
                    Me.FiltroPlanejamentoOrcamentario()
                ElseIf _codigo_menu = IndexMenu.ExecucaoOrcamentaria Then
                    Me.DesabilitarFiltros()
                    Me.FiltroExecucaoOrcamentaria()
                ElseIf _codigo_menu = IndexMenu.PrestacaoDeContas Then
                    Me.DesabilitarFiltros()
                    Me.FiltroPrestacaoContas()
                ElseIf _codigo_menu = IndexMenu.ResponsabilidadeFiscal Then
                    Me.DesabilitarFiltros()
                    Me.FiltroResponsabilidadeFiscal()
                ElseIf _codigo_menu = IndexMenu.ParecerPrevioTribunalContas Then
                    Me.DesabilitarFiltros()
                    Me.FiltroParecerPrevioTribunalContas()
                ElseIf _codigo_menu = IndexMenu.AtosOficiais Then
                    Me.DesabilitarFiltros()
                    Me.FiltroAtosOficias()
                ElseIf _codigo_menu = IndexMenu.GestaoPessoal Then
                    Me.DesabilitarFiltros()
                    Me.FiltroGestaoPessoal()
                ElseIf _codigo_menu = IndexMenu.LicitacaoContratos Then
                    Me.DesabilitarFiltros()
                    Me.FiltroLicitacoesContratos()
                Else
                    ' Codes outside the eight handled above leave every filter disabled at this
                    ' point and hand the submenu value to IdentificarFiltro on the shared
                    ' _arquivo. Validação_Verificação's Case Else later checks whichever fields
                    ' are enabled at send time.
                    _arquivo.IdentificarFiltro(filtroSubMenuTextBox.Text)
                End If
            End If


        Catch ex As Exception
            ' Any failure in the lookups or in the filter setup clears the submenu value and the
            ' selection, so no submenu is left shown as chosen.
            filtroSubMenuTextBox.Clear()
            nameSubMenuComboBox.SelectedIndex = -1
        End Try
    End Sub

    ''' <summary>
    ''' NomesSubMenu fills the submenu list before Limpar resets the form, both through the shared
    ''' _arquivo instance.
    ''' </summary>
    Private Sub FrmArquivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _arquivo.NomesSubMenu()
        _arquivo.Limpar()
    End Sub

    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click
        Dim localizar As New OpenFileDialog
        localizar.ShowDialog()
        ' Cancelling the dialog leaves both names empty, which clears the path box, so
        ' btnEnviar_Click then stops at its required-file check.
        txtCaminho.Text = localizar.FileName
        ' Only the bare file name is kept here. btnEnviar_Click uses it in the server path, the
        ' web address and the upload call. Only this button sets it, so a path typed by hand into
        ' txtCaminho does not change it.
        FileName = localizar.SafeFileName
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        ' Every filter field is disabled first; Limpar on the shared _arquivo then resets the rest
        ' of the form.
        Me.DesabilitarFiltros()
        _arquivo.Limpar()
    End Sub

    ''' <summary>
    ''' Runs the full send. Each early exit inside the With block calls Espera(False) itself, while
    ''' the Finally restores Enabled, the label and the cursor on every path, including Exit Sub.
    ''' </summary>
    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
        Dim caminho As String
        Dim v_verifica_arquivoMySql As Integer
        Dim caminhoFTP As String

        Try

            Me.Cursor = Cursors.WaitCursor
            enviandoLabel.Visible = True

            ' These are emptied on each send so that dates converted for an earlier submenu are
            ' not written with this one. Validação_Verificação refills only the ones its case
            ' converts.
            _CONFIG_DATA_MySql = ""
            _CONFIG_DATA_MySql_Inicial = ""
            _CONFIG_DATA_MySql_Final = ""

            '-Inicia a Conecção-
            With _arquivo
                ' Lets the wait cursor and the sending label paint before the checks run.
                Application.DoEvents()
                .Espera(True)

                'Validar data da licença do sistema.
                If cadsis.WkLiberado < Date.Today Then
                    ' The send is refused when the release date held by cadsis is before today; on
                    ' that date itself it still passes.
                    MessageBox.Show("Data de Liberação Expirada!" & vbNewLine & "Entre em contato com a MILELOR Sistemas para adquirir a chave de liberação.", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                    .Espera(False)
                    Exit Sub
                End If

                ' The required checks run in a fixed order and stop at the first failure, with
                ' focus on the field at fault: file path empty, file missing on disk, description
                ' empty, then the submenu-specific checks.
                If txtCaminho.Text = "" Then
                    MessageBox.Show("Campo Arquivo é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCaminho.Focus()
                    .Espera(False)
                    Exit Sub
                ElseIf IO.File.Exists(txtCaminho.Text) = False Then
                    MessageBox.Show("Arquivo Não Existente!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCaminho.Focus()
                    .Espera(False)
                    Exit Sub

                ElseIf txtDescricao.Text = "" Then
                    MessageBox.Show("Campo Descrição é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDescricao.Focus()
                    .Espera(False)
                    Exit Sub
                ElseIf Validação_Verificação() = False Then
                    ' Validação_Verificação shows its own message, so only the wait state is
                    ' cleared here.
                    .Espera(False)
                    Exit Sub

                Else
                    ' Disabled only after the checks, which skip the fields of a disabled form.
                    ' This stops a second click from starting another upload; DoEvents then only
                    ' repaints the label and cursor, because no input can reach the form.
                    Me.Enabled = False

                    ' On success, validation has already filled the converted date fields.
                    ' CriaCaminho receives every filter value whether or not its field is enabled.
                    ' It also gets the month as SelectedIndex + 1, so the first month in the list
                    ' is 1 and no selection gives 0.
                    caminho = .CriaCaminho(filtroSubMenuTextBox.Text, FileName,
                                            exercicioTextBox.Text, exercicioInicialTextBox.Text, exercicioFinalTextBox.Text,
                                            dataTextBox.Text, dataInicialTextBox.Text, dataFinalTextBox.Text, mesComboBox.SelectedIndex + 1, numeroTextBox.Text)

                    ' The arrow cursor returns before the duplicate lookup, so the replace
                    ' question below is answered with a normal pointer; choosing Yes switches back
                    ' to the wait cursor.
                    Me.Cursor = Cursors.Arrow

                    caminhoFTP = "http://www." & Mid(Replace(caminho, "\", "/"), 29) & "/" & Me.FileName

                    ' A nonzero result means a record with this exact address already exists.
                    v_verifica_arquivoMySql = .VerificaArquivoMySql(caminhoFTP)

                    If v_verifica_arquivoMySql <> 0 Then
                        Me.Cursor = Cursors.Arrow

                        ' Answering No keeps the existing file and returns focus to the
                        ' description. Answering Yes runs DeletaArquivo with the same address
                        ' before the upload goes ahead.
                        If MessageBox.Show("Já existe um arquivo com o mesmo nome no exercício informado." & vbNewLine &
                                           "Deseja Substituir?", "MILELOR Administrativo Web",
                                           MessageBoxButtons.YesNo,
                                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                            .Espera(False)
                            txtDescricao.Focus()
                            Exit Sub
                        Else
                            Me.Cursor = Cursors.WaitCursor
                            _arquivo.DeletaArquivo(caminhoFTP)
                        End If
                    End If

                    ' A result of 0 from FTPUPLOAD ends the send here with no message of its own
                    ' and no record written.
                    If .FTPUPLOAD(Me.FileName, caminho) = 0 Then
                        '-Erro no Envio-
                        .Espera(False)
                        Exit Sub
                    Else
                        ' This is the same month mapping used for the path: the first list entry
                        ' is 1, and no selection gives 0, which is what the menus with the month
                        ' field disabled pass.
                        Dim mesIndex = mesComboBox.SelectedIndex + 1

                        ' Records are written only for a new address. After a confirmed replace
                        ' the file is uploaded again, but none of the writes below run.
                        If v_verifica_arquivoMySql = 0 Then

                            ' Each known menu writes through its own class with its own arguments.
                            ' Then, when cadsis.IsInt accepts the submenu value, it writes a
                            ' second row to tb_arquivos. cadsis._table is set just before each of
                            ' the two calls, and neither call's result is checked in these
                            ' branches.
                            If _codigo_menu = IndexMenu.PlanejamentoOrcamentario Then '--PLANEJAMENTO ORÇAMENTÁRIO
                                cadsis._table = "tb_planejamento_orc"
                                Dim planejamentoOrcamentario As New dbUpload

                                ' Planning records take the initial and final years in place of a
                                ' single year and month.
                                planejamentoOrcamentario.GravaMySql(exercicioInicialTextBox.Text, exercicioFinalTextBox.Text, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ' Resets the progress bar after the menu-specific writes; every
                                ' known-menu branch ends this way.
                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.ExecucaoOrcamentaria Then '--EXECUÇÃO ORÇAMENTÁRIA
                                cadsis._table = "tb_execucao_orc"
                                Dim execucaoOrcamentaria As New dbUpload

                                ' The execution, accounts, fiscal and opinion branches each pass
                                ' year, month index, description, address and submenu value in
                                ' this order to dbUpload.
                                execucaoOrcamentaria.GravaMySql(exercicioTextBox.Text, mesIndex, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.PrestacaoDeContas Then '--PRESTAÇÃO DE CONTAS
                                cadsis._table = "tb_execucao_orc"
                                Dim prestacaoContas As New dbUpload

                                prestacaoContas.GravaMySql(exercicioTextBox.Text, mesIndex, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.ResponsabilidadeFiscal Then '--RESPONSABILIDADE FISCAL
                                cadsis._table = "tb_execucao_orc"
                                Dim responsabilidadeFiscal As New dbUpload

                                responsabilidadeFiscal.GravaMySql(exercicioTextBox.Text, mesIndex, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.ParecerPrevioTribunalContas Then '--PARECER PRÉVIO DO TRIBUNAL DE CONTAS
                                cadsis._table = "tb_execucao_orc"
                                Dim parecerPrevioTribunalContas As New dbUpload

                                parecerPrevioTribunalContas.GravaMySql(exercicioTextBox.Text, mesIndex, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.AtosOficiais Then '--ATOS OFICIAIS
                                cadsis._table = "tb_atos_oficiais"
                                Dim atosOficiais As New dbFileUpload

                                ' Official acts store the year, the date converted during
                                ' validation and the number, along with the description, address
                                ' and submenu value.
                                atosOficiais.GravaMySql(exercicioTextBox.Text, _CONFIG_DATA_MySql, numeroTextBox.Text, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.GestaoPessoal Then '--GESTÃO DE PESSOAL
                                cadsis._table = "tb_pessoal"
                                Dim gestaoPessoal As New dbPessoal

                                ' dbPessoal takes its arguments in a different order: address
                                ' first, then description, year, month index and submenu value.
                                gestaoPessoal.GravaMySql(caminhoFTP, txtDescricao.Text, exercicioTextBox.Text, mesIndex, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If

                                ProgressBar1.Value = 0

                            ElseIf _codigo_menu = IndexMenu.LicitacaoContratos Then '--LICITAÇÕES E CONTRATOS
                                cadsis._table = "tb_atos_oficiais"
                                Dim licitacoesContratos As New dbFileUpload

                                ' Uses the same writer class and the same argument layout as the
                                ' official acts branch.
                                licitacoesContratos.GravaMySql(exercicioTextBox.Text, _CONFIG_DATA_MySql, numeroTextBox.Text, txtDescricao.Text, caminhoFTP, filtroSubMenuTextBox.Text)

                                If cadsis.IsInt(filtroSubMenuTextBox.Text) Then
                                    cadsis._table = "tb_arquivos"
                                    .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP)
                                End If
                                ProgressBar1.Value = 0

                            Else
                                ' For any other menu code, the only write is the generic
                                ' tb_arquivos row. Here a result of 0 is reported as a save error
                                ' and ends the send.
                                cadsis._table = "tb_arquivos"
                                If .GravaMySql(cadsis._table, filtroSubMenuTextBox.Text, exercicioTextBox.Text, exercicioInicialTextBox.Text,
                                        exercicioFinalTextBox.Text, _CONFIG_DATA_MySql, _CONFIG_DATA_MySql_Inicial, _CONFIG_DATA_MySql_Final, mesIndex,
                                        numeroTextBox.Text, txtDescricao.Text, caminhoFTP) = 0 Then
                                    '-Erro ao Gravar no MySql-
                                    MessageBox.Show("Erro ao Gravar!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    .Espera(False)
                                    Exit Sub
                                End If
                            End If

                        End If

                    End If

                End If

                ' Reached only when the send has run through; every earlier exit cleared the wait
                ' state itself.
                .Espera(False)

            End With


            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default

            ' Any error during sending ends here and is shown. The wait state is cleared so the
            ' form is usable again.
            _arquivo.Espera(False)
            MessageBox.Show("Erro ao Enviar!" & vbNewLine & ex.Message, "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Finally also runs after an Exit Sub inside the Try, so these lines re-enable the
            ' form for every early exit that follows the Me.Enabled = False step.
            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#Region "Formatação de Datas"
    ''' <summary>
    ''' Filters keys through cadsis.SoNumeros and builds a dd/mm/yyyy date as the user types, which
    ''' is the layout Validação_Verificação slices by position.
    ''' </summary>
    Private Sub dataTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataTextBox.KeyPress
        Dim digito As Short
        digito = Asc(e.KeyChar)
        digito = cadsis.SoNumeros(digito)
        ' A key mapped to 0 is swallowed by setting Handled, and the same 0 also blocks the slash
        ' insertion below.
        If digito = 0 Then e.Handled = True

        ' A slash is added after the day (2 chars) and the month (5 chars), but not when deleting.
        If (Len(dataTextBox.Text) = 2 Or Len(dataTextBox.Text) = 5) And digito <> Keys.Back And digito <> 0 Then
            dataTextBox.Text = dataTextBox.Text & "/"
            ' For example, with "12" in the box, typing 3 first makes the text "12/" and moves the
            ' caret to the end, so the typed key lands after the slash, giving "12/3".
            dataTextBox.SelectionStart = Len(dataTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Same filtering and slash insertion as the single date field, for the start date that Case
    ''' Else of Validação_Verificação converts into _CONFIG_DATA_MySql_Inicial.
    ''' </summary>
    Private Sub dataInicialTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataInicialTextBox.KeyPress
        Dim digito As Short
        digito = Asc(e.KeyChar)
        digito = cadsis.SoNumeros(digito)
        If digito = 0 Then e.Handled = True

        If (Len(dataInicialTextBox.Text) = 2 Or Len(dataInicialTextBox.Text) = 5) And digito <> Keys.Back And digito <> 0 Then
            dataInicialTextBox.Text = dataInicialTextBox.Text & "/"
            dataInicialTextBox.SelectionStart = Len(dataInicialTextBox.Text) + 1
        End If
    End Sub

    ''' <summary>
    ''' Same filtering and slash insertion again, for the end date that becomes
    ''' _CONFIG_DATA_MySql_Final.
    ''' </summary>
    Private Sub dataFinalTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dataFinalTextBox.KeyPress
        Dim digito As Short
        digito = Asc(e.KeyChar)
        digito = cadsis.SoNumeros(digito)
        If digito = 0 Then e.Handled = True

        If (Len(dataFinalTextBox.Text) = 2 Or Len(dataFinalTextBox.Text) = 5) And digito <> Keys.Back And digito <> 0 Then
            dataFinalTextBox.Text = dataFinalTextBox.Text & "/"
            dataFinalTextBox.SelectionStart = Len(dataFinalTextBox.Text) + 1
        End If
    End Sub
#End Region

#End Region

#Region "..:: Filtros ::.."

    ''' <summary>
    ''' Turns off every filter field. The Filtro methods below only enable their own subset, so this
    ''' must run before any of them.
    ''' </summary>
    Protected Sub DesabilitarFiltros()
        exercicioTextBox.Enabled = False
        exercicioInicialTextBox.Enabled = False
        exercicioFinalTextBox.Enabled = False
        dataTextBox.Enabled = False
        dataInicialTextBox.Enabled = False
        dataFinalTextBox.Enabled = False
        mesComboBox.Enabled = False
        numeroTextBox.Enabled = False
    End Sub

    ''' <summary>
    ''' Planning uses only the initial and final year fields, which are the pair its validation case
    ''' inspects.
    ''' </summary>
    Protected Sub FiltroPlanejamentoOrcamentario()
        exercicioInicialTextBox.Enabled = True
        exercicioFinalTextBox.Enabled = True
    End Sub

    ''' <summary>
    ''' Year and month, the same pair as the accounts, fiscal, opinion and personnel menus; the
    ''' matching validation cases require both.
    ''' </summary>
    Protected Sub FiltroExecucaoOrcamentaria()
        exercicioTextBox.Enabled = True
        mesComboBox.Enabled = True
    End Sub

    Protected Sub FiltroPrestacaoContas()
        exercicioTextBox.Enabled = True
        mesComboBox.Enabled = True
    End Sub

    Protected Sub FiltroResponsabilidadeFiscal()
        exercicioTextBox.Enabled = True
        mesComboBox.Enabled = True
    End Sub

    Protected Sub FiltroParecerPrevioTribunalContas()
        exercicioTextBox.Enabled = True
        mesComboBox.Enabled = True
    End Sub

    ''' <summary>
    ''' Year, date and number. Validação_Verificação requires all three for this code and converts
    ''' the date to yyyy-mm-dd.
    ''' </summary>
    Protected Sub FiltroAtosOficias()
        exercicioTextBox.Enabled = True
        dataTextBox.Enabled = True
        numeroTextBox.Enabled = True
    End Sub

    Protected Sub FiltroGestaoPessoal()
        exercicioTextBox.Enabled = True
        mesComboBox.Enabled = True
    End Sub

    ''' <summary>
    ''' Same fields as official acts, with the same validation and date conversion.
    ''' </summary>
    Protected Sub FiltroLicitacoesContratos()
        exercicioTextBox.Enabled = True
        dataTextBox.Enabled = True
        numeroTextBox.Enabled = True
    End Sub

#End Region

    ''' <summary>
    ''' Checks the fields required by the current menu code. On the first failure it shows a
    ''' message, focuses a field and returns False. Along the way it converts dates into the
    ''' _CONFIG_DATA_MySql fields, a side effect that btnEnviar_Click depends on for the writes that
    ''' follow.
    ''' </summary>
    Function Validação_Verificação()

        '1-Plano
        '2-Execução
        '3-PrestacaoContas
        '4-Responsabilidade
        '5-Educação
        '6-Atos
        '7-Pessoal
        '8-Licitação
        Select Case _codigo_menu

            Case IndexMenu.PlanejamentoOrcamentario 'Planejamento Orçamentário

                ' Fails only when both years are empty; filling just one of them passes.
                If exercicioInicialTextBox.Text = "" And exercicioFinalTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

            Case IndexMenu.ExecucaoOrcamentaria 'Execução

                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                ' With no month chosen, SelectedIndex stays at -1, which would reach the writers
                ' as month 0.
                If mesComboBox.SelectedIndex = -1 Then
                    MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

            Case IndexMenu.PrestacaoDeContas 'Prestação de Contas

                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                If mesComboBox.SelectedIndex = -1 Then
                    MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

            Case IndexMenu.ResponsabilidadeFiscal 'Relatório de Gestão Fiscal

                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                If mesComboBox.SelectedIndex = -1 Then
                    MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

            Case IndexMenu.ParecerPrevioTribunalContas 'Parecer Prévio do TCE

                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                If mesComboBox.SelectedIndex = -1 Then
                    MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

            Case IndexMenu.AtosOficiais 'ATOS Oficiais, Contratos e Convênios
                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                If dataTextBox.Text = "" Then
                    MessageBox.Show("Campo Data é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dataTextBox.Focus()
                    Return False
                End If

                ' Splits the typed text by position, assuming the dd/mm/yyyy layout the KeyPress
                ' handler builds, so DD/MM/YYYY becomes YYYY-MM-DD. The date is stored before the
                ' number check, so a later failure leaves it set until the next send empties it.
                Dim v_dia = Mid(dataTextBox.Text, 1, 2)
                Dim v_mes = Mid(dataTextBox.Text, 4, 2)
                Dim v_ano = Mid(dataTextBox.Text, 7, 4)

                _CONFIG_DATA_MySql = v_ano & "-" & v_mes & "-" & v_dia

                If numeroTextBox.Text = "" Then
                    MessageBox.Show("Campo Número é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    numeroTextBox.Focus()
                    Return False
                End If

            Case IndexMenu.GestaoPessoal
                'Gestão de Pessoal
                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                If mesComboBox.SelectedIndex = -1 Then
                    MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If


            Case IndexMenu.LicitacaoContratos 'Licitações e Contratos
                If exercicioTextBox.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    exercicioTextBox.Focus()
                    Return False
                End If

                If dataTextBox.Text = "" Then
                    MessageBox.Show("Campo Data é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    dataTextBox.Focus()
                    Return False
                End If

                ' Same positional conversion as official acts, written to the same field.
                Dim v_dia = Mid(dataTextBox.Text, 1, 2)
                Dim v_mes = Mid(dataTextBox.Text, 4, 2)
                Dim v_ano = Mid(dataTextBox.Text, 7, 4)

                _CONFIG_DATA_MySql = v_ano & "-" & v_mes & "-" & v_dia

                If numeroTextBox.Text = "" Then
                    MessageBox.Show("Campo Número é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    numeroTextBox.Focus()
                    Return False
                End If

            Case Else

                ' Checks here follow each control's Enabled state, so every field switched on at
                ' send time is required and every disabled one is skipped, whichever code enabled
                ' it.
                If exercicioTextBox.Enabled = True Then
                    If exercicioTextBox.Text = "" Then
                        MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        exercicioTextBox.Focus()
                        Return False
                    End If
                End If

                If exercicioInicialTextBox.Enabled = True Then
                    If exercicioInicialTextBox.Text = "" Then
                        MessageBox.Show("Campo Exercício Inicial é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        exercicioInicialTextBox.Focus()
                        Return False
                    End If
                End If

                If exercicioFinalTextBox.Enabled = True Then
                    If exercicioFinalTextBox.Text = "" Then
                        MessageBox.Show("Campo Exercício Final é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        exercicioFinalTextBox.Focus()
                        Return False
                    End If
                End If

                If dataTextBox.Enabled = True Then
                    If dataTextBox.Text = "" Then
                        MessageBox.Show("Campo Data é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dataTextBox.Focus()
                        Return False
                    End If

                    ' The conversion runs only after the emptiness check, so an empty date field
                    ' never sets _CONFIG_DATA_MySql.
                    Dim v_dia = Mid(dataTextBox.Text, 1, 2)
                    Dim v_mes = Mid(dataTextBox.Text, 4, 2)
                    Dim v_ano = Mid(dataTextBox.Text, 7, 4)

                    _CONFIG_DATA_MySql = v_ano & "-" & v_mes & "-" & v_dia
                End If

                If dataInicialTextBox.Enabled = True Then
                    If dataInicialTextBox.Text = "" Then
                        MessageBox.Show("Campo Data Inicial é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dataInicialTextBox.Focus()
                        Return False
                    End If

                    ' The start and end dates fill their own fields, _Inicial and _Final. In this
                    ' form those are read only by the tb_arquivos writes.
                    Dim v_dia = Mid(dataInicialTextBox.Text, 1, 2)
                    Dim v_mes = Mid(dataInicialTextBox.Text, 4, 2)
                    Dim v_ano = Mid(dataInicialTextBox.Text, 7, 4)

                    _CONFIG_DATA_MySql_Inicial = v_ano & "-" & v_mes & "-" & v_dia
                End If

                If dataFinalTextBox.Enabled = True Then
                    If dataFinalTextBox.Text = "" Then
                        MessageBox.Show("Campo Data Final é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dataFinalTextBox.Focus()
                        Return False
                    End If

                    Dim v_dia As String = Mid(dataFinalTextBox.Text, 1, 2)
                    Dim v_mes As String = Mid(dataFinalTextBox.Text, 4, 2)
                    Dim v_ano As String = Mid(dataFinalTextBox.Text, 7, 4)

                    _CONFIG_DATA_MySql_Final = v_ano & "-" & v_mes & "-" & v_dia
                End If

                ' Unlike the menu-specific cases, a missing month here focuses the month list
                ' itself.
                If mesComboBox.Enabled = True Then
                    If mesComboBox.SelectedIndex = -1 Then
                        MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        mesComboBox.Focus()
                        Return False
                    End If
                End If

                If numeroTextBox.Enabled = True Then
                    If numeroTextBox.Text = "" Then
                        MessageBox.Show("Campo Número é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        numeroTextBox.Focus()
                        Return False
                    End If
                End If

        End Select

        ' Reached when every check for the current code has passed; an unlisted code with no
        ' enabled fields passes with nothing to check.
        Return True

    End Function

End Class
