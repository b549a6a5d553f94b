' Backs a search screen for attached documents. It reads document and budget rows from MySQL,
' fills the form's grid, stages budget rows in a per-user temporary table, and deletes or renames
' files and folders on an FTP server. Two shared connections are used: cadsis.conn holds the
' document tables and cadsis.conn_internet holds the upload tables. Each command opens its
' connection only when it is closed and closes it again afterwards. AlimentaGrid runs the search
' and passes each row to AdicionarGrid. The FTP methods build their paths from link_arquivo, the
' same column DeletaRegistroMySql uses to delete a row. Most methods swallow errors; only
' AlimentaGrid, DeletaRegistro and DeletaRegistroMySql show a message box.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net

Public Class dbConsultaAnexo

    Public _CONN_MySql As String = ""

    Public Sub AlimentaTemp(ByVal tipo_mysql As String, ByVal exercicio_mysql As String, ByVal data As String, _
                        ByVal numero As String)
        Try
            Dim dataSet As New DataSet
            Dim parame As String
            Dim sqlAdapterGeral As MySqlDataAdapter


            'PLANEJAMENTO
            sqlAdapterGeral = New MySqlDataAdapter("SELECT CASE WHEN exercicio1 IS NOT NULL THEN CONCAT(exercicio, ' - ', exercicio1) ELSE exercicio END AS exerc, descricao, tipo, link_arquivo FROM tb_planejamento_orc" & _
                                                    " WHERE ( exercicio = COALESCE(@exercicio, exercicio) OR ( exercicio <= COALESCE(@exercicio, exercicio) AND exercicio1 >= COALESCE(@exercicio, exercicio1)))" & _
                                                    " AND tipo = COALESCE(@tipo, tipo) " & parame & _
                                                   " UNION SELECT CASE WHEN mes = 1 THEN CONCAT(exercicio, ' - ', 'Janeiro') WHEN mes = 2 THEN CONCAT( exercicio, ' - ', 'Fevereiro' ) WHEN mes = 3 THEN CONCAT(exercicio, ' - ', 'Março') WHEN mes = 4 THEN CONCAT(exercicio, ' - ', 'Abril') WHEN mes = 5 THEN CONCAT(exercicio, ' - ', 'Maio') WHEN mes = 6 THEN CONCAT(exercicio, ' - ', 'Junho') WHEN mes = 7 THEN CONCAT(exercicio, ' - ', 'Julho') WHEN mes = 8 THEN CONCAT(exercicio, ' - ', 'Agosto') WHEN mes = 9 THEN CONCAT(exercicio, ' - ', 'Setembro') WHEN mes = 10 THEN CONCAT(exercicio, ' - ', 'Outubro') WHEN mes = 11 THEN CONCAT(exercicio, ' - ', 'Novembro') WHEN mes = 12 THEN CONCAT(exercicio, ' - ', 'Dezembro') ELSE exercicio END AS exerc, descricao, tipo, link_arquivo FROM tb_execucao_orc" & _
                                                    " WHERE exercicio = COALESCE(@exercicio, exercicio) AND COALESCE(mes, '0') = COALESCE(@mes, COALESCE(mes, '0')) AND tipo = COALESCE(@tipo, tipo)" & _
                                                    " order by exerc", cadsis.conn)



            If tipo_mysql <> "" Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = tipo_mysql
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = System.DBNull.Value
            End If
            If exercicio_mysql <> "" Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.VarChar).Value = exercicio_mysql
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.VarChar).Value = System.DBNull.Value
            End If
            ' data and numero are bound only when an exercicio was given; otherwise they are sent
            ' as DBNull whatever their content.
            If exercicio_mysql <> "" Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("?data", MySqlDbType.VarChar).Value = data
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("?data", MySqlDbType.VarChar).Value = System.DBNull.Value
            End If
            If exercicio_mysql <> "" Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("?numero", MySqlDbType.VarChar).Value = numero
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("?numero", MySqlDbType.VarChar).Value = System.DBNull.Value
            End If
            sqlAdapterGeral.Fill(dataSet)


            'INSERIR REGISTRO
            For Each dtRow As DataRow In dataSet.Tables(0).Rows
                Dim cmd As New MySqlCommand("INSERT INTO TEMP_UPLOAD ( DESCRICAO, TIPO, EXERCICIO, DATA, NUMERO, LINK_ARQUIVO, USUARIO ) VALUES ( ?DESCRICAO, ?TIPO, ?EXERCICIO, ?DATA, ?NUMERO, ?LINK_ARQUIVO, ?USUARIO )", cadsis.conn_internet)
                cmd.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = dtRow.Item("descricao")
                cmd.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = dtRow.Item("tipo")
                cmd.Parameters.Add("?exercicio", MySqlDbType.VarChar).Value = dtRow.Item("exercicio")
                cmd.Parameters.Add("?data", MySqlDbType.VarChar).Value = dtRow.Item("data")
                cmd.Parameters.Add("?numero", MySqlDbType.VarChar).Value = dtRow.Item("numero")
                cmd.Parameters.Add("?link_arquivo", MySqlDbType.VarChar).Value = dtRow.Item("link_arquivo")
                cmd.Parameters.Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario
                ' The connection is opened only when closed and is closed again after each insert.
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                cmd.ExecuteNonQuery()
                conn_internet.Close()
                cmd.Parameters.Clear()
            Next
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Deletes only the current user's rows in TEMP_UPLOAD, so other users' staged rows stay. Any
    ''' failure is ignored without notice.
    ''' </summary>
    Public Sub LimpaTemp()
        Try
            Dim cmd As New MySqlCommand("Delete from temp_upload where usuario = ?usuario", cadsis.conn_internet)
            cmd.Parameters.Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            cmd.ExecuteNonQuery()
            conn_internet.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The form's text boxes decide which AND clauses are appended, while the method arguments
    ''' supply the values bound to them. The year box takes precedence: when it has text, the date
    ''' clause is left out even if a date was typed. Each clause uses COALESCE, so a DBNull value
    ''' still keeps every row.
    ''' </summary>
    Public Sub AlimentaGrid(ByVal grid As DataGridView, ByVal tipo As String, ByVal exercicio As String, ByVal data As String, ByVal numero As String)
        Try
            grid.Rows.Clear()
            'RECEBER DADOS PREENCHIDOS NO FORMULÁRIO
            Dim dataSet As New DataSet
            Dim parame, dia, mes, ano As String
            parame = ""
            dia = ""
            mes = ""
            ano = ""
            ' Expects data as dd/MM/yyyy and uses character positions to rebuild it as yyyy-MM-dd.
            ' For example, "05/03/2024" gives dia "05", mes "03" and ano "2024", producing
            ' "2024-03-05".
            If data <> "" Then
                'data inicial
                dia = Mid(data, 1, 2)
                mes = Mid(data, 4, 2)
                ano = Mid(data, 7, 4)
                data = ano & "-" & mes & "-" & dia
            End If


            With FrmConsultaAnexo
                If .txtExercicio.Text <> "" Then
                    parame = parame & " AND (AO.exercicio = COALESCE(@exercicio, AO.exercicio))"
                Else
                    If .txtData.Text <> "" Then
                        parame = parame & " AND (AO.data = COALESCE(@data, AO.data))"
                    End If
                End If
                If .txtNumero.Text <> "" Then
                    parame = parame & " AND (AO.numero = COALESCE(@numero, AO.numero))"
                End If
            End With

            Dim sqlAdapterGeral As MySqlDataAdapter
            sqlAdapterGeral = New MySqlDataAdapter("SELECT AO.exercicio,AO.data,AO.numero,AO.descricao,AO.tipo,AO.link_arquivo FROM tb_atos_oficiais AO" & _
                                                    " WHERE (AO.tipo = COALESCE(@tipo, AO.tipo)) " & parame, cadsis.conn)
            ' Maps the combo's display text to the three-letter code stored in the tipo column, so
            ' "LEI - Leis" becomes "LEI". AdicionarGrid maps codes back the other way. Text that
            ' matches none of these branches adds no @tipo parameter at all.
            If tipo = "" Or tipo = Nothing Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = System.DBNull.Value
            Else
                If tipo = "PTR - Portarias" Then
                    sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "PTR"
                ElseIf tipo = "LEI - Leis" Then
                    sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "LEI"
                ElseIf tipo = "DCT - Decretos" Then
                    sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "DCT"
                ElseIf tipo = "LCT - Licitações" Then
                    sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "LCT"
                ElseIf tipo = "CTT - Contratos" Then
                    sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "CTT"
                ElseIf tipo = "CVN - Convênios" Then
                    sqlAdapterGeral.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "CVN"
                End If
            End If

            ' An empty argument is bound as DBNull, which makes the matching COALESCE clause a
            ' no-op.
            If exercicio = "" Or exercicio = Nothing Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = System.DBNull.Value
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = exercicio
            End If
            If data = "" Or data = Nothing Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("@data", MySqlDbType.Date).Value = System.DBNull.Value
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("@data", MySqlDbType.Date).Value = data
            End If
            If numero = "" Or numero = Nothing Then
                sqlAdapterGeral.SelectCommand.Parameters.Add("@numero", MySqlDbType.VarChar).Value = System.DBNull.Value
            Else
                sqlAdapterGeral.SelectCommand.Parameters.Add("@numero", MySqlDbType.VarChar).Value = numero
            End If
            ' Fill opens cadsis.conn itself when the connection is closed, and closes it again
            ' when it finishes.
            sqlAdapterGeral.Fill(dataSet)

            grid.Rows.Clear()
            For Each dtRow As DataRow In dataSet.Tables(0).Rows
                ' AdicionarGrid always adds to FrmConsultaAnexo.DtGrid, while Rows.Clear and
                ' ZebrarGrid act on the grid argument. Both refer to the same grid only when the
                ' caller passes DtGrid. The grid is restriped after every row.
                AdicionarGrid(dtRow.Item("exercicio").ToString(), dtRow.Item("data").ToString(), dtRow.Item("numero").ToString(), dtRow.Item("descricao").ToString(), dtRow.Item("tipo").ToString(), dtRow.Item("link_arquivo").ToString())
                ZebrarGrid(grid)
            Next

        Catch ex As Exception
            ' Any failure reaches this message box, including a query error or a date string that
            ' fails to convert.
            MessageBox.Show("Ocorreu um erro ao carregar os registros!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the four filter controls on FrmConsultaAnexo that AlimentaGrid reads when it builds
    ''' its WHERE clauses. Setting SelectedIndex to -1 leaves the type combo with no selection.
    ''' </summary>
    Public Sub Limpar()
        With FrmConsultaAnexo
            .cmbTipo.SelectedIndex = -1
            .txtExercicio.Clear()
            .txtData.Clear()
            .txtNumero.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Finds the tb_upload id for a link on cadsis.conn_internet. When no row matches,
    ''' ExecuteScalar returns Nothing and CInt turns it into 0. Errors also return 0, so callers
    ''' cannot tell "not found" apart from "failed".
    ''' </summary>
    Public Function VerificaID(ByVal link_arquivo As String)
        Try
            Dim idUpload As Integer
            Dim cmd As New MySqlCommand("SELECT id FROM tb_upload WHERE link_arquivo = @link_arquivo", cadsis.conn_internet)
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            If cadsis.conn_internet.State = ConnectionState.Closed Then cadsis.conn_internet.Open()
            idUpload = CInt(cmd.ExecuteScalar())
            conn_internet.Close()
            Return idUpload
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds a grid row cell by cell in a fixed order: an empty image cell, then year, date,
    ''' number, description, type label and link. This order must match the column order of DtGrid.
    ''' </summary>
    Public Sub AdicionarGrid(ByVal exercicio As String, ByVal data As String, ByVal numero As String, ByVal descricao As String, ByVal tipo As String, ByVal link_arquivo As String)
        Dim linha As New DataGridViewRow
        Dim celula_botao As New DataGridViewImageCell
        linha.Cells.Add(celula_botao)
        Dim celula_exercicio As New DataGridViewTextBoxCell
        celula_exercicio.Value = exercicio
        linha.Cells.Add(celula_exercicio)
        Dim celula_data As New DataGridViewTextBoxCell
        ' A date string from the database is parsed with the current culture and shown as a short
        ' date. An empty value stays empty instead of throwing an exception.
        If data <> "" Then
            celula_data.Value = Convert.ToDateTime(data).ToShortDateString()
        Else
            celula_data.Value = data
        End If
        linha.Cells.Add(celula_data)
        Dim celula_numero As New DataGridViewTextBoxCell
        celula_numero.Value = numero
        linha.Cells.Add(celula_numero)
        Dim celula_descricao As New DataGridViewTextBoxCell
        celula_descricao.Value = descricao
        linha.Cells.Add(celula_descricao)
        Dim celula_tipo As New DataGridViewTextBoxCell
        ' Turns the stored code back into the label used in the type combo. An unknown code leaves
        ' the cell empty.
        If tipo = "PTR" Then
            celula_tipo.Value = "PTR - Portarias"
        ElseIf tipo = "LEI" Then
            celula_tipo.Value = "LEI - Leis"
        ElseIf tipo = "DCT" Then
            celula_tipo.Value = "DCT - Decretos"
        ElseIf tipo = "LCT" Then
            celula_tipo.Value = "LCT - Licitações"
        ElseIf tipo = "CTT" Then
            celula_tipo.Value = "CTT - Contratos"
        ElseIf tipo = "CVN" Then
            celula_tipo.Value = "CVN - Convênios"
        End If
        linha.Cells.Add(celula_tipo)
        Dim celula_link_arquivo As New DataGridViewTextBoxCell
        celula_link_arquivo.Value = link_arquivo
        linha.Cells.Add(celula_link_arquivo)
        FrmConsultaAnexo.DtGrid.Rows.Add(linha)
        ' Lets the form repaint and respond while rows are added one at a time.
        My.Application.DoEvents()
        linha = Nothing
    End Sub

    Public Sub DeletaArquivo(ByVal link_arquivo As String)
        Try
            ' Keeps link_arquivo from its 12th character onwards and appends that to the FTP root
            ' to build the file URI. The login and password are read with GetSetting from the
            ' application's saved settings and then passed through Decrypt. Any FTP error is
            ' ignored, such as a missing file or a refused login.
            Dim request As FtpWebRequest = DirectCast(WebRequest.Create(New Uri("ftp://ftp.municipio.example/" & Mid(link_arquivo, 12))), FtpWebRequest)
            Dim usuarioFTP As String = ""
            Dim senhaFTP As String = ""
            usuarioFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            senhaFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            request.Credentials = New NetworkCredential(usuarioFTP, senhaFTP)
            request.Method = WebRequestMethods.Ftp.DeleteFile
            Dim response As FtpWebResponse = DirectCast(request.GetResponse(), FtpWebResponse)
            response.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub RenomeiaFolder(ByVal link_arquivo As String, ByVal novo_exercicio As String)
        Try
            ' Builds the same FTP path as DeletaArquivo, then splits it on "/" into the file name,
            ' its parent folder and everything before that folder.
            Dim Linha_FTP As String = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)
            Dim arrayLinha_FTP As String() = Split(Linha_FTP, "/")
            Dim folder As String
            Dim link As String
            folder = arrayLinha_FTP(arrayLinha_FTP.Length - 2)
            ' Removes the file name, the folder and both of their slashes. If the path ends in
            ' "a/2023/x.pdf", folder is "2023" and link ends at "a".
            link = Mid(Linha_FTP, 1, Len(Linha_FTP) - Len(arrayLinha_FTP(arrayLinha_FTP.Length - 1)) - Len(arrayLinha_FTP(arrayLinha_FTP.Length - 2)) - 2)
            Dim usuarioFTP As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senhaFTP As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            ' First lists the parent directory, and renames only if the listing text contains the
            ' folder name. This test is a substring match over the whole listing.
            Dim Request As System.Net.FtpWebRequest = Net.WebRequest.Create(link)
            Dim Credentials As New Net.NetworkCredential(usuarioFTP, senhaFTP)
            Request.Credentials = Credentials
            Request.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Request.KeepAlive = True
            Using Response As Net.FtpWebResponse = Request.GetResponse()
                If New IO.StreamReader(Response.GetResponseStream(),
                System.Text.Encoding.ASCII).ReadToEnd().Contains(folder) Then
                    Request = Net.WebRequest.Create(link & "/" & folder)
                    Request.Credentials = Credentials
                    Request.Method = WebRequestMethods.Ftp.Rename
                    ' RenameTo receives novo_exercicio exactly as passed, with no path added. Any
                    ' failure is ignored.
                    Request.RenameTo = novo_exercicio
                    Request.GetResponse().Close()
                End If
                Console.ReadLine()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splits the path the same way as RenomeiaFolder, then removes the file's parent folder, but
    ''' only if the parent listing mentions that folder. Errors are ignored, including a server's
    ''' refusal to remove a folder that still holds files.
    ''' </summary>
    Public Sub DeletaFolder(ByVal link_arquivo As String)
        Try
            Dim Linha_FTP As String = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)
            Dim arrayLinha_FTP As String() = Split(Linha_FTP, "/")
            Dim folder As String
            Dim link As String
            folder = arrayLinha_FTP(arrayLinha_FTP.Length - 2)
            link = Mid(Linha_FTP, 1, Len(Linha_FTP) - Len(arrayLinha_FTP(arrayLinha_FTP.Length - 1)) - Len(arrayLinha_FTP(arrayLinha_FTP.Length - 2)) - 2)
            Dim usuarioFTP As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim senhaFTP As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            Dim Request As System.Net.FtpWebRequest = Net.WebRequest.Create(link)
            Dim Credentials As New Net.NetworkCredential(usuarioFTP, senhaFTP)
            Request.Credentials = Credentials
            Request.Method = Net.WebRequestMethods.Ftp.ListDirectory
            Request.KeepAlive = True
            Using Response As Net.FtpWebResponse = Request.GetResponse()
                If New IO.StreamReader(Response.GetResponseStream(),
                System.Text.Encoding.ASCII).ReadToEnd().Contains(folder) Then
                    Request = Net.WebRequest.Create(link & "/" & folder)
                    Request.Credentials = Credentials
                    Request.Method = WebRequestMethods.Ftp.RemoveDirectory
                    Request.GetResponse().Close()
                End If
                Console.ReadLine()
            End Using
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Deletes one tb_planejamento_orc row by id on cadsis.conn. It reports only errors, and says
    ''' nothing when no row matched.
    ''' </summary>
    Public Sub DeletaRegistro(ByVal id As Integer)
        Dim Cmd As MySqlCommand
        Try
            Cmd = New MySqlCommand("", cadsis.conn)
            Cmd.CommandText = "DELETE FROM tb_planejamento_orc WHERE id = @id"
            Cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            Cmd.Connection = cadsis.conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            Cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Deletes every tb_atos_oficiais row whose link equals link_arquivo, including duplicates. The
    ''' success message appears even when nothing was deleted, because the affected-row count is not
    ''' checked.
    ''' </summary>
    Public Sub DeletaRegistroMySql(ByVal link_arquivo As String, ByVal tipo As String)
        Dim Cmd As MySqlCommand
        Try
            Cmd = New MySqlCommand("", cadsis.conn)
            Cmd.CommandText = "DELETE FROM tb_atos_oficiais WHERE link_arquivo = @link_arquivo"
            Cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            Cmd.Connection = cadsis.conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            Cmd.ExecuteNonQuery()
            conn.Close()
            MessageBox.Show("Arquivo Deletado com Sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the tb_upload tipo for an id. A missing row yields Nothing. If the query fails, or
    ''' the value is DBNull and cannot be assigned to a String, the function returns the number 0
    ''' instead of a string.
    ''' </summary>
    Public Function VerificaTipo(ByVal id As Integer)
        Try
            Dim Cmd As MySqlCommand
            Cmd = New MySqlCommand("", cadsis.conn_internet)
            Cmd.CommandText = "Select tipo FROM tb_upload WHERE id = @id"
            Cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            Cmd.Connection = cadsis.conn_internet
            If cadsis.conn_internet.State = ConnectionState.Closed Then cadsis.conn_internet.Open()
            Dim tipo_arquivo As String = Cmd.ExecuteScalar
            conn_internet.Close()
            Return tipo_arquivo
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the tb_upload year as an Integer. A missing row converts to 0, and a value that CInt
    ''' cannot convert ends in the Catch branch, which also returns 0.
    ''' </summary>
    Public Function VerificaExercicio(ByVal id As Integer)
        Try
            Dim Cmd As MySqlCommand
            Cmd = New MySqlCommand("", cadsis.conn_internet)
            Cmd.CommandText = "Select exercicio FROM tb_upload WHERE id = @id"
            Cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            Cmd.Connection = cadsis.conn_internet
            If cadsis.conn_internet.State = ConnectionState.Closed Then cadsis.conn_internet.Open()
            Dim exercicio As Integer = CInt(Cmd.ExecuteScalar)
            conn_internet.Close()
            Return exercicio
        Catch ex As Exception
            Return 0
        End Try
    End Function

End Class
