''' <summary>
''' Handles the upload form: it resets and toggles the form's inputs, fills the information-type
''' list from MySQL, creates a remote FTP folder path for a record, sends the chosen file there in
''' chunks, and saves or updates the record's metadata. Every member works on the form's default
''' instance, FrmUploadTipoInformacao, so the form's current state is shared input. CriaCaminho
''' returns a folder URL of the kind FTPUPLOAD takes as _CAMINHO, and it appends the file name to
''' that URL. Database work uses the shared connections conn and conn_internet, each opened only
''' when closed and closed after its command. Errors are caught and returned as "" or 0 instead of
''' being thrown.
''' </summary>
Public Class dbUploadTipoInformacao

    ''' <summary>
    ''' Shows the form as an MDI child of FrmMenu, centred on the screen.
    ''' </summary>
    Public Sub OpenTypeInformation()
        FrmUploadTipoInformacao.MdiParent = FrmMenu
        FrmUploadTipoInformacao.StartPosition = FormStartPosition.CenterScreen
        FrmUploadTipoInformacao.Show()
    End Sub

    ''' <summary>
    ''' Puts the form back to its starting state and leaves rbTodos as the only checked file/detail
    ''' option. With rbTodos checked, ManageField takes its last branch and enables both the path
    ''' and the detail inputs.
    ''' </summary>
    Public Sub Clear()

        With FrmUploadTipoInformacao

            .btProcurar.Focus()
            .txtCaminho.Clear()
            .txtDescricao.Clear()
            .txtTipoInformacao.Clear()
            .cmbTipoInformacao.SelectedIndex = -1
            .cmbTipoDivulgacao.SelectedIndex = -1
            .rbExercicio.Checked = False
            .txtExercicioInicial.Clear()
            .txtExercicioFinal.Clear()
            .rbData.Checked = False
            .txtDataInicial.Clear()
            .txtDataFinal.Clear()
            .rbArquivo.Checked = False
            .rbDetalhe.Checked = False
            .rbTodos.Checked = True
            .txtDetalhe.Clear()

        End With

    End Sub

    ''' <summary>
    ''' Enables inputs to match the selected option. Detail-only turns off and empties the file path
    ''' and the browse button. File-only turns off and empties the detail box. Any other choice,
    ''' such as rbTodos, turns on both, so no disabled box keeps old text.
    ''' </summary>
    Public Sub ManageField()

        With FrmUploadTipoInformacao

            If .rbDetalhe.Checked Then

                .txtCaminho.Enabled = False
                .txtCaminho.Clear()
                .btProcurar.Enabled = False
                .txtDetalhe.Enabled = True

            ElseIf .rbArquivo.Checked Then

                .txtDetalhe.Enabled = False
                .txtDetalhe.Clear()
                .txtCaminho.Enabled = True
                .btProcurar.Enabled = True

            Else
                .txtDetalhe.Enabled = True
                .txtCaminho.Enabled = True
                .btProcurar.Enabled = True

            End If

        End With

    End Sub

    ''' <summary>
    ''' Binds the information-type combo to all rows of tb_tipo_informacao. It shows descricao and
    ''' keeps id as SelectedValue. Any error is swallowed and leaves the combo as it was.
    ''' </summary>
    Public Sub FeedTypeInformation()

        Try
            ' The data adapter opens conn for Fill when it is closed and closes it again
            ' afterwards, so no explicit Open is needed here.
            Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT id, descricao FROM tb_tipo_informacao", conn)

            Dim ds As New DataSet
            da.Fill(ds)

            With FrmUploadTipoInformacao

                .cmbTipoInformacao.DataSource = ds.Tables(0).DefaultView
                .cmbTipoInformacao.DisplayMember = "descricao"
                .cmbTipoInformacao.ValueMember = "id"

            End With
        Catch es As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reads the company's novo_codigo from tb_empresa through conn_internet. When no row matches,
    ''' ExecuteScalar gives Nothing. Errors give "". In VB, Nothing = "" is True, so CriaCaminho
    ''' falls back to WkCodEmp in both cases.
    ''' </summary>
    Public Function Carrega_NovoCodigo(ByVal codigo As String) As String
        Try
            Dim local As New MySql.Data.MySqlClient.MySqlCommand("", conn_internet)
            local.CommandText = "SELECT novo_codigo FROM tb_empresa WHERE codigo=@codigo"
            local.Parameters.Add("@codigo", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = codigo
            local.Connection = conn_internet

            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim dado As String = local.ExecuteScalar()

            conn_internet.Close()

            Return dado
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Makes sure each folder on the remote path for a record exists, creating missing ones. It
    ''' returns the last folder URL it reached, or "" on any error. Only tipo "TI" sets the base
    ''' URL. The period folder comes from the form's radio buttons, not from the date or year
    ''' arguments.
    ''' </summary>
    Public Function CriaCaminho(ByVal tipo As String, ByVal tipo_informacao As String, ByVal tipo_divulgacao As String, ByVal exercicio_inicial As String, ByVal exercicio_final As String, ByVal data_inicial As String, ByVal data_final As String, ByVal nome_arquivo As String, ByVal detalhe As String)

        Dim diretorio1 As String
        Dim diretorio As String
        Dim diretorio2 As String
        Dim diretorio3 As String
        Dim _total As String
        Dim diretorio4 As String

        Try

            diretorio2 = tipo

            ' Uses the company's new code as the top folder when one is stored, otherwise the
            ' current code WkCodEmp.
            Dim novoCodigo As String = Carrega_NovoCodigo(WkCodEmp)
            If novoCodigo = "" Then
                novoCodigo = WkCodEmp
            End If

            ' Maps the information-type id to its folder name. Any id other than "1", "2" or "3"
            ' leaves diretorio4 unset.
            If tipo_informacao = "1" Then
                diretorio4 = "Contratos"
            ElseIf tipo_informacao = "2" Then
                diretorio4 = "Licitacoes"
            ElseIf tipo_informacao = "3" Then
                diretorio4 = "Editais"
            End If

            ' diretorio1 starts at the company folder and grows as the loop runs. diretorio holds
            ' the full target path the loop stops at.
            If tipo = "TI" Then 'INFORMAÇÃO NORMAL
                diretorio1 = "ftp://ftp.municipio.example/municipio.example/transparencia/" & novoCodigo
                With FrmUploadTipoInformacao
                    If .rbExercicio.Checked Then
                        diretorio3 = exercicio_inicial & " - " & exercicio_final
                        diretorio = "ftp://ftp.municipio.example/municipio.example/transparencia/" & novoCodigo & "/" & tipo & "/" & diretorio4 & "/" & diretorio3
                    ElseIf .rbData.Checked Then
                        ' Rebuilds a dd/mm/yyyy text with dots, because a "/" would split the
                        ' folder name. For example, "05/03/2021" gives "05", "03" and "2021",
                        ' which become "05.03.2021".
                        Dim Dia1 As String = Mid(.txtDataInicial.Text, 1, 2)
                        Dim Mes1 As String = Mid(.txtDataInicial.Text, 4, 2)
                        Dim Ano1 As String = Mid(.txtDataInicial.Text, 7, 4)
                        Dim _total1 = Dia1 & "." & Mes1 & "." & Ano1

                        Dim Dia2 As String = Mid(.txtDataFinal.Text, 1, 2)
                        Dim Mes2 As String = Mid(.txtDataFinal.Text, 4, 2)
                        Dim Ano2 As String = Mid(.txtDataFinal.Text, 7, 4)
                        Dim _total2 = Dia2 & "." & Mes2 & "." & Ano2

                        ' For example, the period folder becomes "05.03.2021 - 31.12.2021".
                        _total = _total1 & " - " & _total2
                        diretorio = "ftp://ftp.municipio.example/municipio.example/transparencia/" & novoCodigo & "/" & tipo & "/" & diretorio4 & "/" & _total
                    End If
                End With
            End If

            Application.DoEvents()

            ' The FTP user name and password come from the application's saved settings through
            ' GetSetting and are passed through Decrypt. The given default is used when the
            ' setting is missing.
            Dim usuarioftp = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senhaftp = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            ' Walks the target path one folder per pass, starting at the company folder. Each
            ' pass lists the current folder and creates the next segment if it is missing. It
            ' stops when the built path equals diretorio exactly, or at the information-type
            ' folder when no period option is checked. For novoCodigo "15",
            ' tipo_informacao "1" and years 2019 to 2020, the passes add "TI", then
            ' "Contratos", then "2019 - 2020".
            Do

                Application.DoEvents()

                ' Each pass starts a fresh request that lists the names in the current folder.
                Dim ftpRequest As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create(diretorio1), Net.FtpWebRequest)
                Dim credentials1 As New Net.NetworkCredential(usuarioftp, senhaftp)
                ftpRequest.Credentials = credentials1

                ftpRequest.Method = Net.WebRequestMethods.Ftp.ListDirectory
                ftpRequest.KeepAlive = True

                Application.DoEvents()

                Using FtpFileResp As Net.FtpWebResponse = CType(ftpRequest.GetResponse, Net.FtpWebResponse)

                    Dim sr As New IO.StreamReader(FtpFileResp.GetResponseStream, System.Text.Encoding.ASCII)
                    Dim listagem As String = sr.ReadToEnd
                    Application.DoEvents()

                    ' The next segment is created with MakeDirectory only when ExisteNaListagem
                    ' does not find it in the listing.
                    If Not ExisteNaListagem(listagem, diretorio2) Then

                        ftpRequest = Net.FtpWebRequest.Create(diretorio1 & "/" & diretorio2)
                        ftpRequest.Credentials = credentials1
                        ftpRequest.Method = Net.WebRequestMethods.Ftp.MakeDirectory
                        ' Closing the response ends the MakeDirectory request. If the server
                        ' refuses, the exception goes to the outer Catch and the method returns
                        ' "".
                        ftpRequest.GetResponse().Close()

                    End If

                    ' The segment is added to the path whether it was found or just created.
                    diretorio1 = diretorio1 & "/" & diretorio2

                    If diretorio <> diretorio1 Then 'Caso Diretório 1 Seja diferente dos outros criados volte e faça o mesmo
                        ' Mid from Len - 1 returns the last two characters. A path ending in "/TI"
                        ' was therefore just completed, so the next pass handles the
                        ' information-type folder.
                        If Mid(diretorio1, Len(diretorio1) - 1) = "TI" Then  'SE FOR TI VERIFICA SE DIRETÓRIO TIPO_INFORMAÇÃO EXISTE
                            diretorio2 = diretorio4

                        Else 'SE NÃO FOR TI, VERIFICA SE DIR EXERCÍCIO OU DATA EXISTE

                            ' The information-type folder has now been added, so the next segment
                            ' is the period folder chosen on the form.
                            If FrmUploadTipoInformacao.rbExercicio.Checked Then
                                diretorio2 = diretorio3
                            ElseIf FrmUploadTipoInformacao.rbData.Checked Then
                                diretorio2 = _total
                            Else
                                ' With neither option checked there is no period folder: the
                                ' walk ends at the information-type folder.
                                Exit Do
                            End If

                        End If
                    Else
                        Console.ReadLine()
                        Exit Do
                    End If
                End Using
            Loop

            Application.DoEvents()

            ' When a period option is checked, this equals diretorio. Otherwise it stops at the
            ' information-type folder.
            Return diretorio1

        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Inserts one row into tb_upload_informacao, storing each empty argument as NULL. It then
    ''' shows the link or a success message and resets the progress bar. It returns 1 on success and
    ''' 0 on any error.
    ''' </summary>
    Public Function GravaMySql(ByVal tipo_informacao As String, ByVal tipo_divulgacao As String, ByVal exercicio_inicial As String, ByVal exercicio_final As String, ByVal data_inicial As String, ByVal data_final As String, ByVal descricao As String, ByVal detalhe_adicional As String, ByVal link_arquivo As String, ByVal tipo_arquivo As String)
        Try

            Dim local As New MySql.Data.MySqlClient.MySqlCommand("", conn)

            local.CommandText = "INSERT INTO tb_upload_informacao (tipo_informacao, tipo_divulgacao, exercicio_inicial, exercicio_final, data_inicial, data_final, descricao, detalhe_adicional, link_arquivo) VALUES (@tipo_informacao, @tipo_divulgacao, @exercicio_inicial, @exercicio_final, @data_inicial, @data_final, @descricao, @detalhe_adicional, @link_arquivo)"

            With local.Parameters

                If tipo_informacao = "" Then
                    .Add("@tipo_informacao", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = DBNull.Value
                Else
                    .Add("@tipo_informacao", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = tipo_informacao
                End If
                If tipo_divulgacao = "" Then
                    .Add("@tipo_divulgacao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    ' Turns combo texts into codes: "1 - Resumido" becomes 1 and "2 - Detalhado"
                    ' becomes 2. Assigning these numbers to the String parameter stores "1" or
                    ' "2". Any other text is sent unchanged.
                    If tipo_divulgacao = "1 - Resumido" Then
                        tipo_divulgacao = 1
                    ElseIf tipo_divulgacao = "2 - Detalhado" Then
                        tipo_divulgacao = 2
                    End If

                    .Add("@tipo_divulgacao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = tipo_divulgacao
                End If
                If exercicio_inicial = "" Then
                    .Add("@exercicio_inicial", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    .Add("@exercicio_inicial", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = exercicio_inicial
                End If
                If exercicio_final = "" Then
                    .Add("@exercicio_final", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    .Add("@exercicio_final", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = exercicio_final
                End If

                ' The date boxes hold the placeholder text "Inicial" or "Final" when no date was
                ' typed. The check reads the form, not the argument, then empties the box and the
                ' argument so the column gets NULL.
                If FrmUploadTipoInformacao.txtDataInicial.Text = "Inicial" Then
                    FrmUploadTipoInformacao.txtDataInicial.Clear()
                    data_inicial = FrmUploadTipoInformacao.txtDataInicial.Text
                End If
                If data_inicial = "" Then
                    .Add("@data_inicial", MySql.Data.MySqlClient.MySqlDbType.Date).Value = DBNull.Value
                Else
                    .Add("@data_inicial", MySql.Data.MySqlClient.MySqlDbType.Date).Value = data_inicial
                End If
                If FrmUploadTipoInformacao.txtDataFinal.Text = "Final" Then
                    FrmUploadTipoInformacao.txtDataFinal.Clear()
                    data_final = FrmUploadTipoInformacao.txtDataFinal.Text
                End If
                If data_final = "" Then
                    .Add("@data_final", MySql.Data.MySqlClient.MySqlDbType.Date).Value = DBNull.Value
                Else
                    .Add("@data_final", MySql.Data.MySqlClient.MySqlDbType.Date).Value = data_final
                End If
                If descricao = "" Then
                    .Add("@descricao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    .Add("@descricao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = descricao
                End If
                If detalhe_adicional = "" Then
                    .Add("@detalhe_adicional", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    .Add("@detalhe_adicional", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = detalhe_adicional
                End If
                If link_arquivo = "" Then
                    .Add("@link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    .Add("@link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = link_arquivo
                End If
            End With

            ' Opens conn only when it is closed, so an already open shared connection is reused.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Dim success = local.ExecuteNonQuery()

            conn.Close()

            ' A link of "N/A" gets the plain success message. Any other link is shown in FrmMsgBox
            ' so the user can see where the file went.
            If link_arquivo <> "N/A" Then

                FrmMsgBox.lblLink.Text = link_arquivo
                FrmMsgBox.ShowDialog()
                FrmUploadTipoInformacao.ProgressBar1.Value = 0
            Else
                MessageBox.Show("Cadastro realizado com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                FrmUploadTipoInformacao.ProgressBar1.Value = 0
            End If

            Return 1

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Returns the id of a row whose link_arquivo matches, so callers can tell whether a link is
    ''' already stored. With no match, ExecuteScalar gives Nothing, which converts to 0. Errors also
    ''' return 0.
    ''' </summary>
    Public Function VerificaArquivoMySql(ByVal link As String)
        Try

            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("", conn)

            cmd.CommandText = "SELECT id FROM tb_upload_informacao WHERE link_arquivo = @link_arquivo"
            cmd.Parameters.Add("@link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = link

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim resultado As Integer = cmd.ExecuteScalar()
            conn_internet.Close()

            Return resultado

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Reads link_arquivo by id from a budget table. The table is chosen from the shared
    ''' TipoArquivo, not from the tipo argument: PPA, LDO or LOA use tb_planejamento_orc, and
    ''' anything else uses tb_execucao_orc. A missing row returns Nothing and an error returns 0.
    ''' </summary>
    Public Function VerificaLink(ByVal id As String, ByVal tipo As String)
        Try
            Dim tabela As String

            If TipoArquivo = "PPA" Or TipoArquivo = "LDO" Or TipoArquivo = "LOA" Then
                tabela = "tb_planejamento_orc"
            Else
                tabela = "tb_execucao_orc"
            End If

            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT link_arquivo FROM " & tabela & " WHERE id = @id", conn)
            cmd.Parameters.Add("@id", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = id
            cmd.Connection = conn

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim resultado As String = cmd.ExecuteScalar()
            conn.Close()

            Return resultado
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Updates one budget row by id. PPA, LDO and LOA go to tb_planejamento_orc with column
    ''' exercicio1. Any other type goes to tb_execucao_orc with column mes. Either way the value
    ''' comes from exercicio1, where "" or "0" is stored as NULL. It then shows the link and resets
    ''' FrmUpload's progress bar, which is a different form.
    ''' </summary>
    Public Function UpdateMySql(ByVal exercicio As String, ByVal exercicio1 As String, ByVal descricao As String, ByVal link_arquivo As String, ByVal id As Integer, ByVal tipo_arquivo As String)

        Try

            Dim local As New MySql.Data.MySqlClient.MySqlCommand("", conn)

            Dim tabela As String
            Dim mesexercicio As Object

            If tipo_arquivo = "PPA" Or tipo_arquivo = "LDO" Or tipo_arquivo = "LOA" Then
                tabela = "tb_planejamento_orc"
                mesexercicio = "exercicio1"
            Else
                tabela = "tb_execucao_orc"
                mesexercicio = "mes"
            End If

            ' The table and column names are joined into the SQL text, but each comes from one of
            ' the two fixed literals above. All values are sent as parameters.
            local.CommandText = "update " & tabela & " set tipo = @tipo, exercicio = @exercicio, " & mesexercicio & " = @exercicio1, descricao = @descricao, link_arquivo = @link_arquivo where id = @id"

            With local.Parameters
                .Add("@id", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = id
                .Add("@tipo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = tipo_arquivo
                .Add("@exercicio", MySql.Data.MySqlClient.MySqlDbType.Int16).Value = exercicio
                If exercicio1 = "" Or exercicio1 = "0" Then
                    .Add("@exercicio1", MySql.Data.MySqlClient.MySqlDbType.Int16).Value = DBNull.Value
                Else
                    .Add("@exercicio1", MySql.Data.MySqlClient.MySqlDbType.Int16).Value = exercicio1
                End If
                .Add("@descricao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = descricao
                .Add("@link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = link_arquivo

            End With

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Dim success = local.ExecuteNonQuery()

            conn.Close()

            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmUpload.ProgressBar1.Value = 0

            Return 1

        Catch ex As Exception

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Sends the file named in the form's path box to _CAMINHO/NomeArquivo as a binary,
    ''' passive-mode upload. The remote name comes from NomeArquivo, not from the local file name.
    ''' It returns 1 on success and 0 on any error.
    ''' </summary>
    Public Function FTPUPLOAD(ByVal NomeArquivo As String, ByVal _CAMINHO As String)

        Application.DoEvents()

        Try

            Dim usuarioftp = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senhaftp = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            _CAMINHO = _CAMINHO & "/" & NomeArquivo
            Dim FTP As Net.FtpWebRequest = Net.FtpWebRequest.Create(_CAMINHO)

            Application.DoEvents()

            FTP.Credentials = New System.Net.NetworkCredential(usuarioftp, senhaftp)

            Application.DoEvents()

            FTP.KeepAlive = False
            FTP.UseBinary = True
            FTP.UsePassive = True
            ' Both timeouts are in milliseconds, so 999999999 is about 11.6 days.
            FTP.Timeout = 999999999
            FTP.ReadWriteTimeout = 999999999

            FTP.Method = System.Net.WebRequestMethods.Ftp.UploadFile

            Application.DoEvents()

            ' APLICA OS BYTES A SEREM UPADOS
            Dim FileSt As System.IO.FileStream = System.IO.File.OpenRead(FrmUploadTipoInformacao.txtCaminho.Text)
            Dim FileArray() As Byte = System.IO.File.ReadAllBytes(FrmUploadTipoInformacao.txtCaminho.Text)
            FileSt.Read(FileArray, 0, FileArray.Length)
            FileSt.Close()

            Application.DoEvents()

            ' ENVIA OS DADOS PARA O FTP
            Dim send As IO.Stream = FTP.GetRequestStream()

            Dim length As Integer
            Dim sendLength As Integer

            ' Picks the write size. Above 1,000,000 bytes, the leading digits of the size, minus
            ' its last five, are multiplied by 1024. For example, 2,500,000 gives "25" and 25 ×
            ' 1024 = 25,600 bytes. From 100,000 to 1,000,000 bytes it uses 10,240, and below that
            ' 1,024.
            If FileArray.Length > 1000000 Then

                Dim tamanhoTexto As String = FileArray.Length
                length = CDbl(Mid(tamanhoTexto, 1, Len(FileArray.Length.ToString()) - 5)) * 1024

            Else

                sendLength = FileArray.Length
                If Len(sendLength.ToString()) > 5 Then
                    length = 10240
                Else
                    length = 1024
                End If
            End If

            Application.DoEvents()

            sendLength = FileArray.Length

            ' Each pass writes the smaller of the chunk size and the bytes left. For example,
            ' 2,500 bytes with 1,024-byte chunks writes 1,024, 1,024 and 452 bytes. A pass that
            ' lands exactly on the end writes zero bytes, which Stream.Write allows.
            For i As Integer = 0 To sendLength Step length

                ' Scales the offset reached to the bar's Maximum. For example, offset 1,024 of
                ' 2,048 bytes with Maximum 100 gives 50.
                FrmUploadTipoInformacao.ProgressBar1.Value = CInt((CDbl(i) * FrmUploadTipoInformacao.ProgressBar1.Maximum) / FileArray.Length)

                Dim len As Integer = FileArray.Length - i

                If len > length Then
                    len = length
                End If

                send.Write(FileArray, i, len)
                FrmUploadTipoInformacao.ProgressBar1.Value = FrmUploadTipoInformacao.ProgressBar1.Maximum

                Application.DoEvents()

            Next

            ' Closing the request stream finishes the transfer. The server's response is not read.
            send.Close()

            Application.DoEvents()

            Return 1

        Catch ex As Exception

            Return 0

        End Try

    End Function

    ''' <summary>
    ''' Wait(True) disables sending and browsing and shows the wait cursor. Wait(False) turns both
    ''' buttons back on and restores the arrow cursor. The browse button comes back on even when
    ''' ManageField had turned it off.
    ''' </summary>
    Public Sub Wait(ByVal param As Boolean)
        With FrmUploadTipoInformacao
            If param = True Then
                .btnEnviar.Enabled = False
                .btProcurar.Enabled = False
                .Cursor = Cursors.WaitCursor
            Else
                .btnEnviar.Enabled = True
                .btProcurar.Enabled = True
                .Cursor = Cursors.Arrow
            End If
        End With
    End Sub

End Class
