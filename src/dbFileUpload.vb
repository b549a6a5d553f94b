' Provides the data and transfer steps behind FrmFileUpload. It records uploaded files in the
' MySQL table tb_atos_oficiais, looks them up by link or id, and sends the file chosen on the form
' to an FTP server. CriaCaminho builds and creates the remote folder URL, resolving the company
' code through Carrega_NovoCodigo, and FTPUPLOAD appends the file name to a folder URL to form the
' upload target. The database methods share the module-level conn, or conn_internet for the
' company lookup, open it only when it is closed, and close it after each command. Failures are
' caught and reported through return values of 1/0, 0 or "" rather than exceptions.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net
Public Class dbFileUpload

    ''' <summary>
    ''' Resets the upload form to its empty state and moves focus to the browse button.
    ''' </summary>
    Public Sub Limpar()
        With FrmFileUpload
            .ProgressBar1.Value = 0
            .txtCaminho.Clear()
            .txtDescricao.Clear()
            .txtExercicio.Clear()
            .txtData.Clear()
            .txtNumero.Clear()
            .btProcurar.Focus()
        End With
    End Sub

    ''' <summary>
    ''' Inserts one record and returns 1, or shows the error text and returns 0. Empty exercicio,
    ''' data and numero are stored as SQL NULL, while descricao and link_arquivo are stored as
    ''' given. FrmMsgBox opens modally with the link, so the method returns only after that dialog
    ''' closes.
    ''' </summary>
    Public Function GravaMySql(ByVal exercicio As String, ByVal data As String, ByVal numero As String, ByVal descricao As String, ByVal link_arquivo As String, ByVal tipo_arquivo As String)

        Try

            Dim vSql As String
            vSql = "INSERT INTO tb_atos_oficiais (tipo,exercicio,data,numero,descricao,link_arquivo) VALUES (@tipo,@exercicio,@data,@numero,@descricao,@link_arquivo)"

            Dim cmm As MySqlCommand = New MySqlCommand("", conn)
            cmm.CommandText = vSql
            With cmm.Parameters
                .Add("@tipo", MySqlDbType.VarChar).Value = tipo_arquivo
                ' A non-empty exercicio is passed as text for an Int16 parameter, so a value that
                ' cannot convert makes the command fail, and the catch then returns 0.
                If exercicio = "" Then
                    .Add("@exercicio", MySqlDbType.Int16).Value = DBNull.Value
                Else
                    .Add("@exercicio", MySqlDbType.Int16).Value = exercicio
                End If
                If data = "" Then
                    .Add("@data", MySqlDbType.Date).Value = DBNull.Value
                Else
                    .Add("@data", MySqlDbType.Date).Value = data
                End If
                If numero = "" Then
                    .Add("@numero", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    .Add("@numero", MySqlDbType.VarChar).Value = numero
                End If

                .Add("@descricao", MySqlDbType.VarChar).Value = descricao
                .Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo

            End With

            ' Opening only when the state is Closed lets the method reuse a connection that is
            ' already open.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            cmm.ExecuteNonQuery()
            conn.Close()
            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmFileUpload.ProgressBar1.Value = 0

            Return 1

        Catch ex As Exception
            MsgBox("ERRO: " & ex.Message)
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' Returns the id of a row whose link_arquivo equals link. It returns 0 when nothing matches,
    ''' because a missing scalar assigned to an Integer becomes 0, and also when the query fails. If
    ''' several rows match, the id comes from the first row returned.
    ''' </summary>
    Public Function VerificaArquivoMySql(ByVal link As String)

        Try
            Dim vId As Integer

            Dim cmm As MySqlCommand = New MySqlCommand("", conn)
            cmm.CommandText = "SELECT id FROM tb_atos_oficiais WHERE link_arquivo = @link_arquivo"
            cmm.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            vId = cmm.ExecuteScalar()
            conn.Close()
            Return vId

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Returns the stored link_arquivo for an id, and tipo is not used. A missing row gives
    ''' Nothing, while a failure returns 0 instead of a string, so callers must allow for both.
    ''' </summary>
    Public Function VerificaLink(ByVal id As String, ByVal tipo As String)

        Try

            Dim vSql As String
            vSql = "SELECT link_arquivo FROM tb_atos_oficiais WHERE id = @id"

            Dim vLink As String

            Dim cmm As MySqlCommand = New MySqlCommand(vSql, conn)
            With cmm.Parameters
                .Add("@id", MySqlDbType.VarChar).Value = id
            End With
            cmm.Connection = conn

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            vLink = cmm.ExecuteScalar()
            conn.Close()

            Return vLink

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' True disables both buttons and shows the wait cursor while work runs. False restores normal
    ''' input.
    ''' </summary>
    Public Sub Espera(ByVal param As Boolean)

        With FrmFileUpload
            If param Then
                ' MODO DE ESPERA
                .btnEnviar.Enabled = False
                .btProcurar.Enabled = False
                .Cursor = Cursors.WaitCursor
            Else
                ' MODO DE ENTRADA DE DADOS
                .btnEnviar.Enabled = True
                .btProcurar.Enabled = True
                .Cursor = Cursors.Arrow
            End If
        End With

    End Sub

    ''' <summary>
    ''' Overwrites every column of the row with the given id and returns 1. On failure it returns 0
    ''' without any message box, unlike GravaMySql. In VB, comparing a String with Nothing is the
    ''' same as comparing it with "", so each pair of tests covers both empty and null input.
    ''' </summary>
    Public Function UpdateMySql(ByVal exercicio As String, ByVal data As String, ByVal numero As String, ByVal descricao As String, ByVal link_arquivo As String, ByVal id As Integer, ByVal tipo_arquivo As String)


        Try

            Dim vSql As String
            vSql = "UPDATE tb_atos_oficiais SET tipo=@tipo, exercicio=@exercicio, data=@data, numero=@numero, descricao=@descricao, link_arquivo=@link_arquivo WHERE id=@id"

            Dim cmm As MySqlCommand = New MySqlCommand("", conn)
            cmm.CommandText = vSql

            With cmm.Parameters
                .Add("@id", MySqlDbType.Int32).Value = id
                .Add("@tipo", MySqlDbType.VarChar).Value = tipo_arquivo

                If exercicio = "" Or exercicio = Nothing Then
                    .Add("@exercicio", MySqlDbType.Int16).Value = DBNull.Value
                Else
                    .Add("@exercicio", MySqlDbType.Int16).Value = exercicio
                End If

                If data = "" Or data = Nothing Then
                    .Add("@data", MySqlDbType.Date).Value = DBNull.Value
                Else
                    .Add("@data", MySqlDbType.Date).Value = data
                End If

                ' Here numero is bound as Int32, whereas GravaMySql binds it as VarChar.
                ' Non-numeric text such as "12/A" therefore makes the update fail and return 0.
                If numero = "" Or numero = Nothing Then
                    .Add("@numero", MySqlDbType.Int32).Value = DBNull.Value
                Else
                    .Add("@numero", MySqlDbType.Int32).Value = numero
                End If

                .Add("@descricao", MySqlDbType.VarChar).Value = descricao
                .Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo

            End With

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            cmm.ExecuteNonQuery()
            conn.Close()
            FrmMsgBox.lblLink.Text = link_arquivo
            FrmMsgBox.ShowDialog()
            FrmFileUpload.ProgressBar1.Value = 0

            Return 1

        Catch ex As Exception
            Return 0

        End Try
    End Function


    ''' <summary>
    ''' Uploads the file whose path is in FrmFileUpload.txtCaminho to _CAMINHO/NomeArquivo and
    ''' returns 1, or 0 on any exception. The FTP user and password are read from the application's
    ''' saved settings and passed through Decrypt.
    ''' </summary>
    Public Function FTPUPLOAD(ByVal NomeArquivo As String, ByVal _CAMINHO As String)

        Try
            Dim usuario As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senha As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            ' For example, a folder ".../LEI/X" with NomeArquivo "a.pdf" becomes the target
            ' ".../LEI/X/a.pdf".
            _CAMINHO = _CAMINHO & "/" & NomeArquivo

            Dim request As Net.FtpWebRequest = Net.FtpWebRequest.Create(_CAMINHO)

            request.Credentials = New Net.NetworkCredential(usuario, senha)

            Dim fileStat As New System.IO.FileInfo(NomeArquivo)

            ' Sets passive, binary mode and a single-use connection. The very large timeouts keep
            ' long uploads from being cut off.
            request.KeepAlive = False
            request.UseBinary = True
            request.UsePassive = True

            request.Timeout = 999999999
            request.ReadWriteTimeout = 999999999
            request.Method = Net.WebRequestMethods.Ftp.UploadFile

            ' The bytes sent come from the path in txtCaminho; NomeArquivo only names the remote
            ' file.
            Dim inputStream As IO.FileStream = File.OpenRead(FrmFileUpload.txtCaminho.Text)
            Dim buffer As Byte() = File.ReadAllBytes(FrmFileUpload.txtCaminho.Text)
            inputStream.Read(buffer, 0, buffer.Length)
            inputStream.Close()

            Dim requestStream = request.GetRequestStream
            Dim blockSize As Long

            ' The block size grows with the number of decimal digits in the file size. For
            ' 2,500,000 bytes, the text "2500000" has 7 digits, so its first two digits give 25 ×
            ' 1024 = 25,600 bytes per write. A 150,000-byte file (6 digits) gets 10,240, and
            ' anything up to 99,999 bytes gets 1,024. Exactly 1,000,000 is not greater than
            ' 1,000,000, so it falls to 10,240.
            If buffer.Length > 1000000 Then
                blockSize = (CDbl(Mid(CStr(buffer.Length), 1, Len(buffer.Length.ToString) - 5)) * 1024)
            ElseIf Len(buffer.Length.ToString) > 5 Then
                blockSize = 10240
            Else
                blockSize = 1024
            End If

            ' The loop runs up to buffer.Length inclusive, so an offset equal to the length writes
            ' zero bytes. For 2,048 bytes in 1,024-byte blocks, the offsets are 0, 1,024 and
            ' 2,048.
            For byteOffset As Long = 0 To buffer.Length Step blockSize
                ' Progress is the offset scaled to the bar. For example, offset 1,024 of 2,048
                ' with a Maximum of 100 gives 50.
                FrmFileUpload.ProgressBar1.Value = CInt((byteOffset * FrmFileUpload.ProgressBar1.Maximum) / buffer.Length)
                Dim bytesRemaining As Long = buffer.Length - byteOffset
                ' Caps the final write at what is left. With 25,600-byte blocks on 2,500,000
                ' bytes, the last block is 2,500,000 − 2,483,200 = 16,800 bytes.
                If bytesRemaining > blockSize Then bytesRemaining = blockSize
                requestStream.Write(buffer, CInt(byteOffset), CInt(bytesRemaining))
                FrmFileUpload.ProgressBar1.Value = FrmFileUpload.ProgressBar1.Maximum 'aqui só para dar acabamento
            Next

            requestStream.Close()

            Return 1

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Looks up novo_codigo for a company code on the separate conn_internet connection and returns
    ''' "" on failure. When no row exists the result is Nothing, which the caller's = "" test also
    ''' treats as empty.
    ''' </summary>
    Public Function Carrega_NovoCodigo(ByVal codigo As String) As String

        Try

            Dim vSql As String
            vSql = "SELECT novo_codigo FROM tb_empresa WHERE codigo=@codigo"

            Dim cmm As MySqlCommand
            cmm = New MySqlCommand("", conn_internet)
            With cmm.Parameters
                .Add("@codigo", MySqlDbType.Int32).Value = codigo
            End With
            cmm.CommandText = vSql
            cmm.Connection = conn_internet

            Dim vCodigo As String

            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            vCodigo = cmm.ExecuteScalar
            conn_internet.Close()


            Return vCodigo

        Catch ex As Exception
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Ensures the FTP folders under the company-code folder, namely tipo and then exercicio, exist
    ''' and returns the deepest folder's URL, or "" on failure. The company-code folder itself is
    ''' only listed and never created, so it must already exist.
    ''' </summary>
    Public Function CriaCaminho(ByVal tipo As String, ByVal nome_arquivo As String, ByVal exercicio As String)
        Try
            Dim caminho As String
            Dim p_caminho As String
            Dim vano As String
            Dim pasta As String = tipo
            Dim cod_prefeitura As String = Carrega_NovoCodigo(CStr(cadsis.WkCodEmp))

            ' Falls back to the plain company code when no new code is found.
            If cod_prefeitura = "" Then cod_prefeitura = CStr(cadsis.WkCodEmp)

            If tipo = "PTR" Or tipo = "LEI" Or tipo = "DCT" Or tipo = "LCT" Or tipo = "CTT" Or tipo = "CVN" Then
                ' vano starts at the company folder and grows by one level each pass, while
                ' caminho is the full path it must reach.
                vano = "ftp://ftp.municipio.example/municipio.example/transparencia/" & cod_prefeitura
                p_caminho = exercicio
                caminho = "ftp://ftp.municipio.example/municipio.example/transparencia/" & cod_prefeitura & "/" & tipo & "/" & p_caminho
            Else
                vano = "ftp://ftp.municipio.example/municipio.example/transparencia/" & cod_prefeitura
                p_caminho = exercicio
                caminho = "ftp://ftp.municipio.example/municipio.example/transparencia/" & cod_prefeitura & "/" & tipo & "/" & p_caminho
            End If

            'VERIFICA SE A pasta JÁ EXISTE, CASO NÃO, VAI CRIAR UMA NOVA.
            Dim usuario As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senha As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

' Each pass lists vano and creates pasta under it when ExisteNaListagem returns False, then
' descends into pasta. The first pass handles tipo and the second handles exercicio.
lista:
            Dim request2 As FtpWebRequest = FtpWebRequest.Create(vano)
            Dim credentials2 As NetworkCredential = New NetworkCredential(usuario, senha)
            request2.Credentials = credentials2
            request2.Method = WebRequestMethods.Ftp.ListDirectory
            request2.KeepAlive = True
            Using response2 As FtpWebResponse = request2.GetResponse()
                Dim vlistdirectory = New StreamReader(response2.GetResponseStream(), System.Text.Encoding.ASCII).ReadToEnd()
                If ExisteNaListagem(vlistdirectory, pasta) Then
                Else
                    request2 = FtpWebRequest.Create(vano & "/" & pasta)
                    request2.Credentials = credentials2
                    request2.Method = WebRequestMethods.Ftp.MakeDirectory
                    request2.GetResponse().Close()
                End If

                vano = vano & "/" & pasta
                ' For example, with code 123, tipo LEI and exercicio X, pass one checks LEI inside
                ' .../123 and moves to .../123/LEI. Pass two checks X and reaches .../123/LEI/X,
                ' which equals caminho, so the loop ends.
                If caminho <> vano Then
                    pasta = p_caminho
                    GoTo lista
                Else
                    System.Console.ReadLine()
                End If
            End Using

            'FIM DA VERIFICAÇÃO

            Return vano
        Catch ex As Exception
            ' Any lookup, listing or folder-creation error ends here and yields "".
            Return ""
        End Try
    End Function

End Class
