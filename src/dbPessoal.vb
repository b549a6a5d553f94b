''' <summary>
''' Uploads personnel files over FTP into company/type/year/month folders and records their links in
''' tb_pessoal. The flag fields steer CriaCaminho, which resets them for each folder tree.
''' </summary>
Public Class dbPessoal
    ''' <summary>
    ''' Set to True by getExercicio once the year folder has been chosen as the next folder.
    ''' CriaCaminho clears it at the start of each call, so every call walks the tree from the type
    ''' folder again.
    ''' </summary>
    Public _sinal_ano As Boolean = False
    ''' <summary>
    ''' Set to True by getMes once the month folder has been chosen as the next folder. While it is
    ''' True, the month step in CriaCaminho is skipped, and the loop ends after that pass.
    ''' </summary>
    Public _sinal_mes As Object = False
    ''' <summary>
    ''' Set to True by getMes when the month is 0. The month step then never asks for another pass,
    ''' so the walk stops after the year folder.
    ''' </summary>
    Public _ignore As Object = False
    ''' <summary>
    ''' FTP URL that CriaCaminho extends by one folder on each pass. It ends as the returned upload
    ''' folder.
    ''' </summary>
    Dim caminho As String
    ''' <summary>
    ''' Full target URL, down to the month folder. getMes compares it with caminho to tell when the
    ''' month folder is the next level.
    ''' </summary>
    Dim caminho_total As String
    Dim _exercicio As String
    ''' <summary>
    ''' Name of the folder that the current pass of CriaCaminho checks for and creates, then appends
    ''' to caminho.
    ''' </summary>
    Dim nova_pasta As String
    ''' <summary>
    ''' Company folder name, taken from tb_empresa.novo_codigo or, if that is empty, from WkCodEmp.
    ''' </summary>
    Dim _NOVO_CODIGO As String

    ''' <summary>
    ''' Resets the form's input fields and progress bar, and puts focus back on the browse button so
    ''' another file can be picked.
    ''' </summary>
    Public Sub Limpar()

        With FrmPessoal
            .ProgressBar1.Value = 0
            .txtCaminho.Clear()
            .txtDescricao.Clear()
            .txtExercicio.Clear()
            .cmbMensal.SelectedIndex = -1
            .btProcurar.Focus()
        End With
    End Sub

    ''' <summary>
    ''' True locks the send and browse buttons on FrmPessoal and shows a wait cursor. Call it again
    ''' with False when the work ends, including after a failure.
    ''' </summary>
    Public Sub Espera(ByVal param As Boolean)

        With FrmPessoal
            If param = True Then
                .btnEnviar.Enabled = False
                .btProcurar.Enabled = False
                .Cursor = Cursors.WaitCursor
            Else
                .btnEnviar.Enabled = True
                .btProcurar.Enabled = True
                .Cursor = Cursors.Arrow
                ' Only the False branch re-enables the whole form and hides the sending label; the
                ' True branch leaves both as they are.
                .Enabled = True
                .enviandoLabel.Visible = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' Walks the FTP tree for a file type: company, then type, then year, then month. On each level
    ''' it lists the folder (NLST) and creates the next folder (MKD) if it is missing, then returns
    ''' the URL of the deepest folder. MonthName accepts only 1 to 13; any other mes raises an error
    ''' here, and the method returns "". MonthName uses the current culture's month name, and
    ''' Replace turns ç into c.
    ''' </summary>
    Public Function CriaCaminho(ByVal tipo As String, ByVal nome_arquivo As String, ByVal exercicio As String, ByVal mes As String)
        Try

            nova_pasta = tipo
            _sinal_ano = False
            _sinal_mes = False
            _ignore = False

            ' Carrega_NovoCodigo returns "" on error and Nothing when no row matches; in VB both
            ' compare equal to "", so either falls back to the raw company code.
            _NOVO_CODIGO = Carrega_NovoCodigo(WkCodEmp)
            If _NOVO_CODIGO = "" Then
                _NOVO_CODIGO = WkCodEmp
            End If

            If tipo = "GDP" Then
                caminho = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO
                _exercicio = exercicio

                caminho_total = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO & "/" & tipo & "/" & exercicio & "/" & Replace(MonthName(mes), "ç", "c")

            End If
            ' The FTP user and password are read from the stored application settings and
            ' decrypted. FTPUPLOAD and DeletaArquivo fetch them the same way.
            Dim user As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senha As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            ' Trace for tipo GDP, year E, month M. Pass 1 lists the company folder, appends /GDP,
            ' and then getExercicio sets nova_pasta to E. Pass 2 appends /E, and getMes sees
            ' caminho & "/M" equal caminho_total, so it sets nova_pasta to M. Pass 3 appends /M,
            ' both steps are skipped, and the loop exits.
            While (True)
                Wait(2)
                ' DoEvents lets the form repaint and respond while the FTP requests block this
                ' thread.
                Application.DoEvents()
                Dim _request As System.Net.FtpWebRequest = System.Net.WebRequest.Create(caminho)
                Dim cred As New System.Net.NetworkCredential(user, senha)
                _request.Credentials = cred
                _request.Method = "NLST"
                _request.KeepAlive = True
                Application.DoEvents()
                Using _response As System.Net.FtpWebResponse = _request.GetResponse()
                    Dim _sr As System.IO.StreamReader = New System.IO.StreamReader(_response.GetResponseStream(), System.Text.Encoding.ASCII)
                    Dim contents As String = _sr.ReadToEnd
                    ' caminho is extended before MKD, so MKD creates the new folder and the next
                    ' pass lists inside it.
                    caminho = caminho & "/" & nova_pasta

                    ' The listing is of the parent folder. If ExisteNaListagem returns False for
                    ' it and the folder name, MKD creates the folder before the walk goes deeper.
                    If Not ExisteNaListagem(contents, nova_pasta) Then
                        _request = System.Net.WebRequest.Create(caminho)
                        _request.Credentials = cred
                        _request.Method = "MKD"
                        _request.GetResponse().Close()
                    End If
                    ' getExercicio always returns True, so the year step runs exactly once, on the
                    ' first pass, and starts a new pass.
                    If _sinal_ano = False Then
                        If (getExercicio(nova_pasta, _exercicio)) = True Then
                            Continue While
                        End If
                    End If
                    ' getMes picks the month only when caminho is one level above caminho_total,
                    ' which is after the year folder has been appended. Otherwise it returns the
                    ' current flag unchanged.
                    If _sinal_mes = False Then
                        If (getMes(nova_pasta, mes, caminho_total, caminho)) = True Then
                            If _sinal_mes = True And _ignore = False Then
                                Continue While
                            End If
                        End If
                    End If

                    Console.ReadLine()
                    Exit While
                End Using
            End While

            ' The URL has no trailing slash; FTPUPLOAD adds "/" and the file name.
            Return caminho
        Catch ex As Exception

            ' Any failure in the lookup, login, listing or MKD ends up here. The flags may stay
            ' partly set until the next call resets them.
            Return ""
        End Try


    End Function

    ''' <summary>
    ''' Ignores the incoming folder name, makes the year the next folder, marks the year step done,
    ''' and always returns True.
    ''' </summary>
    Protected Function getExercicio(ByVal _newFolder, ByVal _year)
        _newFolder = _year
        nova_pasta = _newFolder
        _sinal_ano = True
        Return _sinal_ano
    End Function

    ''' <summary>
    ''' With a nonzero month, the month becomes the next folder only if _allPath equals _path plus
    ''' "/" plus the month name. For example, _path ".../GDP/E" matches _allPath ".../GDP/E/M".
    ''' Month 0 sets _ignore instead. The return value is whatever _sinal_mes holds afterwards.
    ''' </summary>
    Protected Function getMes(ByVal _newFolder, ByVal _month, ByVal _allPath, ByVal _path)
        If _month <> 0 Then
            If _allPath = _path & "/" & Replace(MonthName(_month), "ç", "c") Then
                _newFolder = Replace(MonthName(_month), "ç", "c")
                nova_pasta = _newFolder
                _sinal_mes = True
            End If

        Else
            _ignore = True
        End If
        Return _sinal_mes
    End Function

    ''' <summary>
    ''' Reads tb_empresa.novo_codigo on conn_internet for a company code bound as Int32. It returns
    ''' Nothing when no row matches and "" on any exception, such as a non-numeric code.
    ''' </summary>
    Public Function Carrega_NovoCodigo(ByVal codigo As String) As String

        Try
            Dim _cmd_empresa As New MySql.Data.MySqlClient.MySqlCommand("", conn_internet)
            _cmd_empresa.CommandText = "SELECT novo_codigo FROM tb_empresa WHERE codigo=@codigo"
            _cmd_empresa.Parameters.Add("@codigo", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = codigo
            _cmd_empresa.Connection = conn_internet

            ' The connection is opened only if closed and is closed after the query, so each call
            ' leaves it as it found it when it succeeds.
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim _res As String = _cmd_empresa.ExecuteScalar
            conn_internet.Close()

            Return _res
        Catch
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Returns the id of the tb_pessoal row whose link equals link. A missing row gives Nothing,
    ''' which converts to 0, and any exception also returns 0. The returned id is the same id that
    ''' UpdateMySql takes.
    ''' </summary>
    Public Function VerificaArquivoMySql(ByVal link As String)

        Try
            Dim _cmd_arquivo As New MySql.Data.MySqlClient.MySqlCommand("", conn)
            _cmd_arquivo.CommandText = "SELECT id FROM tb_pessoal WHERE link_arquivo = @link_arquivo"
            _cmd_arquivo.Parameters.Add("@link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = link
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim id_arquivo As Integer = _cmd_arquivo.ExecuteScalar()
            conn.Close()
            Return id_arquivo
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Deletes a file on the FTP server with DELE. Mid is 1-based, so Mid(link_arquivo, 12) keeps
    ''' the link from its 12th character on and joins it to the server root. Errors are swallowed
    ''' without notice.
    ''' </summary>
    Public Sub DeletaArquivo(ByVal link_arquivo As String)

        Try
            Dim v_reqRemover As System.Net.FtpWebRequest = System.Net.FtpWebRequest.Create(New Uri("ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)))

            Dim user As String = ""
            Dim senha As String = ""
            user = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            senha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            v_reqRemover.Credentials = New System.Net.NetworkCredential(user, senha)
            v_reqRemover.Method = "DELE"

            Dim v_remover As System.Net.FtpWebResponse = v_reqRemover.GetResponse()
            v_remover = v_reqRemover.GetResponse()
            v_remover.Close()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uploads the file named in FrmPessoal.txtCaminho to _CAMINHO/NomeArquivo and writes it in
    ''' chunks while moving the progress bar. NomeArquivo only names the target. Returns 1 on
    ''' success and 0 on any exception.
    ''' </summary>
    Public Function FTPUPLOAD(ByVal NomeArquivo As String, ByVal _CAMINHO As String)
        Application.DoEvents()


        Try
            Dim user As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senha As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)


            _CAMINHO = _CAMINHO & "/" & NomeArquivo

            Dim r As System.Net.FtpWebRequest = System.Net.WebRequest.Create(_CAMINHO)

            Application.DoEvents()


            r.Credentials = New System.Net.NetworkCredential(user, senha)
            Application.DoEvents()
            r.KeepAlive = False
            r.UseBinary = True
            r.UsePassive = True
            ' Timeouts are in milliseconds; 999999999 ms is about 11.6 days.
            r.Timeout = 999999999
            r.ReadWriteTimeout = 999999999
            r.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            Application.DoEvents()

            Dim fs As System.IO.FileStream = System.IO.File.OpenRead(FrmPessoal.txtCaminho.Text)
            ' The whole file is loaded into memory before the request stream is opened.
            Dim arquivo_byte() As Byte = System.IO.File.ReadAllBytes(FrmPessoal.txtCaminho.Text)
            fs.Read(arquivo_byte, 0, arquivo_byte.Length)
            fs.Close()
            Application.DoEvents()
            Dim stream As System.IO.Stream = r.GetRequestStream()

            Dim bytes_enviar As Integer
            Dim tamanho_upload As Integer
            ' Chunk size comes from the file length. For more than 1,000,000 bytes, the length's
            ' digits minus the last five, times 1024: 2,345,678 gives "23", so 23,552 bytes.
            ' Lengths with six or more digits up to 1,000,000 use 10240, and shorter ones use
            ' 1024.
            If arquivo_byte.Length > 1000000 Then
                Dim tamanhoTexto As String = arquivo_byte.Length
                Dim inicio As Integer = 1
                Dim fim As Integer = arquivo_byte.Length
                bytes_enviar = Mid(tamanhoTexto, inicio, Len(fim.ToString) - 5) * 1024
            Else
                Dim v_total_string As Integer = arquivo_byte.Length
                If Len(v_total_string.ToString()) > 5 Then
                    bytes_enviar = 10240 '10 KB
                Else
                    bytes_enviar = 1024 '1 KB
                End If
            End If
            Application.DoEvents()
            tamanho_upload = arquivo_byte.Length
            ' Each step writes the smaller of the chunk and the bytes left. For 2,500 bytes in
            ' 1024-byte chunks, i runs 0, 1024 and 2048 and writes 1024, 1024 and 452. When the
            ' length is an exact multiple, the last step writes 0 bytes.
            For i As Integer = 0 To tamanho_upload Step bytes_enviar
                ' The bar is set to the fraction i/length of its Maximum before each write.
                FrmPessoal.ProgressBar1.Value = (CDbl(i) * FrmPessoal.ProgressBar1.Maximum) / arquivo_byte.Length
                'Não ainda precisamos enviar o restando menor que 10KB
                Dim bytes_restantes As Integer = arquivo_byte.Length - i

                If bytes_restantes > bytes_enviar Then
                    'se o total de bytes enviados menor que o total de bytes agora sobrando no arquivo a ser enviado
                    'bytes_restantes irá reduzir o numero de bytes a enviar a partir desta posicao, assim o limite tamanho_upload - bytes enviados
                    bytes_restantes = bytes_enviar
                End If
                stream.Write(arquivo_byte, i, bytes_restantes)
                FrmPessoal.ProgressBar1.Value = FrmPessoal.ProgressBar1.Maximum
                Application.DoEvents()
            Next

            stream.Close()
            Application.DoEvents()
            Return 1
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Inserts one tb_pessoal row. exercicio and mes are bound as Int32, so non-numeric text raises
    ''' an error, and the method returns 0. On success it shows the link in FrmMsgBox modally, so it
    ''' returns 1 only after the user closes that dialog.
    ''' </summary>
    Public Function GravaMySql(ByVal link_arquivo As String, ByVal descricao As String, _
                               ByVal exercicio As String, ByVal mes As String, ByVal tipo_arquivo As String)
        Try
            Dim cmd_arquivo As New MySql.Data.MySqlClient.MySqlCommand("", conn)
            Dim _tabela As String
            _tabela = "tb_pessoal"
            ' Only the table name is joined into the SQL text. Values are bound by parameter name,
            ' so the order of the Add calls need not follow the placeholder order.
            cmd_arquivo.CommandText = "INSERT INTO " & _tabela & " (link_arquivo, tipo, descricao, exercicio, mes) VALUES (?link_arquivo, " & _
                                                                                                                         "?tipo, " & _
                                                                                                                         "?descricao, " & _
                                                                                                                         "?exercicio, " & _
                                                                                                                         "?mes)"

            With cmd_arquivo.Parameters
                .Add("?link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = link_arquivo
                .Add("?descricao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = descricao
                .Add("?exercicio", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = exercicio
                .Add("?mes", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = mes
                .Add("?tipo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = tipo_arquivo
            End With

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cmd_arquivo.ExecuteNonQuery()
            conn.Close()
            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmPessoal.ProgressBar1.Value = 0
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Updates the row with the given id using the same fields and binding as GravaMySql. For tipo
    ''' GDP the row is in tb_pessoal. It also shows the link modally and returns 1, or 0 on any
    ''' exception.
    ''' </summary>
    Public Function UpdateMySql(ByVal id As Integer, ByVal link_arquivo As String, ByVal descricao As String, _
                               ByVal exercicio As String, ByVal mes As String, ByVal tipo_arquivo As String)
        Try
            Dim cmd_arquivo As New MySql.Data.MySqlClient.MySqlCommand("", conn)
            Dim _tabela As String
            If tipo_arquivo = "GDP" Then
                _tabela = "tb_pessoal"
            End If

            cmd_arquivo.CommandText = "UPDATE " & _tabela & " SET link_arquivo=?link_arquivo, " & _
                                      "descricao=?descricao, " & _
                                      "exercicio=?exercicio, " & _
                                      "mes=?mes, " & _
                                      "tipo=?tipo WHERE id=?id"

            With cmd_arquivo.Parameters
                .Add("?id", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = id
                .Add("?link_arquivo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = link_arquivo
                .Add("?descricao", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = descricao
                .Add("?exercicio", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = exercicio
                .Add("?mes", MySql.Data.MySqlClient.MySqlDbType.Int32).Value = mes
                .Add("?tipo", MySql.Data.MySqlClient.MySqlDbType.VarChar).Value = tipo_arquivo
            End With

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cmd_arquivo.ExecuteNonQuery()
            conn.Close()
            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmPessoal.ProgressBar1.Value = 0
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function


End Class
