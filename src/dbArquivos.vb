' Supports the FrmArquivos form: it fills, clears and enables the form's inputs, reads submenu and
' filter settings from MySQL through conn, and sends a chosen file to an FTP server. CriaCaminho
' builds and creates a remote folder chain and returns its URL. FTPUPLOAD writes the local file
' into a folder URL given as _CAMINHO. GravaMySql stores the resulting link. Database methods open
' the shared connection only when it is closed and close it after use. The FTP methods all read
' the same stored, encrypted user and password.
Imports MySql.Data.MySqlClient

Public Class dbArquivos
    ''' <summary>
    ''' Dates reformatted by CriaCaminho as day.month.year. They are set while the target path is
    ''' built and read again when the folder loop reaches the date level, so both steps rely on the
    ''' same call.
    ''' </summary>
    Dim dt_inicial, dt_final, dt As String
    ''' <summary>
    ''' True disables the send and browse buttons and shows the wait cursor; False restores them, so
    ''' each True call needs a matching False or the form stays locked.
    ''' </summary>
    Public Sub Espera(ByVal param As Boolean)
        With FrmArquivos
            If param = True Then
                'Ativa mensagem de espera
                .btnEnviar.Enabled = False
                .btProcurar.Enabled = False
                .Cursor = Cursors.WaitCursor
            Else
                'Desativa mensagem de espera
                .btnEnviar.Enabled = True
                .btProcurar.Enabled = True
                .Cursor = Cursors.Arrow
            End If
        End With
    End Sub
    ''' <summary>
    ''' Resets every input, including the submenu choice and its filter text; LimparAcao below does
    ''' the same but keeps the submenu selection.
    ''' </summary>
    Public Sub Limpar()
        With FrmArquivos
            .nameSubMenuComboBox.SelectedIndex = -1
            .filtroSubMenuTextBox.Clear()
            .txtCaminho.Clear()
            .txtDescricao.Clear()
            .exercicioTextBox.Clear()
            .exercicioInicialTextBox.Clear()
            .exercicioFinalTextBox.Clear()
            .dataTextBox.Clear()
            .dataInicialTextBox.Clear()
            .dataFinalTextBox.Clear()
            .mesComboBox.SelectedIndex = -1
            .numeroTextBox.Clear()
        End With
    End Sub
    ''' <summary>
    ''' Clears only the per-file fields and leaves nameSubMenuComboBox and filtroSubMenuTextBox as
    ''' they are, so another file can be entered under the same submenu.
    ''' </summary>
    Public Sub LimparAcao()
        With FrmArquivos
            .txtCaminho.Clear()
            .txtDescricao.Clear()
            .exercicioTextBox.Clear()
            .exercicioInicialTextBox.Clear()
            .exercicioFinalTextBox.Clear()
            .dataTextBox.Clear()
            .dataInicialTextBox.Clear()
            .dataFinalTextBox.Clear()
            .mesComboBox.SelectedIndex = -1
            .numeroTextBox.Clear()
        End With
    End Sub
    Public Sub NomesSubMenu()
        Try
            ' The three excluded texts are left out by name; the adapter opens and closes conn by
            ' itself around Fill.
            Dim da As New MySqlDataAdapter("SELECT Texto, Filtro FROM submenus WHERE Texto <> 'Despesa' AND Texto <> 'Receita' AND Texto <> 'Transferência'", conn)
            Dim ds As New DataSet
            da.Fill(ds)
            With FrmArquivos
                ' The combo shows Texto, while SelectedValue yields the Filtro string, the kind of
                ' value IdentificaMenu and IdentificarFiltro take.
                .nameSubMenuComboBox.DataSource = ds.Tables(0).DefaultView
                .nameSubMenuComboBox.DisplayMember = "Texto"
                .nameSubMenuComboBox.ValueMember = "Filtro"
            End With
        Catch ex As Exception
            MessageBox.Show("ERRO: " & ex.Message, "ERRO!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the IDMenu of the submenu with the given Filtro. ToString on a missing result
    ''' throws, so both no match and any database error return Nothing.
    ''' </summary>
    Public Function IdentificaMenu(ByVal _filtro) As Object
        Try
            Dim cmd As New MySqlCommand("SELECT IDMenu FROM submenus WHERE Filtro=?Filtro", conn)
            cmd.Parameters.Add("?Filtro", MySqlDbType.VarChar).Value = _filtro
            If conn.State = ConnectionState.Closed Then : conn.Open() : End If
            Dim V As String = cmd.ExecuteScalar.ToString
            conn.Close()
            Return V
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as IdentificaMenu, for the menus table: the Name for an id, or Nothing when
    ''' absent or on error.
    ''' </summary>
    Public Function IdentificaNomeMenu(ByVal _codigo_menu) As Object
        Try
            Dim cmd As New MySqlCommand("SELECT Name FROM menus WHERE id=?id", conn)
            cmd.Parameters.Add("?ID", MySqlDbType.VarChar).Value = _codigo_menu
            If conn.State = ConnectionState.Closed Then : conn.Open() : End If
            Dim V As String = cmd.ExecuteScalar.ToString
            conn.Close()
            Return V
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Reads the filters row for a Filtro and turns on each input whose flag column reads as true;
    ''' each flag's text is converted to Boolean for the comparison.
    ''' </summary>
    Public Sub IdentificarFiltro(ByVal _filtro)
        Try
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter("SELECT Exercicio , ExercicioInicial , ExercicioFinal , Data , DataInicial , DataFinal , Mes , Numero FROM filtros WHERE Filtro=?Filtro", conn)
            da.SelectCommand.Parameters.Add("?Filtro", MySqlDbType.VarChar).Value = _filtro
            da.Fill(ds)

            Dim row As DataRow
            ' If no row matches, Rows(0) throws and the catch shows the message, so no control is
            ' enabled.
            row = ds.Tables(0).Rows(0)
            With FrmArquivos
                ' Only sets Enabled to True; nothing in this method disables a control, so inputs
                ' enabled before the call stay enabled.
                If row.Item("Exercicio").ToString = True Then
                    .exercicioTextBox.Enabled = True
                End If
                If row.Item("ExercicioInicial").ToString = True Then
                    .exercicioInicialTextBox.Enabled = True
                End If
                If row.Item("ExercicioFinal").ToString = True Then
                    .exercicioFinalTextBox.Enabled = True
                End If
                If row.Item("Data").ToString = True Then
                    .dataTextBox.Enabled = True
                End If
                If row.Item("DataInicial").ToString = True Then
                    .dataInicialTextBox.Enabled = True
                End If
                If row.Item("DataFinal").ToString = True Then
                    .dataFinalTextBox.Enabled = True
                End If
                If row.Item("Mes").ToString = True Then
                    .mesComboBox.Enabled = True
                End If
                If row.Item("Numero").ToString = True Then
                    .numeroTextBox.Enabled = True
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("ERRO: " & ex.Message, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Fetches novo_codigo for a company code over conn_internet. A missing row leaves Nothing,
    ''' which a comparison with "" treats as empty, and any error returns "" itself, so CriaCaminho
    ''' falls back to the local code in both cases.
    ''' </summary>
    Public Function Carrega_NovoCodigo(ByVal codigo As String) As String
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT novo_codigo FROM tb_empresa WHERE codigo=@codigo"
            cmd.Parameters.Add("@codigo", MySqlDbType.Int32).Value = codigo
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then : conn_internet.Open() : End If
            Dim strNovoCodigo As String = cmd.ExecuteScalar
            conn_internet.Close()
            Return strNovoCodigo
        Catch
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the id of the record whose link_arquivo matches. A missing row converts to 0 and
    ''' errors also return 0, so 0 means either not found or not checked.
    ''' </summary>
    Public Function VerificaArquivoMySql(ByVal link As String)
        Try
            Dim cmd As New MySqlCommand("", conn)
            cmd.CommandText = "SELECT id FROM tb_arquivos WHERE link_arquivo = @link_arquivo"
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link
            If conn.State = ConnectionState.Closed Then : conn.Open() : End If
            Dim id As Integer = cmd.ExecuteScalar
            conn.Close()
            Return id
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Deletes the remote file named by a stored link. Mid from position 12 drops the first 11
    ''' characters and appends the rest to the FTP host, so the link must start with a prefix of
    ''' exactly that length. Any failure is swallowed, with no sign whether the file was removed.
    ''' </summary>
    Public Sub DeletaArquivo(ByVal link_arquivo As String)
        Try
            'deletar arquivo do ftp
            Dim SrcURI As New Uri("ftp://ftp.municipio.example/" & Mid(link_arquivo, 12))
            Dim ftpRequest As System.Net.FtpWebRequest = CType(System.Net.FtpWebRequest.Create(SrcURI), System.Net.FtpWebRequest)
            Dim nome As String = ""
            Dim senha As String = ""
            ' Both credentials come from the stored settings and are decrypted with the same key
            ' used by the other FTP methods.
            nome = cadsis.Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), cadsis.Crypt("Â×¹µ±²"), True)
            senha = cadsis.Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), cadsis.Crypt("Â×¹µ±²"), True)
            ftpRequest.Credentials = New System.Net.NetworkCredential(nome, senha)
            ftpRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
            Dim ftpResponse As System.Net.FtpWebResponse = CType(ftpRequest.GetResponse(), System.Net.FtpWebResponse)
            ftpResponse.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uploads the file whose path is in FrmArquivos.txtCaminho to _CAMINHO/NomeArquivo.
    ''' NomeArquivo only names the remote file; the bytes come from the text box path. Returns 1 on
    ''' success and 0 after showing the error.
    ''' </summary>
    Public Function FTPUPLOAD(ByVal NomeArquivo As String, ByVal _CAMINHO As String)
        Application.DoEvents()
        Try
            Dim strUsuario As String = cadsis.Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), cadsis.Crypt("Â×¹µ±²"), True)
            Dim strSenha As String = cadsis.Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), cadsis.Crypt("Â×¹µ±²"), True)
            _CAMINHO = _CAMINHO & "/" & NomeArquivo
            Dim ArquivoFTP As System.Net.FtpWebRequest = CType(System.Net.WebRequest.Create(_CAMINHO), System.Net.FtpWebRequest)
            Application.DoEvents()
            ArquivoFTP.Credentials = New System.Net.NetworkCredential(strUsuario, strSenha)
            Application.DoEvents()
            ' Binary mode sends the bytes unchanged, and passive mode has the client open the data
            ' connection; the very large timeouts let slow uploads of big files finish.
            ArquivoFTP.KeepAlive = False
            ArquivoFTP.UseBinary = True
            ArquivoFTP.UsePassive = True
            ArquivoFTP.Timeout = 999999999
            ArquivoFTP.ReadWriteTimeout = 999999999
            ArquivoFTP.Method = System.Net.WebRequestMethods.Ftp.UploadFile
            Application.DoEvents()

            Dim F As IO.FileStream = IO.File.OpenRead(FrmArquivos.txtCaminho.Text)
            ' The whole file is held in memory as Buff before any byte is sent.
            Dim Buff() As Byte = IO.File.ReadAllBytes(FrmArquivos.txtCaminho.Text)
            F.Read(Buff, 0, Buff.Length)
            F.Close()

            Application.DoEvents()

            Dim tamArquivo As Integer
            Dim sFluxo As IO.Stream = ArquivoFTP.GetRequestStream()

            Dim qtdeBytes As Integer
            ' Chunk size grows with the file. Above 1,000,000 bytes the leading digits before the
            ' last five are kept and multiplied by 1024: 2,500,000 has 7 digits, Mid keeps "25",
            ' and the chunk is 25,600 bytes. From 100,000 up to 1,000,000 it is 10,240; below
            ' 100,000 it is 1,024.
            If Buff.Length > 1000000 Then
                Dim tamanhoTexto As String = Buff.Length
                tamArquivo = Buff.Length
                qtdeBytes = CDbl(Mid(tamanhoTexto, 1, Len(tamArquivo.ToString) - 5)) * 1024
            Else
                tamArquivo = Buff.Length
                If Len(tamArquivo.ToString) > 5 Then
                    qtdeBytes = 10240
                Else
                    qtdeBytes = 1024
                End If
            End If

            Application.DoEvents()
            tamArquivo = Buff.Length
            Dim i As Integer
            ' Writes Buff in qtdeBytes slices, and the last slice is cut to what remains. When the
            ' length is an exact multiple of the step, the final pass writes zero bytes.
            For i = 0 To tamArquivo Step qtdeBytes
                ' Progress is the fraction sent times the bar maximum: with a maximum of 100 and
                ' 25,600 of 2,500,000 bytes sent, it is about 1.
                FrmArquivos.ProgressBar1.Value = (CDbl(i) * FrmArquivos.ProgressBar1.Maximum) / Buff.Length
                Dim tam As Integer
                tam = Buff.Length - i
                If tam > qtdeBytes Then
                    tam = qtdeBytes
                End If
                sFluxo.Write(Buff, i, tam)
                FrmArquivos.ProgressBar1.Value = FrmArquivos.ProgressBar1.Maximum
                Application.DoEvents()
            Next
            ' Closing the request stream ends the data sent for the upload.
            sFluxo.Close()
            Application.DoEvents()

            Return 1
        Catch ex As Exception
            MessageBox.Show("ERRO AO FAZER O UPLOAD!" & vbNewLine & "Detalhes: " & ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Inserts one file record into _tabela, whose name is joined into the SQL text while every
    ''' value goes in as a parameter. Each empty optional field is stored as NULL, and
    ''' tipo_informacao and codigo_arquivo are always 0. On success it shows the link in FrmMsgBox,
    ''' resets the progress bar and returns 1; on error it shows the message and returns 0.
    ''' </summary>
    Public Function GravaMySql(ByVal _tabela As String,
                               ByVal _filtro As String,
                               ByVal _exercicio As String,
                               ByVal _exercicio_inicial As String,
                               ByVal _exercicio_final As String,
                               ByVal _data As String,
                               ByVal _data_inicial As String,
                               ByVal _data_final As String,
                               ByVal _mes As String,
                               ByVal _numero As String,
                               ByVal _descricao As String,
                               ByVal _link As String)
        Try
            Dim cmd As New MySqlCommand("", conn)
            cmd.CommandText = "INSERT INTO " & _tabela & " (tipo , descricao , link_arquivo , exercicio , exercicio_inicial , exercicio_final , data , data_inicial , data_final , mes , numero , tipo_informacao , codigo_arquivo) " &
                " VALUES (?tipo , ?descricao , ?link_arquivo , ?exercicio , ?exercicio_inicial , ?exercicio_final , ?data , ?data_inicial , ?data_final , ?mes , ?numero , ?tipo_informacao , ?codigo_arquivo)"
            With cmd.Parameters
                .Add("@tipo", MySqlDbType.VarChar).Value = _filtro
                If _exercicio = "" Then
                    .Add("@exercicio", MySqlDbType.VarChar).Value = System.DBNull.Value
                Else
                    .Add("@exercicio", MySqlDbType.VarChar).Value = _exercicio
                End If
                If _exercicio_inicial = "" Then
                    .Add("@exercicio_inicial", MySqlDbType.VarChar).Value = System.DBNull.Value
                Else
                    .Add("@exercicio_inicial", MySqlDbType.VarChar).Value = _exercicio_inicial
                End If
                If _exercicio_final = "" Then
                    .Add("@exercicio_final", MySqlDbType.VarChar).Value = System.DBNull.Value
                Else
                    .Add("@exercicio_final", MySqlDbType.VarChar).Value = _exercicio_final
                End If
                If _data = "" Then
                    .Add("@data", MySqlDbType.DateTime).Value = System.DBNull.Value
                Else
                    .Add("@data", MySqlDbType.DateTime).Value = _data
                End If
                If _data_inicial = "" Then
                    .Add("@data_inicial", MySqlDbType.DateTime).Value = System.DBNull.Value
                Else
                    .Add("@data_inicial", MySqlDbType.DateTime).Value = _data_inicial
                End If
                If _data_final = "" Then
                    .Add("@data_final", MySqlDbType.DateTime).Value = System.DBNull.Value
                Else
                    .Add("@data_final", MySqlDbType.DateTime).Value = _data_final
                End If
                If _mes = "" Then
                    .Add("@mes", MySqlDbType.Int32).Value = System.DBNull.Value
                Else
                    .Add("@mes", MySqlDbType.Int32).Value = _mes
                End If
                If _numero = "" Then
                    .Add("@numero", MySqlDbType.VarChar).Value = System.DBNull.Value
                Else
                    .Add("@numero", MySqlDbType.VarChar).Value = _numero
                End If
                .Add("@descricao", MySqlDbType.VarChar).Value = _descricao
                .Add("@link_arquivo", MySqlDbType.VarChar).Value = _link

                .Add("@tipo_informacao", MySqlDbType.Int32).Value = 0
                .Add("@codigo_arquivo", MySqlDbType.Int32).Value = 0
            End With
            If conn.State = ConnectionState.Closed Then : conn.Open() : End If
            cmd.ExecuteNonQuery()
            conn.Close()
            ' ShowDialog is modal, so the method returns 1 only after the user closes the link
            ' dialog.
            FrmMsgBox.lblLink.Text = _link
            FrmMsgBox.ShowDialog()
            FrmArquivos.ProgressBar1.Value = 0
            Return 1
        Catch ex As Exception
            MsgBox("ERRO: " & ex.Message)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Updates an existing tb_atos_oficiais row by id. Empty exercicio, data and numero become
    ''' NULL; other values go in as Int16, Date and Int32 parameters. Unlike GravaMySql, it resets
    ''' FrmUpload's progress bar and returns 0 on error without any message.
    ''' </summary>
    Public Function UpdateMySql(ByVal exercicio As String, ByVal data As String, ByVal numero As String, ByVal descricao As String, ByVal link_arquivo As String, ByVal id As Integer, ByVal tipo_arquivo As String)
        Try
            Dim cmd As New MySqlCommand("", conn)
            cmd.CommandText = "UPDATE tb_atos_oficiais SET tipo=@tipo, exercicio=@exercicio, data=@data, numero=@numero, descricao=@descricao, link_arquivo=@link_arquivo WHERE id=@id"
            With cmd.Parameters
                .Add("@id", MySqlDbType.Int32).Value = id
                .Add("@tipo", MySqlDbType.VarChar).Value = tipo_arquivo
                ' For strings, Visual Basic treats Nothing and "" as equal in this comparison, so
                ' either test catches both.
                If exercicio = "" Or exercicio = Nothing Then
                    .Add("@exercicio", MySqlDbType.Int16).Value = System.DBNull.Value
                Else
                    .Add("@exercicio", MySqlDbType.Int16).Value = exercicio
                End If
                If data = "" Or data = Nothing Then
                    .Add("@data", MySqlDbType.Date).Value = System.DBNull.Value
                Else
                    .Add("@data", MySqlDbType.Date).Value = data
                End If
                If numero = "" Or numero = Nothing Then
                    .Add("@numero", MySqlDbType.Int32).Value = System.DBNull.Value
                Else
                    .Add("@numero", MySqlDbType.Int32).Value = numero
                End If
                .Add("@descricao", MySqlDbType.VarChar).Value = descricao
                .Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            End With
            If conn.State = ConnectionState.Closed Then : conn.Open() : End If
            cmd.ExecuteNonQuery()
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
    ''' Builds the FTP folder URL for a file and creates each missing folder along it. It returns
    ''' the deepest folder URL or, on any error, the exception message, so a caller receives a
    ''' string in both cases.
    ''' </summary>
    Public Function CriaCaminho(ByVal tipo As String, ByVal nome_arquivo As String, ByVal _exercicio As String, ByVal _exercicio_inicial As String, ByVal _exercicio_final As String, ByVal _data As String, ByVal _data_inicial As String, ByVal _data_final As String, ByVal _mes As String, ByVal _numero As String)
        Try
            Dim folderTIPO As String = ""
            Dim folderEXERCICIO As String = ""
            Dim strTipoAdd As String = tipo 'guarda tipo para ser add depois
            Dim strCodigo As String = Carrega_NovoCodigo(cadsis.WkCodEmp) 'pega o codigo que eh salvo na nuvem na tabela_empresa
            If strCodigo = "" Then strCodigo = cadsis.WkCodEmp 'se nao conseguiu pegar o novo_codigo da empresa pega o codigo na base de dados offline

            Dim folderArquivos As String = "Arquivos"

            ' folderTIPO starts at the company's Arquivos folder and grows one level per loop
            ' pass; folderEXERCICIO is the full target path the loop compares against.
            folderTIPO = "ftp://ftp.municipio.example/municipio.example/transparencia/" & strCodigo & "/" & folderArquivos
            folderEXERCICIO = "ftp://ftp.municipio.example/municipio.example/transparencia/" & strCodigo & "/" & folderArquivos & "/" & tipo

            ' Levels follow a fixed order: type, then a single year or a year range, then a single
            ' date or a date range, then the month. A range form is used only when the matching
            ' single value is empty.
            If _exercicio <> "" Then
                folderEXERCICIO = folderEXERCICIO & "/" & _exercicio
            End If
            If _exercicio_inicial <> "" And _exercicio_final <> "" And _exercicio = "" Then
                folderEXERCICIO = folderEXERCICIO & "/" & _exercicio_inicial & " - " & _exercicio_final
            End If
            If _data <> "" Then
                ' Expects dd/mm/yyyy text: "05/03/2021" yields "05", "03" and "2021", giving the
                ' folder "05.03.2021".
                Dim diaData As String = Mid(_data, 1, 2)
                Dim mesData As String = Mid(_data, 4, 2)
                Dim anoData As String = Mid(_data, 7, 4)
                dt = diaData & "." & mesData & "." & anoData
                folderEXERCICIO = folderEXERCICIO & "/" & dt
            End If
            If _data_inicial <> "" And _data_final <> "" And _data = "" Then
                Dim diaData_inicial As String = Mid(_data_inicial, 1, 2)
                Dim mesData_inicial As String = Mid(_data_inicial, 4, 2)
                Dim anoData_inicial As String = Mid(_data_inicial, 7, 4)
                dt_inicial = diaData_inicial & "." & mesData_inicial & "." & anoData_inicial
                Dim diaData_final As String = Mid(_data_final, 1, 2)
                Dim mesData_final As String = Mid(_data_final, 4, 2)
                Dim anoData_final As String = Mid(_data_final, 7, 4)
                dt_final = diaData_final & "." & mesData_final & "." & anoData_final
                ' A range folder joins both formatted dates with a dot, for example
                ' "01.01.2021.31.12.2021".
                folderEXERCICIO = folderEXERCICIO & "/" & dt_inicial & "." & dt_final
            End If
            ' _mes is compared with 0 as a number, so "0" adds no level; AndAlso keeps that
            ' numeric test from running on an empty string.
            If _mes <> "" AndAlso _mes <> 0 Then
                folderEXERCICIO = folderEXERCICIO & "/" & _mes
            End If

            Application.DoEvents()
            Dim nome As String
            Dim senha As String
            nome = cadsis.Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), cadsis.Crypt("Â×¹µ±²"), True)
            senha = cadsis.Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), cadsis.Crypt("Â×¹µ±²"), True)
            ' Each pass lists folderTIPO, creates strTipoAdd under it if the listing lacks it, and
            ' steps into it. For tipo "Leis", exercicio "2020" and mes "3", the passes reach
            ' Arquivos/Leis, then Leis/2020, then 2020/3, where folderTIPO equals folderEXERCICIO.
            Do
                Application.DoEvents()
                Dim request As System.Net.FtpWebRequest = DirectCast(System.Net.WebRequest.Create(folderTIPO), System.Net.FtpWebRequest)
                Dim credential As New Net.NetworkCredential(nome, senha)
                request.Credentials = credential
                request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
                request.KeepAlive = True
                Application.DoEvents()
                Using response As System.Net.FtpWebResponse = DirectCast(request.GetResponse(), System.Net.FtpWebResponse)
                    Dim reader As New System.IO.StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)
                    Dim directories As String = reader.ReadToEnd()
                    Application.DoEvents()
                    If Not ExisteNaListagem(directories, strTipoAdd) Then
                        request = DirectCast(System.Net.WebRequest.Create(folderTIPO & "/" & strTipoAdd), System.Net.FtpWebRequest)
                        request.Credentials = credential
                        request.Method = System.Net.WebRequestMethods.Ftp.MakeDirectory
                        request.GetResponse().Close()
                    End If
                    folderTIPO = folderTIPO & "/" & strTipoAdd
                    If folderEXERCICIO <> folderTIPO Then
                        ' Each branch clears the value it uses so the next pass picks the
                        ' following level. The date range is checked before the single date here,
                        ' which is the opposite of the path order, but the two never both apply
                        ' because a range is used only when the single date is empty.
                        If _exercicio <> "" Then
                            strTipoAdd = _exercicio
                            _exercicio = ""
                            Continue Do
                        ElseIf _exercicio_inicial <> "" And _exercicio_final <> "" And _exercicio = "" Then
                            strTipoAdd = _exercicio_inicial & " - " & _exercicio_final
                            _exercicio_inicial = ""
                            _exercicio_final = ""
                            Continue Do
                        ElseIf _data_inicial <> "" And _data_final <> "" And _data = "" Then
                            strTipoAdd = dt_inicial & "." & dt_final
                            _data_inicial = ""
                            _data_final = ""
                            Continue Do
                        ElseIf _data <> "" Then
                            strTipoAdd = dt
                            _data = ""
                            Continue Do
                        ElseIf _mes <> "" AndAlso _mes <> 0 Then
                            strTipoAdd = _mes
                            _mes = ""
                            Continue Do
                        End If
                    End If
                    Console.ReadLine()
                    Exit Do
                End Using
            Loop
            Application.DoEvents()
            ' folderTIPO now holds the deepest folder the loop reached and created if needed.
            Return folderTIPO
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function
End Class
