' Lists budget-planning and budget-execution documents from MySQL, shows them in the FrmConsulta
' grid, copies query results into the per-user TEMP_UPLOAD table, and removes database records,
' FTP files and FTP folders reached through a stored link. To load the grid, AlimentaGrid fetches
' the rows and hands each one to AdicionarGrid, which turns the stored three-letter type code back
' into the label that AlimentaGrid mapped from. LimpaTemp and AlimentaTemp share the key
' WkCodUsuario on the conn_internet connection, while the record lookups and deletes use conn.
' Each command opens its connection only when it is closed and closes it afterwards. Most failures
' are caught and then ignored, shown in a message box, or turned into a return value of 0.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data.SqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports System.IO
Imports System.Net

''' <summary>
''' The class keeps no fields of its own, so every method depends only on its arguments and on the
''' shared conn, conn_internet, WkCodUsuario and FrmConsulta.
''' </summary>
Public Class dbConsulta

    ''' <summary>
    ''' Runs a UNION over planning rows and execution rows and inserts each resulting row into
    ''' TEMP_UPLOAD under the current user. An empty argument becomes NULL, and through COALESCE
    ''' that filter turns into "column equals itself", which matches every row where that column is
    ''' not null.
    ''' </summary>
    Public Sub AlimentaTemp(ByVal tipo_mysql As String, ByVal mes_mysql As String, ByVal exercicio_mysql As String)
        Try
            Dim ds As New DataSet
            Dim txtWhere As String
            ' Both tests fail for Nothing, "" and "0", so txtWhere stays Nothing and adds no text
            ' to the query. Any other month value appends txtWhere to the planning half of the
            ' union only.
            If mes_mysql <> Nothing And mes_mysql <> "0" Then
                txtWhere = "and exercicio = 'mes'"
            End If
            ' In the planning half, a row covering a range is labelled "exercicio - exercicio1".
            ' For example, a row for 2022–2025 with @exercicio 2024 passes (2022 <= 2024 and 2025
            ' >= 2024) and shows "2022 - 2025". Execution rows get the year plus a Portuguese
            ' month name, so mes 3 in 2024 gives "2024 - Março". A NULL mes shows only the year
            ' and is compared as '0'. UNION removes duplicates across both halves, and the sort
            ' runs on the label text.
            Dim da As New MySqlDataAdapter("SELECT " & _
                                            "CASE " & _
                                                "WHEN exercicio1 IS NOT NULL THEN CONCAT(exercicio, ' - ', exercicio1) " & _
                                                "ELSE exercicio " & _
                                                "END AS exerc, " & _
                                            "descricao, tipo, link_arquivo " & _
                                            "FROM tb_planejamento_orc " & _
                                            "" & _
                                            "WHERE " & _
                                            "( exercicio = COALESCE(@exercicio, exercicio) OR " & _
                                            "( exercicio <= COALESCE(@exercicio, exercicio) AND exercicio1 >= COALESCE(@exercicio, exercicio1))) AND " & _
                                            "tipo = COALESCE(@tipo, tipo) " & _
                                            "" & txtWhere & " " & _
                                            "UNION " & _
                                            "SELECT " & _
                                            "CASE " & _
                                                "WHEN mes = 1 THEN CONCAT(exercicio, ' - ', 'Janeiro') " & _
                                                "WHEN mes = 2 THEN CONCAT( exercicio, ' - ', 'Fevereiro' ) " & _
                                                "WHEN mes = 3 THEN CONCAT(exercicio, ' - ', 'Março') " & _
                                                "WHEN mes = 4 THEN CONCAT(exercicio, ' - ', 'Abril') " & _
                                                "WHEN mes = 5 THEN CONCAT(exercicio, ' - ', 'Maio') " & _
                                                "WHEN mes = 6 THEN CONCAT(exercicio, ' - ', 'Junho') " & _
                                                "WHEN mes = 7 THEN CONCAT(exercicio, ' - ', 'Julho') " & _
                                                "WHEN mes = 8 THEN CONCAT(exercicio, ' - ', 'Agosto') " & _
                                                "WHEN mes = 9 THEN CONCAT(exercicio, ' - ', 'Setembro') " & _
                                                "WHEN mes = 10 THEN CONCAT(exercicio, ' - ', 'Outubro') " & _
                                                "WHEN mes = 11 THEN CONCAT(exercicio, ' - ', 'Novembro') " & _
                                                "WHEN mes = 12 THEN CONCAT(exercicio, ' - ', 'Dezembro') " & _
                                            "ELSE exercicio " & _
                                            "END AS exerc, " & _
                                            "descricao, tipo, link_arquivo " & _
                                            "FROM tb_execucao_orc " & _
                                            "" & _
                                            "WHERE exercicio = COALESCE(@exercicio, exercicio) " & _
                                            "AND COALESCE(mes, '0') = COALESCE(@mes, COALESCE(mes, '0')) AND tipo = COALESCE(@tipo, tipo) " & _
                                            "order by exerc", conn)


            ' An argument that is empty or Nothing is bound as DBNull, which makes the matching
            ' COALESCE fall back to the column's own value.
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

            ' Fill leaves the union result in ds.Tables(0), the only table the loop below reads.
            da.Fill(ds)


            ' Each result row costs a new command plus one open/close cycle on conn_internet, so N
            ' rows mean N separate inserts.
            For Each dr As DataRow In ds.Tables(0).Rows
                Dim cmd As New MySqlCommand("INSERT INTO TEMP_UPLOAD " & _
                                               "(DESCRICAO, TIPO, EXERC, LINK_ARQUIVO, USUARIO) " & _
                                               "VALUES (?DESCRICAO, ?TIPO, ?EXERC, ?LINK_ARQUIVO, ?USUARIO)", conn_internet)
                cmd.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = dr("descricao")
                cmd.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = dr("tipo")
                cmd.Parameters.Add("?exerc", MySqlDbType.VarChar).Value = dr("exerc")
                cmd.Parameters.Add("?link_arquivo", MySqlDbType.VarChar).Value = dr("link_arquivo")
                ' Tagging each row with the user code lets LimpaTemp delete only this user's rows.
                ' AlimentaTemp itself never deletes, so calling it twice without LimpaTemp in
                ' between stacks the same rows twice.
                cmd.Parameters.Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                ' An exception ends the loop; rows already inserted stay in TEMP_UPLOAD, and the
                ' empty Catch gives the caller no sign of it.
                cmd.ExecuteNonQuery()
                conn_internet.Close()
                cmd.Parameters.Clear()
            Next
        Catch ex As Exception
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Deletes every TEMP_UPLOAD row belonging to WkCodUsuario and nothing else. Errors, including
    ''' a failed connection, are silently ignored.
    ''' </summary>
    Public Sub LimpaTemp()
        Try
            Dim cmd As New MySqlCommand("Delete from temp_upload where usuario = ?usuario", conn_internet)
            cmd.Parameters.Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            cmd.ExecuteNonQuery()
            conn_internet.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Loads only tb_planejamento_orc rows, with no execution half. The grid argument is cleared
    ''' and striped, but AdicionarGrid always writes its rows into FrmConsulta.DtGrid.
    ''' </summary>
    Public Sub AlimentaGrid(ByVal grid As DataGridView, ByVal tipo As String, ByVal exercicio As String, ByVal mes As String)
        Try
            grid.Rows.Clear()
            Dim ds As New DataSet

            Dim txtWhere As String
            ' And evaluates both sides, and mes <> 0 converts the text to a number. Month text
            ' that does not convert therefore jumps to the Catch and its error message before any
            ' query runs.
            If mes <> Nothing And mes <> 0 Then
                txtWhere = "and exercicio = 'mes'"
            End If
            ' The same planning query as in AlimentaTemp, plus ID, so that every grid row carries
            ' its record key.
            Dim da As New MySqlDataAdapter("SELECT " & _
                                                "ID, " & _
                                                "CASE " & _
                                                    "WHEN exercicio1 IS NOT NULL THEN CONCAT(exercicio, ' - ', exercicio1) " & _
                                                    "ELSE exercicio " & _
                                                    "END AS exerc, " & _
                                                "descricao, tipo, link_arquivo " & _
                                                "FROM tb_planejamento_orc " & _
                                                "" & _
                                                "WHERE " & _
                                                "( exercicio = COALESCE (@exercicio, exercicio) OR " & _
                                                "( exercicio <= COALESCE (@exercicio, exercicio) AND exercicio1 >= COALESCE (@exercicio, exercicio1))) AND " & _
                                                "tipo = COALESCE (@tipo, tipo) " & _
                                                "" & txtWhere & " " & _
                                                "ORDER BY exerc", conn)

            ' Maps the combo label to the three-letter code stored in tipo; for example, "LOA -
            ' Lei Orçamentária Anual" becomes "LOA". Any other non-empty text, even a label
            ' spelled slightly differently, falls through to "TCU".
            If tipo = "" Or tipo = Nothing Then
                da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = DBNull.Value
            ElseIf tipo = "PPA - Plano Plurianual" Then
                da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "PPA"
            ElseIf tipo = "LDO - Lei de Diretrizes Orçamentárias" Then
                da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "LDO"
            ElseIf tipo = "LOA - Lei Orçamentária Anual" Then
                da.SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "LOA"
            ElseIf tipo = "Execução Orçamentária - Relatórios" Then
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

            ' An empty year binds DBNull, which turns off both the equal-year test and the range
            ' test.
            If exercicio = "" Or exercicio = Nothing Then
                da.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = DBNull.Value
            Else
                da.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = exercicio
            End If


            If mes = 0 Or mes = Nothing Then
                da.SelectCommand.Parameters.Add("@mes", MySqlDbType.VarChar).Value = DBNull.Value
            Else
                da.SelectCommand.Parameters.Add("@mes", MySqlDbType.VarChar).Value = mes
            End If

            da.Fill(ds)

            grid.Rows.Clear()

            ' Rows arrive in label order. ZebrarGrid runs after every added row, so striping is
            ' redone once per record.
            For Each dr As DataRow In ds.Tables(0).Rows
                AdicionarGrid(dr("ID").ToString, dr("exerc").ToString, dr("descricao").ToString, dr("tipo").ToString, dr("link_arquivo").ToString)
                ZebrarGrid(grid)
            Next

        Catch ex As Exception
            ' Any failure, from connecting, binding or converting, produces this single generic
            ' message, and rows added before the failure stay in the grid.
            MessageBox.Show("Erro ao carregar os registros!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the three filter controls on the default FrmConsulta instance; a SelectedIndex of -1
    ''' leaves each combo with no selection.
    ''' </summary>
    Public Sub Limpar()
        Dim frm As FrmConsulta = FrmConsulta

        With frm
            .cmbMensal.SelectedIndex = -1
            .txtExercicio.Clear()
            .cmbTipo.SelectedIndex = -1

        End With
    End Sub

    ''' <summary>
    ''' Returns an Integer boxed as Object. When no row matches, ExecuteScalar yields Nothing, which
    ''' converts to 0, the same value the Catch returns. A 0 therefore means either "not found" or
    ''' "failed". With several matching rows, the first id comes back.
    ''' </summary>
    Public Function VerificaID(ByVal link_arquivo As String)
        Try
            Dim cmd As New MySqlCommand("SELECT id FROM tb_upload WHERE link_arquivo = @link_arquivo", conn_internet)
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim retorno As Integer = cmd.ExecuteScalar
            conn_internet.Close()
            Return retorno
        Catch ex As Exception
            Return 0
        Finally

        End Try
    End Function

    ''' <summary>
    ''' The cell order has to match DtGrid's columns: an empty image cell, the period label, the
    ''' description, the type label, the link and finally the ID.
    ''' </summary>
    Public Sub AdicionarGrid(ByVal ID As String, ByVal exerc As String, ByVal descricao As String, ByVal tipo As String, ByVal link_arquivo As String)

        Dim row As New DataGridViewRow()

        Dim Img As New DataGridViewImageCell
        row.Cells.Add(Img)

        Dim Exerc1 As DataGridViewCell = New DataGridViewTextBoxCell()
        Exerc1.Value = exerc
        row.Cells.Add(Exerc1)

        Dim Desc As DataGridViewCell = New DataGridViewTextBoxCell()
        Desc.Value = descricao
        row.Cells.Add(Desc)


        Dim Tipo1 As DataGridViewCell = New DataGridViewTextBoxCell()
        ' Reverses AlimentaGrid's mapping; for example, "RRE" becomes "Responsabilidade Fiscal -
        ' RREO". Any unknown code, including an empty one, shows the TCU label, just as any
        ' unknown label maps to "TCU" in AlimentaGrid.
        If tipo = "PPA" Then
            Tipo1.Value = "PPA - Plano Plurianual"
        ElseIf tipo = "LDO" Then
            Tipo1.Value = "LDO - Lei de Diretrizes Orçamentárias"
        ElseIf tipo = "LOA" Then
            Tipo1.Value = "LOA - Lei Orçamentária Anual"
        ElseIf tipo = "REL" Then
            Tipo1.Value = "Execução Orçamentária - Relatórios"
        ElseIf tipo = "PRB" Then
            Tipo1.Value = "Prestação de Contas - Balanços"
        ElseIf tipo = "PRR" Then
            Tipo1.Value = "Prestação de Contas - Relatórios"
        ElseIf tipo = "RRE" Then
            Tipo1.Value = "Responsabilidade Fiscal - RREO"
        ElseIf tipo = "RGF" Then
            Tipo1.Value = "Responsabilidade Fiscal - RGF"
        Else
            Tipo1.Value = "Parecer Prévio do Tribunal - TCU"
        End If

        row.Cells.Add(Tipo1)

        Dim Link_Arquivo1 As DataGridViewCell = New DataGridViewTextBoxCell()
        Link_Arquivo1.Value = link_arquivo
        row.Cells.Add(Link_Arquivo1)

        ' The record ID goes in the last cell, so code that reads a grid row to delete it gets the
        ' key from there.
        Dim id_doc As DataGridViewCell = New DataGridViewTextBoxCell()
        id_doc.Value = ID
        row.Cells.Add(id_doc)


        FrmConsulta.DtGrid.Rows.Add(row)
        row = Nothing
    End Sub

    ''' <summary>
    ''' Mid is 1-based, so Mid(link_arquivo, 12) drops the link's first 11 characters and appends
    ''' the rest to the FTP root. For example, "ABCDEFGHIJKdocs/a.pdf" leaves "docs/a.pdf".
    ''' </summary>
    Public Sub DeletaArquivo(ByVal link_arquivo As String)
        Try
            Dim reqFTP As System.Net.FtpWebRequest

            ' Pega o objeto usado para comunicar com o servidor.
            reqFTP = CType(System.Net.WebRequest.Create(New Uri("ftp://ftp.municipio.example/" + Mid(link_arquivo, 12))), System.Net.FtpWebRequest)
            Dim ftpUsuario As String = ""
            Dim ftpSenha As String = ""
            ' GetSetting reads the stored value for the current user, or returns the given default
            ' when the setting is missing. The result is then passed through Decrypt with a key
            ' produced by Crypt.
            ftpUsuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            ftpSenha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            reqFTP.Credentials = New System.Net.NetworkCredential(ftpUsuario, ftpSenha)
            reqFTP.Method = System.Net.WebRequestMethods.Ftp.DeleteFile

            ' GetResponse is what sends the delete command. A missing file or a refused login
            ' throws a WebException, and the empty Catch swallows it.
            Dim response1 As System.Net.FtpWebResponse = reqFTP.GetResponse
            response1.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub RenomeiaFolder(ByVal link_arquivo As String, ByVal novo_exercicio As String)
        Try
            Dim txt As String
            txt = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)
            Dim Ano() As String = Split(txt, "/")
            Dim Folder As String = Ano(Ano.Length - 2)
            Dim Pasta As String = Mid(txt, 1, Len(txt) - Len(Ano(Ano.Length - 1)) - Len(Ano(Ano.Length - 2)) - 2)
            Dim ftpUsuario As String = ""
            Dim ftpSenha As String = ""
            ftpUsuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            ftpSenha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim Request As FtpWebRequest = DirectCast(WebRequest.Create(Pasta), FtpWebRequest)
            Dim Credential As New System.Net.NetworkCredential(ftpUsuario, ftpSenha)
            Request.Credentials = Credential
            ' The folder is renamed only when it appears in the parent's listing; otherwise the
            ' method finishes with no change.
            Request.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            Request.KeepAlive = True
            Using Response1 As FtpWebResponse = DirectCast(Request.GetResponse, FtpWebResponse)
                Dim reader As New StreamReader(Response1.GetResponseStream, System.Text.Encoding.ASCII)
                ' Contains tests for a substring in the whole listing text, so a Folder of "202"
                ' also passes when only "2023" is listed.
                If reader.ReadToEnd.Contains(Folder) Then
                    ' An FtpWebRequest carries a single command, so the rename needs a second
                    ' request, built on the folder's own path and reusing the same credential.
                    Request = DirectCast(WebRequest.Create(Pasta & "/" & Folder), FtpWebRequest)
                    Request.Credentials = Credential
                    Request.Method = WebRequestMethods.Ftp.Rename
                    ' RenameTo receives novo_exercicio as the folder's new name, which keeps the
                    ' folder under the same parent.
                    Request.RenameTo = novo_exercicio
                    Request.GetResponse().Close()
                End If
                Console.ReadLine()
            End Using
        Catch ex As Exception
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Derives Folder and Pasta the same way RenomeiaFolder does, then removes the folder when it
    ''' shows up in the listing.
    ''' </summary>
    Public Sub DeletaFolder(ByVal link_arquivo As String)
        Try
            Dim txt As String
            txt = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)
            Dim Ano() As String = Split(txt, "/")
            Dim Folder As String = Ano(Ano.Length - 2)
            Dim Pasta As String = Mid(txt, 1, Len(txt) - Len(Ano(Ano.Length - 1)) - Len(Ano(Ano.Length - 2)) - 2)
            Dim ftpUsuario As String = ""
            Dim ftpSenha As String = ""
            ftpUsuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            ftpSenha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim Request As FtpWebRequest = DirectCast(WebRequest.Create(Pasta), FtpWebRequest)
            Dim Credential As New System.Net.NetworkCredential(ftpUsuario, ftpSenha)
            Request.Credentials = Credential
            Request.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            Request.KeepAlive = True
            Using Response1 As FtpWebResponse = DirectCast(Request.GetResponse, FtpWebResponse)
                Dim reader As New StreamReader(Response1.GetResponseStream, System.Text.Encoding.ASCII)
                If reader.ReadToEnd.Contains(Folder) Then
                    Request = DirectCast(WebRequest.Create(Pasta & "/" & Folder), FtpWebRequest)
                    Request.Credentials = Credential
                    ' FTP servers commonly refuse to remove a directory that still holds files.
                    ' Such a refusal throws here and is swallowed, so the contained files have to
                    ' be gone first, for example through DeletaArquivo.
                    Request.Method = WebRequestMethods.Ftp.RemoveDirectory
                    Request.GetResponse().Close()
                End If
                Console.ReadLine()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes a planning record by id alone. An id that matches nothing affects zero rows and
    ''' shows no message.
    ''' </summary>
    Public Sub DeletaRegistro(ByVal id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn)
            cmd.CommandText = "DELETE FROM tb_planejamento_orc WHERE id = @id"
            cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The row is deleted only when both id and link match. The success message appears whenever
    ''' the command runs without error, even when zero rows were affected.
    ''' </summary>
    Public Sub DeletaRegistroMySql(ByVal _id As String, ByVal link_arquivo As String, ByVal tipo As String)
        Try
            Dim cmd As New MySqlCommand("", conn)
            cmd.CommandText = "DELETE FROM tb_planejamento_orc WHERE id = @id AND link_arquivo = @link_arquivo"
            cmd.Parameters.Add("@id", MySqlDbType.Int64).Value = _id
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            cmd.Connection = conn
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.ExecuteNonQuery()
            conn.Close()
            MessageBox.Show("Arquivo deletado com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the stored type code as a String when the row exists, Nothing when it does not, and
    ''' the number 0 on failure, so callers must handle all three.
    ''' </summary>
    Public Function VerificaTipo(ByVal id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT tipo FROM tb_upload WHERE id=@id"
            cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim retorno As String = cmd.ExecuteScalar
            conn_internet.Close()
            Return retorno
        Catch ex As Exception
            Return 0
        Finally

        End Try
    End Function

    ''' <summary>
    ''' exercicio is converted to Integer. A missing row gives 0, and a value that won't convert
    ''' jumps to the Catch, which also returns 0.
    ''' </summary>
    Public Function VerificaExercicio(ByVal id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "Select exercicio FROM tb_upload WHERE id = @id"
            cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim retorno As Integer = cmd.ExecuteScalar
            conn_internet.Close()
            Return retorno
        Catch ex As Exception
            Return 0
        Finally

        End Try
    End Function
End Class
