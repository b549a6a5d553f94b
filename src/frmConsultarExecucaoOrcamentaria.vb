' Lists document records filtered by type, year and month, deletes a chosen record, and prints a
' report of the matching records. Listing runs from btConsultar_Click through AlimentaGrid, which
' queries tb_execucao_orc over conn and hands each row to AdicionarGrid. Deleting runs
' DeletaArquivo, then DeletaFolder, then DeletaRegistroMySql, and then reloads the grid. Printing
' fills TEMP_UPLOAD over conn_internet, tagged with WkCodUsuario, from both tb_planejamento_orc
' and tb_execucao_orc, and LimpaTemp empties that user's rows before and after. Combo labels
' become three-letter type codes in btImprimir_Click and AlimentaGrid, and codes become labels
' again in AdicionarGrid, so these three mappings must stay in step.
Imports System.Net
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Export
Public Class FrmConsultarExecucaoOrcamentaria

    Private Sub btConsultar_Click(sender As Object, e As EventArgs) Handles btConsultar.Click
        ' The button stays disabled while the query runs. AlimentaGrid catches its own errors, so
        ' the restore lines after the call are reached.
        btConsultar.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' With no month chosen, SelectedIndex is -1, so 0 is passed, and AlimentaGrid treats 0 as
        ' "no month filter". March (index 2) passes 3.
        AlimentaGrid(DtGrid, cmbTipo.Text, txtExercicio.Text, cmbMensal.SelectedIndex + 1)

        Me.Cursor = Cursors.Arrow
        btConsultar.Enabled = True
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Removes any TEMP_UPLOAD rows left for this user, so the report starts from an empty set.
        LimpaTemp()

        Try
            'Carrega Servicos
            StiConfig.Services.Add(New StiMySqlAdapterService)
            StiConfig.Services.Add(New StiMySqlDatabase)
            Dim Rep As New StiReport

            ' The template path is relative to the executable's folder, so the relatorios folder
            ' has to ship beside it.
            Rep.Load(Application.StartupPath + "\relatorios\rel_upload_mysql.mrt")

            ' Drops any connection saved inside the template and adds one named fonte_dados_mysql
            ' that uses rel_caminho. The template's data sources bind to that name, so it must not
            ' change.
            Rep.Dictionary.Databases.Clear()

            Rep.Dictionary.Databases.Add(New StiMySqlDatabase("fonte_dados_mysql", "fonte_dados_mysql", rel_caminho, False))

            ' The report shows the user as "code-name", for example 12-Maria.
            Rep.Dictionary.Variables.Item("usuario").Value = CStr(WkCodUsuario) & "-" & WkUsuario


            Dim tipo_mysql As String

            ' Any selection other than the five listed labels falls through to "TCU". With no
            ' selection, the type is empty and AlimentaTemp applies no type filter.
            If cmbTipo.SelectedIndex <> -1 Then

                If cmbTipo.Text = "Execução Orçamentária - Relatórios" Then
                    tipo_mysql = "REL"

                ElseIf cmbTipo.Text = "Prestação de Contas - Balanços" Then
                    tipo_mysql = "PRB"

                ElseIf cmbTipo.Text = "Prestação de Contas - Relatórios" Then
                    tipo_mysql = "PRR"

                ElseIf cmbTipo.Text = "Responsabilidade Fiscal - RREO" Then
                    tipo_mysql = "RRE"

                ElseIf cmbTipo.Text = "Responsabilidade Fiscal - RGF" Then
                    tipo_mysql = "RGF"

                Else
                    tipo_mysql = "TCU"
                End If
            Else
                tipo_mysql = ""
            End If

            Dim mes_mysql As String

            If cmbMensal.SelectedIndex = -1 Then
                mes_mysql = ""
            Else
                ' The month is one-based, from 1 for the first entry to 12 for the last. It is
                ' converted to text because mes_mysql is a String.
                mes_mysql = cmbMensal.SelectedIndex + 1
            End If

            Dim exercicio_mysql As String

            If txtExercicio.Text = "" Then
                exercicio_mysql = ""
            Else
                exercicio_mysql = txtExercicio.Text
            End If

            ' Copies the matching rows into TEMP_UPLOAD before the report is compiled, so the
            ' report's data source can read them.
            AlimentaTemp(tipo_mysql, mes_mysql, exercicio_mysql)

            ' These variables carry the company and user codes into the report.
            Rep.Dictionary.Variables.Item("codemp_mysql").Value = CStr(WkCodEmp)
            Rep.Dictionary.Variables.Item("codusuario_mysql").Value = CStr(WkCodUsuario)

            ' The template is compiled and then displayed with the variables and connection set
            ' above.
            Rep.Compile()
            Rep.Show()
        Catch ex As Exception
            ' Any failure in loading, filling or compiling ends here. Execution then continues to
            ' the cleanup call below.
            MessageBox.Show("Erro ao Gerar Relatório!" + vbNewLine + "Entre em contato com a Norlevo Software.", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs on both the success path and the error path, removing this user's temporary rows
        ' again.
        LimpaTemp()
    End Sub

    Private Sub FrmConsultarExecucaoOrcamentaria_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form from any control that forwards the key to the form.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub cmbTipo_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTipo.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete clears the type selection, so the next search or print runs without a
                ' type filter.
                cmbTipo.SelectedIndex = -1
        End Select
    End Sub

    Private Sub cmbMensal_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMensal.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete clears the month selection. Because of the +1 in the callers, a cleared
                ' month becomes 0 in AlimentaGrid and an empty value in btImprimir_Click.
                cmbMensal.SelectedIndex = -1
        End Select
    End Sub

    Private Sub txtExercicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExercicio.KeyPress
        ' A keystroke is discarded whenever SoNumeros returns 0 for its character code.
        If SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub DtGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DtGrid.CellContentClick
        Try
            Dim selRowIndex As Integer
            ' The row is taken from the current selection rather than from e.RowIndex. Clicking a
            ' cell content normally selects that row first.
            selRowIndex = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)

            If selRowIndex > -1 Then
                ' Only column 0 starts a deletion; this is the image cell that AdicionarGrid puts
                ' first.
                If e.ColumnIndex = 0 Then

                    If MessageBox.Show("Tem Certeza Que Deseja Excluir?", "MILELOR Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Dim Nome_Arq As String
                        Dim id_registro As String
                        Dim tipo As String

                        Me.Cursor = Cursors.WaitCursor
                        btConsultar.Enabled = False

                        ' The cell indexes follow the order in AdicionarGrid: 3 is the type label,
                        ' 4 is the file link and 5 is the database id.
                        Nome_Arq = DtGrid.Rows(selRowIndex).Cells(4).Value
                        id_registro = DtGrid.Rows(selRowIndex).Cells(5).Value
                        tipo = DtGrid.Rows(selRowIndex).Cells(3).Value
                        ' This keeps the first three characters of the displayed label rather than
                        ' the stored code. For example, "Prestação de Contas - Balanços" gives
                        ' "Pre".
                        tipo = Mid(tipo, 1, 3)

                        ' The remote file is removed first, then its folder, then the database
                        ' row. Both FTP steps swallow their own errors, so the database row is
                        ' deleted even when a remote removal fails.
                        DeletaArquivo(Nome_Arq)
                        DeletaFolder(Nome_Arq)
                        DeletaRegistroMySql(id_registro, Nome_Arq, tipo)

                        ' Reloads the grid with the current filters so the deleted row disappears.
                        AlimentaGrid(DtGrid, cmbTipo.Text, txtExercicio.Text, cmbMensal.SelectedIndex + 1)

                        btConsultar.Enabled = True
                        Me.Cursor = Cursors.Arrow
                    End If

                End If
            End If
        Catch ex As Exception
            ' Restores the button and cursor that were changed before the failing step.
            btConsultar.Enabled = True
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Erro na Consulta, Informar Norlevo Software", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Insere Dados Tabela Temporária
    Public Sub AlimentaTemp(tipo_mysql As String, mes_mysql As String, exercicio_mysql As String)
        ' Any error in the query or the inserts is dropped silently. The caller then goes on to
        ' show the report with whatever rows were inserted.
        Try
            Dim ds As New DataSet
            Dim filtro_exercicio As String
            ' filtro_exercicio is appended to the first SELECT only. When this condition is false
            ' it stays Nothing, and the concatenation adds nothing.
            If mes_mysql <> Nothing And mes_mysql <> "0" Then
                filtro_exercicio = "and exercicio = 'mes'"
            End If

            ' This is a UNION of planning rows and execution rows, each mapped to the same four
            ' columns. A planning row spanning exercicio to exercicio1 is labelled, for example,
            ' "2020 - 2023" and matches a requested year of 2022 through the range test. An
            ' execution row is labelled with its year and month name, for example "2022 - Março".
            ' A NULL parameter makes each COALESCE compare a column with itself, which removes
            ' that filter. A NULL mes is compared as '0'.
            Dim da As New MySqlDataAdapter("SELECT " +
                                           "CASE WHEN exercicio1 IS NOT NULL " +
                                           "THEN CONCAT(exercicio, ' - ', exercicio1) " +
                                           "ELSE exercicio " +
                                           "END AS exerc, " +
                                           "descricao, tipo, link_arquivo " +
                                           "FROM tb_planejamento_orc " +
                                           "WHERE ( " +
                                           "exercicio = COALESCE(@exercicio, exercicio) OR ( " +
                                           "exercicio <= COALESCE(@exercicio, exercicio) AND exercicio1 >= COALESCE(@exercicio, exercicio1))) AND tipo = COALESCE(@tipo, tipo) " +
                                           filtro_exercicio +
                                           " UNION " +
                                           "SELECT CASE " +
                                           "WHEN mes = 1 THEN CONCAT(exercicio, ' - ', 'Janeiro') " +
                                           "WHEN mes = 2 THEN CONCAT( exercicio, ' - ', 'Fevereiro' ) " +
                                           "WHEN mes = 3 THEN CONCAT(exercicio, ' - ', 'Março') " +
                                           "WHEN mes = 4 THEN CONCAT(exercicio, ' - ', 'Abril') " +
                                           "WHEN mes = 5 THEN CONCAT(exercicio, ' - ', 'Maio') " +
                                           "WHEN mes = 6 THEN CONCAT(exercicio, ' - ', 'Junho') " +
                                           "WHEN mes = 7 THEN CONCAT(exercicio, ' - ', 'Julho') " +
                                           "WHEN mes = 8 THEN CONCAT(exercicio, ' - ', 'Agosto') " +
                                           "WHEN mes = 9 THEN CONCAT(exercicio, ' - ', 'Setembro') " +
                                           "WHEN mes = 10 THEN CONCAT(exercicio, ' - ', 'Outubro') " +
                                           "WHEN mes = 11 THEN CONCAT(exercicio, ' - ', 'Novembro') " +
                                           "WHEN mes = 12 THEN CONCAT(exercicio, ' - ', 'Dezembro') " +
                                           "ELSE exercicio " +
                                           "END AS exerc, " +
                                           "descricao, tipo, link_arquivo FROM tb_execucao_orc " +
                                           "WHERE exercicio = COALESCE(@exercicio, exercicio) AND COALESCE(mes, '0') = COALESCE(@mes, COALESCE(mes, '0')) AND tipo = COALESCE(@tipo, tipo) order by exerc", conn)

            ' An empty filter value is sent as DBNull, which turns the matching COALESCE into a
            ' no-op in the query.
            If tipo_mysql <> "" Then
                da.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = tipo_mysql
            Else
                da.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = DBNull.Value
            End If

            If mes_mysql <> "" Then
                da.SelectCommand.Parameters.Add("?mes", MySqlDbType.VarChar).Value = mes_mysql
            Else
                da.SelectCommand.Parameters.Add("?mes", MySqlDbType.VarChar).Value = DBNull.Value
            End If

            If exercicio_mysql <> "" Then
                da.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.VarChar).Value = exercicio_mysql
            Else
                da.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.VarChar).Value = DBNull.Value
            End If

            ' The SELECT runs on conn, but the inserts below use conn_internet, so the two
            ' connections may point at different databases.
            da.Fill(ds)

            For Each dr As DataRow In ds.Tables(0).Rows
                ' Each row is stamped with WkCodUsuario, which lets LimpaTemp delete only this
                ' user's rows.
                Dim cmd As New MySqlCommand("INSERT INTO TEMP_UPLOAD (DESCRICAO, TIPO, EXERC, LINK_ARQUIVO, USUARIO) VALUES (?DESCRICAO, ?TIPO, ?EXERC, ?LINK_ARQUIVO, ?USUARIO)", conn_internet)
                cmd.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = dr.Item("descricao")
                cmd.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = dr.Item("tipo")
                cmd.Parameters.Add("?exerc", MySqlDbType.VarChar).Value = dr.Item("exerc")
                cmd.Parameters.Add("?link_arquivo", MySqlDbType.VarChar).Value = dr.Item("link_arquivo")
                cmd.Parameters.Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario

                ' The connection is opened only when closed and closed after every insert, so each
                ' row costs one open and one close.
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If

                cmd.ExecuteNonQuery()
                conn_internet.Close()
                ' The command is rebuilt on the next iteration anyway. Clearing the parameters
                ' releases them from this instance.
                cmd.Parameters.Clear()
            Next

        Catch ex As Exception

        End Try
    End Sub

    'Limpa Tabela Temporária
    Public Sub LimpaTemp()
        Try

            ' The delete is scoped to the current user, so other users' rows in the same table are
            ' left in place.
            Dim cmd As New MySqlCommand("Delete from temp_upload where usuario = ?usuario", conn_internet)
            cmd.Parameters.Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario


            ' The same open-if-closed pattern as the other methods. Errors are swallowed, so a
            ' failed clean-up never blocks printing.
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            cmd.ExecuteNonQuery()
            conn_internet.Close()
        Catch ex As Exception

        End Try
    End Sub

    'Alimentar grid
    Sub AlimentaGrid(grid As System.Windows.Forms.DataGridView, tipo As String, exercicio As String, mes As String)
        Try
            ' Clearing first leaves the grid empty if the query then fails.
            grid.Rows.Clear()
            Dim ds As New DataSet
            Dim filtro_exercicio As String

            If mes <> Nothing And mes <> 0 Then
                filtro_exercicio = "and exercicio = 'mes'"
            End If
            ' Only tb_execucao_orc is read here, so planning records appear in the printed report
            ' but not in this grid. ORDER BY runs on the text label, so months sort
            ' alphabetically, for example "2022 - Abril" before "2022 - Janeiro".
            Dim da As New MySqlDataAdapter("SELECT ID, " +
                                           "CASE " +
                                           "WHEN mes = 1 THEN CONCAT(exercicio, ' - ', 'Janeiro') " +
                                           "WHEN mes = 2 THEN CONCAT( exercicio, ' - ', 'Fevereiro' ) " +
                                           "WHEN mes = 3 THEN CONCAT(exercicio, ' - ', 'Março') " +
                                           "WHEN mes = 4 THEN CONCAT(exercicio, ' - ', 'Abril') " +
                                           "WHEN mes = 5 THEN CONCAT(exercicio, ' - ', 'Maio') " +
                                           "WHEN mes = 6 THEN CONCAT(exercicio, ' - ', 'Junho') " +
                                           "WHEN mes = 7 THEN CONCAT(exercicio, ' - ', 'Julho') " +
                                           "WHEN mes = 8 THEN CONCAT(exercicio, ' - ', 'Agosto') " +
                                           "WHEN mes = 9 THEN CONCAT(exercicio, ' - ', 'Setembro') " +
                                           "WHEN mes = 10 THEN CONCAT(exercicio, ' - ', 'Outubro') " +
                                           "WHEN mes = 11 THEN CONCAT(exercicio, ' - ', 'Novembro') " +
                                           "WHEN mes = 12 THEN CONCAT(exercicio, ' - ', 'Dezembro') " +
                                           "ELSE exercicio " +
                                           "END AS exerc, " +
                                           "descricao, tipo, link_arquivo FROM tb_execucao_orc " +
                                           "WHERE exercicio = COALESCE (@exercicio, exercicio) AND COALESCE (mes, '0') = COALESCE (@mes, COALESCE(mes, '0')) AND tipo = COALESCE (@tipo, tipo) ORDER BY exerc",
                                           conn)

            ' Maps the combo label to the stored code, matching the mapping in btImprimir_Click.
            ' Any other non-empty label becomes "TCU".
            If tipo = "" Or tipo = Nothing Then
                da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = DBNull.Value
            Else

                If tipo = "Execução Orçamentária - Relatórios" Then
                    da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "REL"

                ElseIf tipo = "Prestação de Contas - Balanços" Then
                    da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "PRB"

                ElseIf tipo = "Prestação de Contas - Relatórios" Then
                    da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "PRR"

                ElseIf tipo = "Responsabilidade Fiscal - RREO" Then
                    da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "RRE"

                ElseIf tipo = "Responsabilidade Fiscal - RGF" Then
                    da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "RGF"

                Else
                    da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "TCU"

                End If
            End If

            If exercicio = "" Or exercicio = Nothing Then
                da.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = DBNull.Value
            Else
                da.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = exercicio
            End If

            ' mes arrives as text. The comparison with 0 converts it to a number, so "0" (no month
            ' selected) sends DBNull, while "5" filters to May.
            If mes = 0 Or mes = Nothing Then
                da.SelectCommand.Parameters.Add("@mes", MySqlDbType.VarChar).Value = DBNull.Value
            Else
                da.SelectCommand.Parameters.Add("@mes", MySqlDbType.VarChar).Value = mes

            End If

            da.Fill(ds)

            ' A second clear before refilling, so rows are never duplicated.
            grid.Rows.Clear()

            For Each dr As DataRow In ds.Tables(0).Rows


                ' AdicionarGrid always adds to DtGrid, while clearing and ZebrarGrid use the grid
                ' argument. Both callers pass DtGrid, so they agree.
                AdicionarGrid(dr("ID").ToString, dr("exerc").ToString, dr("descricao").ToString, dr("tipo").ToString, dr("link_arquivo").ToString)
                ZebrarGrid(grid)
            Next

        Catch ex As Exception
            ' Any query or conversion error ends here. The grid is left with whatever rows were
            ' added before the failure.
            MessageBox.Show("Erro ao carregar os registros!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets all three filters. The Delete-key handlers reset the two combos the same way.
    ''' </summary>
    Public Sub Limpar()
        With Me
            .cmbMensal.SelectedIndex = -1
            .txtExercicio.Clear()
            .cmbTipo.SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' The function is untyped, so it returns an Object. A missing row gives Nothing, which becomes
    ''' 0 when assigned to the Integer. A query error also returns 0, so 0 means either "not found"
    ''' or "failed".
    ''' </summary>
    Public Function VerificaID(link_arquivo As String)
        Try
            Dim cmd As New MySqlCommand("SELECT id FROM tb_upload WHERE link_arquivo = @link_arquivo", conn_internet)
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo

            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim id_registro As Integer
            id_registro = cmd.ExecuteScalar
            conn_internet.Close()
            Return id_registro

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds one six-cell row in a fixed order: image, period label, description, type label,
    ''' link, id. DtGrid's columns and the indexes read in DtGrid_CellContentClick depend on that
    ''' order.
    ''' </summary>
    Public Sub AdicionarGrid(ID As String, exerc As String, descricao As String, tipo As String, link_arquivo As String)
        Dim Row As New System.Windows.Forms.DataGridViewRow

        'BUTTON------------------------------------------------------
        Dim imageCell As New DataGridViewImageCell
        Row.Cells.Add(imageCell)
        '------------------------------------------------------------

        'EXERCÍCIO
        Dim exerccell As New System.Windows.Forms.DataGridViewTextBoxCell
        exerccell.Value = exerc
        Row.Cells.Add(exerccell)

        'DESCRIÇÃO
        Dim descricaocell As New System.Windows.Forms.DataGridViewTextBoxCell
        descricaocell.Value = descricao
        Row.Cells.Add(descricaocell)

        'TIPO
        Dim tipocell As New System.Windows.Forms.DataGridViewTextBoxCell
        ' Turns the stored code back into its label. Any code other than the five listed shows as
        ' the TCU label.
        If tipo = "REL" Then
            tipocell.Value = "Execução Orçamentária - Relatórios"

        ElseIf tipo = "PRB" Then
            tipocell.Value = "Prestação de Contas - Balanços"

        ElseIf tipo = "PRR" Then
            tipocell.Value = "Prestação de Contas - Relatórios"

        ElseIf tipo = "RRE" Then
            tipocell.Value = "Responsabilidade Fiscal - RREO"

        ElseIf tipo = "RGF" Then
            tipocell.Value = "Responsabilidade Fiscal - RGF"

        Else
            tipocell.Value = "Parecer Prévio do Tribunal - TCU"

        End If

        Row.Cells.Add(tipocell)

        'LINK DO ARQUIVO
        Dim link_arquivocell As New System.Windows.Forms.DataGridViewTextBoxCell
        link_arquivocell.Value = link_arquivo
        Row.Cells.Add(link_arquivocell)

        'ID da Tabela
        Dim idCell As New System.Windows.Forms.DataGridViewTextBoxCell
        idCell.Value = ID
        Row.Cells.Add(idCell)

        DtGrid.Rows.Add(Row)
        Row = Nothing
    End Sub

    Public Sub DeletaArquivo(link_arquivo As String)

        Try

            Dim caminho As String
            Dim usuarioFTP As String
            Dim senhaFTP As String

            ' Mid is one-based, so starting at 12 drops the first 11 characters of the link. The
            ' rest is appended to the FTP base address.
            caminho = Mid(link_arquivo, 12)

            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(New Uri("ftp://ftp.municipio.example/" + caminho)), FtpWebRequest)

            usuarioFTP = ""
            senhaFTP = ""
            ' The user name and password are read from the saved application settings, with a
            ' default, and passed through Decrypt. The same call appears in RenomeiaFolder and
            ' DeletaFolder.
            usuarioFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            senhaFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            request.Credentials = New NetworkCredential(usuarioFTP, senhaFTP)

            request.Method = WebRequestMethods.Ftp.DeleteFile

            ' The request is sent only when GetResponse is called. Any FTP error, including a
            ' missing file, is swallowed by the empty Catch.
            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()

        Catch ex As Exception

        End Try
    End Sub

    Public Sub RenomeiaFolder(link_arquivo As String, novo_exercicio As String)

        Try
            Dim partes As String()
            Dim caminho_full As String 'link_arquivo
            Dim folder_arq As String 'Antigo exercício
            Dim dir As String
            Dim usuario As String
            Dim senha As String
            Dim mesExist As Integer

            ' Rebuilds the full FTP path from the link in the same way as DeletaArquivo.
            caminho_full = "ftp://ftp.municipio.example/" + Mid(link_arquivo, 12)
            partes = Split(caminho_full, "/")

            ' folder_arq is the folder that directly holds the file.
            folder_arq = partes(partes.Length - 2)
            dir = Mid(caminho_full, 1, Len(caminho_full) - Len(partes(partes.Length - 1)) - Len(partes(partes.Length - 2)) - 2)
            usuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            senha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            mesExist = 1

            'RENOMEIA DIRETÓRIO-----------------------------------------------------------

            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(dir), FtpWebRequest)
            Dim networkCredential As NetworkCredential = New NetworkCredential(usuario, senha)
            request.Credentials = networkCredential
            request.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            request.KeepAlive = True

            Using response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)


                Dim streamReader As New System.IO.StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)

                Dim caminhos As String = streamReader.ReadToEnd()

                ' This is a plain substring test on the listing text, so any listing line that
                ' contains the folder name counts as a match.
                If caminhos.Contains(folder_arq) Then

                    request = DirectCast(WebRequest.Create(dir + "/" + folder_arq), FtpWebRequest)
                    request.Credentials = networkCredential

                    request.Method = WebRequestMethods.Ftp.Rename
                    ' RenameTo takes the new name relative to dir, so the folder is renamed in
                    ' place.
                    request.RenameTo = novo_exercicio
                    request.GetResponse().Close()

                End If
                Console.ReadLine()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Public Sub DeletaFolder(link_arquivo As String)

        Try
            Dim partes As String()
            Dim caminho_full As String 'link_arquivo
            Dim folder_arq As String 'Antigo exercício
            Dim dir As String
            Dim usuario As String
            Dim senha As String
            Dim mesExist As Integer

            ' Uses the same path split as RenomeiaFolder: the parent folder of the file is removed
            ' from within dir.
            caminho_full = "ftp://ftp.municipio.example/" + Mid(link_arquivo, 12)
            partes = Split(caminho_full, "/")

            folder_arq = partes(partes.Length - 2)
            dir = Mid(caminho_full, 1, Len(caminho_full) - Len(partes(partes.Length - 1)) - Len(partes(partes.Length - 2)) - 2)
            usuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            senha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            mesExist = 1

            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(dir), FtpWebRequest)
            Dim networkCredential As NetworkCredential = New NetworkCredential(usuario, senha)
            request.Credentials = networkCredential
            request.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            request.KeepAlive = True

            Using response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)


                Dim streamReader As New System.IO.StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)

                Dim caminhos As String = streamReader.ReadToEnd()

                ' The folder is removed only when the listing of dir mentions its name. In the
                ' delete flow this runs after DeletaArquivo, so the file has already been removed.
                If caminhos.Contains(folder_arq) Then

                    request = DirectCast(WebRequest.Create(dir + "/" + folder_arq), FtpWebRequest)
                    request.Credentials = networkCredential

                    request.Method = WebRequestMethods.Ftp.RemoveDirectory

                    ' Any server refusal or network error is swallowed by the empty Catch.
                    request.GetResponse().Close()

                End If
                Console.ReadLine()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Public Sub DeletaRegistroMySql(_id As String, link_arquivo As String, tipo As String)

        Try
            Dim cmd As New MySqlCommand("", conn)
            ' Both the id and the link must match, so a grid row whose link no longer matches the
            ' stored one deletes nothing.
            cmd.CommandText = "DELETE FROM tb_execucao_orc WHERE id = @id AND link_arquivo = @link_arquivo"
            cmd.Parameters.Add("@id", MySqlDbType.Int64).Value = _id
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            cmd.Connection = conn
            ' Opens conn only when it is closed and closes it afterwards, the same pattern used on
            ' conn_internet.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cmd.ExecuteNonQuery()
            conn.Close()
            ' This message is shown here, so DtGrid_CellContentClick adds no confirmation of its
            ' own.
            MessageBox.Show("Arquivo deletado com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the type code as a string, Nothing when there is no row, or the integer 0 on error.
    ''' The return is untyped, so callers get an Object.
    ''' </summary>
    Public Function VerificaTipo(id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT tipo FROM tb_upload WHERE id=@id"
            cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim tipo As String
            tipo = cmd.ExecuteScalar
            conn_internet.Close()
            Return tipo
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' A missing row or an error both give 0, because Nothing converts to 0 in the Integer.
    ''' </summary>
    Public Function VerificaExercicio(id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "Select exercicio FROM tb_upload WHERE id = @id"
            cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim exercicio As Integer
            exercicio = cmd.ExecuteScalar
            conn_internet.Close()
            Return exercicio
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        ' Cancel only clears the filters and does not reload the grid.
        Limpar()
    End Sub
End Class
