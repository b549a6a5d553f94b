Imports MySql.Data.MySqlClient
Imports System.Data.Odbc
Imports System.Net
Imports System.IO
Imports System.Net.FtpWebRequest
Imports Stimulsoft.Report
Imports System.Security.Cryptography

Public Class dbUpload
    ''' <summary>
    ''' Flags steering the folder-creation loop in CriaCaminho: _sinal_ano becomes True once the
    ''' year folder is queued, _sinal_mes once the month folder is queued, and _ignore when the
    ''' month is 0. CriaCaminho resets all three on entry.
    ''' </summary>
    Public _sinal_ano As Boolean = False
    Public _sinal_mes = False
    Public _ignore = False
    ''' <summary>
    ''' caminho starts as the company root URL and gains one folder segment per listing pass in
    ''' CriaCaminho. caminho_total is the full target path and is used only to decide whether a
    ''' month folder is still needed.
    ''' </summary>
    Private caminho As String
    Private caminho_total As String
    Private _exercicio As String
    ''' <summary>
    ''' Name of the next folder to check or create: first the file type, then the year, then
    ''' possibly the month.
    ''' </summary>
    Private nova_pasta As String
    Private _NOVO_CODIGO As String


    ''' <summary>
    ''' Resets the upload form's inputs and progress bar, and puts focus back on the browse button
    ''' for the next file.
    ''' </summary>
    Sub Limpar()
        With FrmUpload
            .ProgressBar1.Value = 0
            .txtCaminho.Clear()
            .txtDescricao.Clear()
            .txtExercicio1.Clear()
            .txtExercicio.Clear()
            .cmbMensal.SelectedIndex = -1
            .btProcurar.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Inserts one document row into the table named by the shared _table value. Returns 1 on
    ''' success, or 0 after showing the error. For tb_execucao_orc the exercicio1 argument fills the
    ''' mes column; for any other table it fills exercicio1. On success the link is shown in
    ''' FrmMsgBox and the progress bar is cleared.
    ''' </summary>
    Function GravaMySql(ByVal exercicio As String, exercicio1 As String, ByVal descricao As String, ByVal link_arquivo As String, ByVal tipo_arquivo As String)
        Try
            Dim cm As New MySqlCommand("", conn)
            If _table = "tb_execucao_orc" Then
                cm.CommandText = "INSERT INTO " & _table & " (tipo ,exercicio ,mes ,descricao ,link_arquivo) VALUES (@tipo , @exercicio , @mes , @descricao , @link_arquivo)"
            Else
                cm.CommandText = "INSERT INTO " & _table & " (tipo ,exercicio ,exercicio1 ,descricao ,link_arquivo) VALUES (@tipo , @exercicio , @exercicio1 , @descricao , @link_arquivo)"
            End If
            If _table = "tb_execucao_orc" Then
                With cm.Parameters
                    .Add("@tipo", MySqlDbType.VarChar).Value = tipo_arquivo
                    .Add("@exercicio", MySqlDbType.Int32).Value = exercicio
                    .Add("@mes", MySqlDbType.Int32).Value = exercicio1
                    .Add("@descricao", MySqlDbType.VarChar).Value = descricao
                    .Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
                End With
            Else
                With cm.Parameters
                    .Add("@tipo", MySqlDbType.VarChar).Value = tipo_arquivo
                    .Add("@exercicio", MySqlDbType.Int32).Value = exercicio
                    ' An empty or "0" second year is stored as NULL, so single-year documents
                    ' leave that column unset.
                    If exercicio1 = "" Or exercicio1 = "0" Then
                        .Add("@exercicio1", MySqlDbType.Int32).Value = DBNull.Value
                    Else
                        .Add("@exercicio1", MySqlDbType.Int32).Value = exercicio1
                    End If
                    .Add("@descricao", MySqlDbType.VarChar).Value = descricao
                    .Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
                End With
            End If
            ' The shared connection is opened only when it is closed, and it is closed again right
            ' after the command, so each call leaves it closed.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cm.ExecuteNonQuery()
            conn.Close()
            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmUpload.ProgressBar1.Value = 0
            Return (1)
        Catch ex As Exception
            MsgBox("erro: " & ex.Message)
            Return (0)
        End Try
    End Function
    ''' <summary>
    ''' Looks up the id of the row in _table whose link_arquivo equals the given link. When no row
    ''' matches, ExecuteScalar yields Nothing, which becomes 0 in the Integer. Errors also return 0,
    ''' so a nonzero result means the link is already recorded.
    ''' </summary>
    Function VerificaArquivoMySql(ByVal link As String)
        Try
            Dim cm As New MySqlCommand("", conn)
            Dim resposta As Integer
            cm.CommandText = "SELECT id FROM " & _table & " WHERE link_arquivo = @link_arquivo"
            With cm.Parameters
                .Add("@link_arquivo", MySqlDbType.VarChar).Value = link
            End With
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            resposta = cm.ExecuteScalar
            conn.Close()
            Return (resposta)
        Catch ex As Exception
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' Returns the stored link for a row id. The table comes from the shared TipoArquivo value, not
    ''' from the tipo argument: PPA, LDO and LOA read tb_planejamento_orc, and every other type
    ''' reads tb_execucao_orc. Any error returns 0 instead of a string.
    ''' </summary>
    Function VerificaLink(ByVal id As String, ByVal tipo As String)
        Try
            Dim tabela As String
            If TipoArquivo = "PPA" Or TipoArquivo = "LDO" Or TipoArquivo = "LOA" Then
                tabela = "tb_planejamento_orc"
            Else
                tabela = "tb_execucao_orc"
            End If
            Dim cm As New MySqlCommand("SELECT link_arquivo FROM " & tabela & " WHERE id = @id", conn)

            cm.Parameters.Add("@id", MySqlDbType.VarChar).Value = id
            cm.Connection = conn
            Dim resposta As String
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            resposta = cm.ExecuteScalar
            conn.Close()
            Return (resposta)
        Catch ex As Exception
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' With True, disables the send and browse buttons and shows the wait cursor while work runs.
    ''' With False, restores them, re-enables the form and hides the sending label.
    ''' </summary>
    Sub Espera(ByVal param As Boolean)
        With FrmUpload
            If param = True Then
                .btnEnviar.Enabled = False
                .btProcurar.Enabled = False
                .Cursor = Cursors.WaitCursor
            Else
                .btnEnviar.Enabled = True
                .btProcurar.Enabled = True
                .Cursor = Cursors.Arrow
                .Enabled = True
                .enviandoLabel.Visible = False
            End If
        End With
    End Sub
    Function UpdateMySql(ByVal exercicio As String, exercicio1 As String, ByVal descricao As String, ByVal link_arquivo As String, ByVal id As Integer, ByVal tipo_arquivo As String)
        Try
            Dim cm As New MySqlCommand("", conn)
            Dim tabela As String
            Dim mes As String
            If tipo_arquivo = "PPA" Or tipo_arquivo = "LDO" Or tipo_arquivo = "LOA" Then
                tabela = "tb_planejamento_orc"
                mes = "exercicio1"
            Else
                tabela = "tb_execucao_orc"
                mes = "mes"
            End If
            ' Table and column names are concatenated from the two fixed choices above; all values
            ' go in as parameters.
            cm.CommandText = "update " & tabela & " set tipo = @tipo, exercicio = @exercicio, " & mes & " = @exercicio1, descricao = @descricao, link_arquivo = @link_arquivo where id = @id"
            With cm.Parameters
                .Add("@id", MySqlDbType.Int32).Value = id
                .Add("@tipo", MySqlDbType.VarChar).Value = tipo_arquivo
                .Add("@exercicio", MySqlDbType.Int16).Value = exercicio
                If exercicio1 = "" Or exercicio1 = "0" Then
                    .Add("@exercicio1", MySqlDbType.Int16).Value = DBNull.Value
                Else
                    .Add("@exercicio1", MySqlDbType.Int16).Value = exercicio1
                End If
                .Add("@descricao", MySqlDbType.VarChar).Value = descricao
                .Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            End With
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cm.ExecuteNonQuery()
            conn.Close()
            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmUpload.ProgressBar1.Value = 0
            Return (1)
        Catch ex As Exception
            Return (0)
        End Try
    End Function

    ''' <summary>
    ''' Uploads the file chosen in FrmUpload.txtCaminho to _CAMINHO/NomeArquivo over FTP, in binary
    ''' passive mode and in chunks, updating the progress bar as it goes. Returns 1 on success, or 0
    ''' on any error. NomeArquivo names only the remote file; the local path comes from the form.
    ''' The Application.DoEvents calls keep the form responsive during the synchronous transfer.
    ''' </summary>
    Function FTPUPLOAD(ByVal NomeArquivo As String, ByVal _CAMINHO As String)
        Application.DoEvents()
        Try
            ' The FTP user and password are read from stored application settings, with a built-in
            ' default, and decrypted before use; CriaCaminho reads them the same way.
            Dim usuario As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senha As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            _CAMINHO = _CAMINHO & "/" & NomeArquivo
            Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(_CAMINHO), System.Net.FtpWebRequest)
            Application.DoEvents()
            request.Credentials = New System.Net.NetworkCredential(usuario, senha)
            Application.DoEvents()
            request.KeepAlive = False
            request.UseBinary = True
            request.UsePassive = True
            ' Both timeouts are in milliseconds; 999999999 ms is roughly 11.6 days, so long
            ' transfers are not cut off.
            request.Timeout = 999999999
            request.ReadWriteTimeout = 999999999
            request.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            Application.DoEvents()
            Dim fs As FileStream = File.OpenRead(FrmUpload.txtCaminho.Text)
            Dim buffer As Byte() = File.ReadAllBytes(FrmUpload.txtCaminho.Text)
            fs.Read(buffer, 0, buffer.Length)
            fs.Close()
            Application.DoEvents()
            Dim requestStream As Stream = request.GetRequestStream()
            Dim qtdeBytes As Integer
            Dim tamArquivo As Integer
            Dim tam As Integer
            ' Chunk size grows with file size. Above 1,000,000 bytes it is the leading digits left
            ' after dropping the last five, times 1024: a 2,345,678-byte file gives "23", and 23 ×
            ' 1024 = 23,552 bytes. Files of 100,000 to 1,000,000 bytes use 10,240; smaller files
            ' use 1,024.
            If buffer.Length > 1000000 Then
                Dim tamanhoTexto As String = buffer.Length
                tamArquivo = buffer.Length
                qtdeBytes = Mid(tamanhoTexto, 1, Len(tamArquivo.ToString) - 5) * 1024
            Else
                tamArquivo = buffer.Length
                If Len(tamArquivo.ToString) > 5 Then
                    qtdeBytes = 1024 * 10
                Else
                    qtdeBytes = 1024
                End If
            End If
            Application.DoEvents()
            tamArquivo = buffer.Length
            ' Each pass writes up to qtdeBytes bytes from offset i, and the final pass takes the
            ' remainder: 2,500 bytes at 1,024 give writes of 1,024, 1,024 and 452. When the length
            ' is an exact multiple, the last pass has i equal to the length and writes zero bytes.
            For i = 0 To tamArquivo Step qtdeBytes
                ' Progress is offset over length, scaled to the bar's Maximum. With Maximum 100,
                ' offset 1,024 of 2,500 gives 40.96, which rounds to 41 on assignment.
                FrmUpload.ProgressBar1.Value = CDbl(i) * FrmUpload.ProgressBar1.Maximum / buffer.Length
                tam = buffer.Length - i
                If tam > qtdeBytes Then
                    tam = qtdeBytes
                End If
                requestStream.Write(buffer, i, tam)
                FrmUpload.ProgressBar1.Value = FrmUpload.ProgressBar1.Maximum
                Application.DoEvents()
            Next
            requestStream.Close()
            Application.DoEvents()
            Return (1)
        Catch ex As Exception
            Return (0)
        End Try
    End Function


    ''' <summary>
    ''' Reads novo_codigo for a company code from tb_empresa over the separate conn_internet
    ''' connection. Returns Nothing when no row matches and "" on error; CriaCaminho treats both as
    ''' empty and falls back to the raw code.
    ''' </summary>
    Function Carrega_NovoCodigo(ByVal codigo As String) As String
        Try
            Dim cm As New MySqlCommand("", conn_internet)
            cm.CommandText = "SELECT novo_codigo FROM tb_empresa WHERE codigo=@codigo"
            cm.Parameters.Add("@codigo", MySqlDbType.Int32).Value = codigo
            cm.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim resposta As String = cm.ExecuteScalar
            conn_internet.Close()
            Return resposta
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the remote folder tree for a document exists and returns its URL, or "" after
    ''' showing an error. Each pass of the CREATEFOLDER loop lists the current folder, appends
    ''' nova_pasta and creates it when ExisteNaListagem does not find it in the listing. The first
    ''' pass handles the type folder and the second the year folder. For non-planning types, a third
    ''' pass handles the month folder.
    ''' </summary>
    Function CriaCaminho(ByVal tipo As String, ByVal nome_arquivo As String, ByVal exercicio As String, ByVal exercicio1 As String, ByVal mes As String)
        Try
            nova_pasta = tipo
            _sinal_ano = False
            _sinal_mes = False
            _ignore = False
            _NOVO_CODIGO = Carrega_NovoCodigo(WkCodEmp)
            If _NOVO_CODIGO = "" Then
                _NOVO_CODIGO = WkCodEmp
            End If
            ' PPA covers a range, so its year folder joins both years: "2022" and "2025" give
            ' "2022 - 2025". LDO and LOA use a single year. Other types add a month folder named
            ' by MonthName with any ç replaced by c, so a name such as "março" becomes "marco".
            If tipo = "PPA" Then
                caminho = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO
                _exercicio = exercicio & " - " & exercicio1
                caminho_total = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO & "/" & tipo & "/" & _exercicio
            ElseIf (tipo = "LDO") Or (tipo = "LOA") Then
                caminho = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO
                _exercicio = exercicio
                caminho_total = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO & "/" & tipo & "/" & exercicio
            Else
                caminho = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO
                _exercicio = exercicio
                caminho_total = "ftp://ftp.municipio.example/municipio.example/transparencia/" & _NOVO_CODIGO & "/" & tipo & "/" & exercicio & "/" & Replace(MonthName(mes), "ç", "c")
            End If
            Dim usuario As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senha As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
CREATEFOLDER:
            Wait(2)
            Dim req As FtpWebRequest = DirectCast(WebRequest.Create(caminho), FtpWebRequest)
            Dim login As NetworkCredential = New NetworkCredential(usuario, senha)
            req.Credentials = login
            req.Method = WebRequestMethods.Ftp.ListDirectory
            req.KeepAlive = True

            Using response As FtpWebResponse = DirectCast(req.GetResponse(), FtpWebResponse)
                Dim responseStream As StreamReader = New StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)
                Dim directories As String = responseStream.ReadToEnd()

                caminho = caminho & "/" & nova_pasta
                If Not ExisteNaListagem(directories, nova_pasta) Then
                    req = DirectCast(WebRequest.Create(caminho), FtpWebRequest)
                    req.Credentials = login
                    req.Method = WebRequestMethods.Ftp.MakeDirectory
                    req.GetResponse().Close()
                End If

                ' The first pass always jumps back after switching nova_pasta to the year. So
                ' getMes is first reached on the second pass, when caminho already ends with the
                ' year.
                If _sinal_ano = False Then
                    If getExercicio(nova_pasta, _exercicio) = True Then GoTo CREATEFOLDER
                End If

                ' getMes queues a month only when caminho plus the month name equals
                ' caminho_total, which holds only for non-planning types. For PPA, LDO and LOA the
                ' flag stays False and the loop stops at the year folder. For a planning type with
                ' mes 0, _ignore is set instead.
                If _sinal_mes = False Then
                    If getMes(nova_pasta, mes, caminho_total, caminho) = True Then
                        If _sinal_mes = True And _ignore = False Then GoTo CREATEFOLDER
                    End If
                End If
            End Using
            Console.ReadLine()
            Return caminho
        Catch ex As Exception
            MsgBox(ex.Message)
            Application.DoEvents()
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Switches the next folder to the year text and records that the year step has been taken. The
    ''' assignment to the by-value _newFolder does not reach the caller. Always returns True.
    ''' </summary>
    Protected Function getExercicio(ByVal _newFolder, ByVal _year)
        _newFolder = _year
        nova_pasta = _newFolder
        _sinal_ano = True
        Return _sinal_ano
    End Function
    ''' <summary>
    ''' Returns True only when it has queued the month as the next folder, which happens when
    ''' _allPath equals _path plus the month name. A month of 0 sets _ignore instead.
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
        Return (_sinal_mes)
    End Function
End Class
