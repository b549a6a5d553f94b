' Backs a file-lookup form. It fills the form's menu and submenu combos from the menus and
' submenus tables, and it lists tb_arquivos rows in a grid with optional type and description
' filters. Deletion spans the FTP server (DeletaArquivo for a file, DeletaFolder for its folder)
' and the database (DeletaRegistroMySql or DeletarRegistroDependente), with VerificarExistencia
' counting matching rows. Every database method works through the one conn object, opening it only
' when it is closed and closing it afterwards, so all the methods share its open or closed state.
' The form is reached through its default instance FrmConsultaArquivos, not through a passed
' reference.
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Text.UTF8Encoding
Imports System.Net


Public Class dbConsultaArquivos

    ''' <summary>
    ''' Resets the form's three filter inputs; SelectedIndex -1 leaves the submenu combo with no
    ''' item chosen.
    ''' </summary>
    Public Sub Limpar()
        With FrmConsultaArquivos
            .nomeSubMenuComboBox.SelectedIndex = -1
            .tipoFiltroTextBox.Clear()
            .descricaoTextBox.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Binds the submenu combo to the submenus rows of one menu, skipping the Filtro codes listed
    ''' in the query. Each item shows Texto and yields Filtro as its value. Any error, including a
    ''' failed query, is swallowed and leaves the combo as it was.
    ''' </summary>
    Public Sub TipoArquivo(_idMenu As String)
        Try
            Dim adp As New MySqlDataAdapter("SELECT
                                                Texto,
                                                Filtro
                                            FROM 
                                                submenus 
                                            WHERE 
                                                Filtro <> 'PRB'
                                            AND Filtro <> 'PRR'
                                            AND Filtro <> 'ATU'
                                            AND Filtro <> 'PTR'
                                            AND Filtro <> 'LEI'
                                            AND Filtro <> 'DCT'
                                            AND Filtro <> 'GDP'
                                            AND Filtro <> 'PPA'
                                            AND Filtro <> 'LDO'
                                            AND Filtro <> 'LOA'
                                            AND Filtro <> 'Despesa'
                                            AND Filtro <> 'Receita'
                                            AND Filtro <> 'REL'
                                            AND Filtro <> 'LCT'
                                            AND Filtro <> 'CTT'
                                            AND Filtro <> 'CVN'
                                            AND Filtro <> 'TCU'
                                            AND Filtro <> 'RRE'
                                            AND Filtro <> 'RGF'
                                            AND Filtro <> 'Transf'
                                            AND IDMenu = ?idMenu", conn)
            ' The menu id travels as a parameter, so its text never becomes part of the SQL.
            adp.SelectCommand.Parameters.AddWithValue("?idMenu", _idMenu)

            Dim ds As New DataSet
            ' Fill opens conn itself when it is closed and closes it again afterwards, so no
            ' explicit Open is needed here.
            adp.Fill(ds)

            With FrmConsultaArquivos
                ' Binding the DefaultView of the single result table lets DisplayMember and
                ' ValueMember name its columns.
                .nomeSubMenuComboBox.DataSource = ds.Tables(0).DefaultView
                .nomeSubMenuComboBox.DisplayMember = "Texto"
                .nomeSubMenuComboBox.ValueMember = "Filtro"
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid with tb_arquivos rows, optionally filtered by exact tipo and by a
    ''' description fragment; an empty or Nothing argument drops that filter.
    ''' </summary>
    Public Sub AlimentaGrid(ByVal grid As DataGridView, ByVal _tipo As String, _descricao As String)

        Try
            ' Clearing the source first means a failed load leaves the grid empty rather than
            ' showing the previous result.
            grid.DataSource = Nothing

            Dim ds As New DataSet
            Dim cmd As New MySqlCommand("", conn)

            Dim sql As String = ""

            ' "id <> 0" gives a WHERE clause that the optional "AND ..." filters can always
            ' extend. The CASE has no ELSE, so a mes outside 1 to 12 comes back as NULL.
            sql = "SELECT
                                descricao,
                                exercicio,
                            CASE WHEN mes = 1 THEN 'Janeiro'
                            WHEN mes = 2 THEN 'Fevereiro'
                            WHEN mes = 3 THEN 'Março'
                            WHEN mes = 4 THEN 'Abril'
                            WHEN mes = 5 THEN 'Maio'
                            WHEN mes = 6 THEN 'Junho'
                            WHEN mes = 7 THEN 'Julho'
                            WHEN mes = 8 THEN 'Agosto'
                            WHEN mes = 9 THEN 'Setembro'
                            WHEN mes = 10 THEN 'Outubro'
                            WHEN mes = 11 THEN 'Novembro'
                            WHEN mes = 12 THEN 'Dezembro' END AS mes,
                                numero,
                                exercicio_inicial,
                                exercicio_final,
                                data,
                                data_inicial,
                                data_final,
                                link_arquivo,
                                tipo
                            FROM
                                tb_arquivos
                            WHERE
                                id <> 0"

            ' VB compares a Nothing string as equal to "", so this test is true only for non-empty
            ' text; the description test below behaves the same way.
            If _tipo <> "" Or _tipo <> Nothing Then
                sql += " AND tipo=?tipo"
            End If

            If _descricao <> "" Or _descricao <> Nothing Then
                ' CONCAT wraps the bound value in wildcards on the server, so "lei" matches any
                ' description containing "lei" without building the pattern in VB.
                sql += " AND descricao LIKE CONCAT('%', ?descricao, '%')"
            End If

            cmd.CommandText = sql

            Try

                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If

                Dim adp As New MySqlDataAdapter(cmd)

                ' When a filter is off, its parameter is still added with DBNull; the SQL simply
                ' does not reference it.
                If _tipo = "" Or _tipo = Nothing Then
                    adp.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = _tipo
                End If

                If _descricao = "" Or _descricao = Nothing Then
                    adp.SelectCommand.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = _descricao
                End If

                ' Constraint checking is switched off so that Fill does not raise constraint
                ' errors while it loads the rows.
                ds.EnforceConstraints = False

                adp.Fill(ds)

            Catch ex As Exception
                ' Shows the error and falls through. With no table filled, ds.Tables(0) below
                ' throws, and the outer Catch then shows a second message.
                MsgBox("ERRO: " & ex.Message, , "ERROR")
            Finally
                ' Runs on both success and failure, so conn is closed before the grid is bound.
                conn.Close()
                cmd.Dispose()
            End Try

            grid.DataSource = ds
            ' Fill names its table "Table", and ToString returns that name, so DataMember points
            ' at the single result table.
            grid.DataMember = ds.Tables(0).ToString
            grid.RowHeadersVisible = False

            With grid
                ' Headers are set by position starting at index 1: the text at 1 names descricao,
                ' the text at 10 names link_arquivo, and 11 is hidden. A change to the SELECT list
                ' must shift these indexes too.
                .Columns(1).HeaderText = "Descrição"
                .Columns(2).HeaderText = "Exercício"
                .Columns(3).HeaderText = "Mês"
                .Columns(4).HeaderText = "Número"
                .Columns(5).HeaderText = "Exercício Inicial"
                .Columns(6).HeaderText = "Exercício Final"
                .Columns(7).HeaderText = "Data"
                .Columns(8).HeaderText = "Data Inicial"
                .Columns(9).HeaderText = "Data Final"
                .Columns(10).HeaderText = "Link do Arquivo"
                .Columns(11).Visible = False

                .Columns(1).Width = 500
                .Columns(2).Width = 110
                .Columns(3).Width = 150
                .Columns(4).Width = 90
                .Columns(5).Width = 150
                .Columns(6).Width = 120
                .Columns(7).Width = 110
                .Columns(8).Width = 150
                .Columns(9).Width = 150
                .Columns(10).Width = 500
                .Columns(11).Visible = False
            End With

            ' ZebrarGrid runs only after the columns are configured, and only when every step
            ' above has succeeded.
            ZebrarGrid(grid)
        Catch
            ' Any failure in binding or column setup ends here, including a column index the grid
            ' does not have.
            MessageBox.Show("Erro ao carregar os registros!", "Consulta Arquivos", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Reached on both paths, so conn is left closed after every call.
        conn.Close()
    End Sub

    ''' <summary>
    ''' Deletes one file from the FTP server. The stored link, minus its first 11 characters, is
    ''' appended to the server root to form the file's URI. Failures, such as rejected credentials
    ''' or a missing file, are swallowed without notice.
    ''' </summary>
    Public Sub DeletaArquivo(ByVal link_arquivo As String)
        Try
            Dim ftpReq As FtpWebRequest = CType(WebRequest.Create(New Uri("ftp://ftp.municipio.example/" & Mid(link_arquivo, 12))), FtpWebRequest)
            Dim ftpUser As String = ""
            Dim ftpPass As String = ""

            ' The user and the password come from GetSetting entries in the same section, each
            ' with the same encrypted fallback. Both are decoded by Decrypt, using a key produced
            ' by Crypt.
            ftpUser = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            ftpPass = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            ftpReq.Credentials = New NetworkCredential(ftpUser, ftpPass)
            ftpReq.Method = WebRequestMethods.Ftp.DeleteFile

            ' GetResponse carries out the delete; closing the response releases the FTP
            ' connection.
            Dim ftpRes As FtpWebResponse = ftpReq.GetResponse
            ftpRes.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes the folder that directly holds the linked file. It builds the same URI as
    ''' DeletaArquivo, derives the folder's parent, lists the parent, and asks for removal only when
    ''' the folder's name appears in that listing. All errors are swallowed.
    ''' </summary>
    Public Sub DeletaFolder(ByVal link_arquivo As String)
        Try
            Dim path_folder As String
            path_folder = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)

            'split the path server
            Dim lstr As String()
            ' Splitting on "/" leaves the file name in the last item and its folder in the item
            ' before it.
            lstr = Split(path_folder, "/")

            '2 last index of lstr is your folder
            Dim folder_to_remove As String = lstr(lstr.Length - 2)

            'path contain your folder 
            Dim path_folder_containt As String
            ' Cuts the file name, the folder name and the two slashes before them from the end.
            ' For "x/a/b/c.pdf" that leaves 11 − 5 − 1 − 2 = 3 characters, "x/a".
            path_folder_containt = Mid(path_folder, 1, Len(path_folder) - Len(lstr(lstr.Length - 1)) - Len(lstr(lstr.Length - 2)) - 2)

            'credential here
            Dim ftpUser As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            Dim ftpPass As String = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            'here
            Dim ftp As FtpWebRequest = CType(WebRequest.Create(path_folder_containt), FtpWebRequest)


            Dim credentials As NetworkCredential = New NetworkCredential(ftpUser, ftpPass)
            ftp.Credentials = credentials


            ' Lists the parent directory so the folder's presence can be checked before removal.
            ftp.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            ftp.KeepAlive = True
            Using response As FtpWebResponse = ftp.GetResponse()

                Dim streamReader As StreamReader = New StreamReader(response.GetResponseStream(), System.Text.Encoding.ASCII)
                Dim directories = streamReader.ReadToEnd()

                ' Contains is a substring test on the whole listing text, so the folder name also
                ' matches when it appears inside another entry's name or details.
                If directories.Contains(folder_to_remove) Then
                    'remove folder here
                    ftp = WebRequest.Create((path_folder_containt & "/") & folder_to_remove)
                    ftp.Credentials = credentials
                    ftp.Method = WebRequestMethods.Ftp.RemoveDirectory

                    ' Issued only when the name was found; a refusal from the server raises and is
                    ' swallowed by the outer Catch.
                    ftp.GetResponse().Close()

                End If
                Console.ReadLine()
            End Using

        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Deletes every tb_arquivos row whose link_arquivo equals the given link, then reports the
    ''' outcome in a message box.
    ''' </summary>
    Public Sub DeletaRegistroMySql(ByVal link_arquivo As String, ByVal tipo As String)
        Try

            Dim cmd As New MySqlCommand("", conn)

            cmd.CommandText = "DELETE FROM tb_arquivos WHERE link_arquivo=?link_arquivo"
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            cmd.Connection = conn

            ' Opens conn only when it is closed, since the same object may already be open from
            ' another call.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cmd.ExecuteNonQuery()
            conn.Close()
            ' The success message follows ExecuteNonQuery even when no row matched, because the
            ' affected count is not checked.
            MessageBox.Show("O arquivo foi deletado com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Delete os registros dependentes em tb_arquivos
    Public Sub DeletarRegistroDependente(ByVal _table As String, ByVal _tipo As String, ByVal _descricao As String, ByVal _exercicio As String, ByVal _mes As String, ByVal _numero As String, _
                                         ByVal _data As String, ByVal _link As String, _exercicio_inicial As String, _exercicio_final As String)
        ' The table name is concatenated into the statement, so _table must be an existing table
        ' name. The filters on tipo, descricao and link_arquivo always apply.
        Try
            Dim cmd As New MySqlCommand("", conn)

            Dim sql As String
            sql = "DELETE FROM " & _table & " WHERE tipo = ?tipo AND descricao = ?descricao AND link_arquivo = ?link_arquivo "

            ' Both _exercicio and _exercicio_inicial compare against column exercicio, while
            ' _exercicio_final compares against exercicio1. For an initial year A and a final year
            ' B, the statement gains "AND exercicio = ?exercicio AND exercicio1 = ?exercicio1".
            If _exercicio <> "" And _exercicio <> Nothing Then
                sql += "AND exercicio = ?exercicio "
                cmd.Parameters.Add("?exercicio", MySqlDbType.Int32).Value = _exercicio
            End If

            If _exercicio_inicial <> "" And _exercicio_inicial <> Nothing Then
                sql += "AND exercicio = ?exercicio "
                cmd.Parameters.Add("?exercicio", MySqlDbType.Int32).Value = _exercicio_inicial
            End If

            ' When neither year is given, ?exercicio is still bound as DBNull, matching the other
            ' filters whose parameters exist even when unused.
            If (_exercicio = "" Or _exercicio = Nothing) And (_exercicio_inicial = "" Or _exercicio_inicial = Nothing) Then
                cmd.Parameters.Add("?exercicio", MySqlDbType.Int32).Value = DBNull.Value
            End If

            If _exercicio_final <> "" And _exercicio_final <> Nothing Then
                sql += "AND exercicio1 = ?exercicio1 "
                cmd.Parameters.Add("?exercicio1", MySqlDbType.Int32).Value = _exercicio_final
            Else
                cmd.Parameters.Add("?exercicio1", MySqlDbType.Int32).Value = DBNull.Value
            End If

            ' Comparing the string with 0 converts it to a number, so "0" skips the month filter;
            ' an empty month is not converted. A non-numeric month raises here and ends in the
            ' error message.
            If _mes <> "" AndAlso _mes <> Nothing AndAlso _mes <> 0 Then
                sql += "AND mes = ?mes "
                cmd.Parameters.Add("?mes", MySqlDbType.Int32).Value = _mes
            Else
                cmd.Parameters.Add("?mes", MySqlDbType.Int32).Value = DBNull.Value
            End If

            ' _data travels as text in a Date-typed parameter, so it must be in a form the
            ' connector accepts as a date.
            If _data <> "" And _data <> Nothing Then
                sql += "AND data = ?data "
                cmd.Parameters.Add("?data", MySqlDbType.Date).Value = _data
            Else
                cmd.Parameters.Add("?data", MySqlDbType.Date).Value = DBNull.Value
            End If

            If _numero <> "" And _numero <> Nothing Then
                sql += "AND numero = ?numero "
                cmd.Parameters.Add("?numero", MySqlDbType.VarChar).Value = _numero
            Else
                cmd.Parameters.Add("?numero", MySqlDbType.VarChar).Value = DBNull.Value
            End If

            ' CommandText is set only after every optional clause has been appended to sql.
            cmd.CommandText = sql

            ' These are added last, which works because parameters are matched by name, not by
            ' position.
            cmd.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = _tipo
            cmd.Parameters.Add("?descricao", MySqlDbType.LongText).Value = _descricao
            cmd.Parameters.Add("?link_arquivo", MySqlDbType.VarChar).Value = _link

            cmd.Connection = conn

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            ' Removes every row that matches all the built filters; the affected count is not
            ' checked.
            cmd.ExecuteNonQuery()
            conn.Close()

        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro Pendente!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Fills menuDropDownList with the menus rows, leaving out IDs 9 to 12. Name is shown and ID is
    ''' the value; errors are swallowed.
    ''' </summary>
    Public Sub NomesMenu()
        Try
            Dim adp As New MySqlDataAdapter("SELECT ID, Name FROM menus WHERE ID <> 9 And ID <> 10 And ID <> 11 And ID <> 12", conn)
            Dim ds As New DataSet
            adp.Fill(ds)

            With FrmConsultaArquivos
                .menuDropDownList.DataSource = ds.Tables(0).DefaultView
                .menuDropDownList.DisplayMember = "Name"
                .menuDropDownList.ValueMember = "ID"
            End With
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns the number of matching rows, or 0 when building or running the query fails.
    ''' </summary>
    Public Function VerificarExistencia(ByVal _table As String, ByVal _tipo As String, ByVal _descricao As String, ByVal _exercicio As String, ByVal _mes As String, ByVal _numero As String,
                                        ByVal _data As String, ByVal _link As String, _exercicio_inicial As String, _exercicio_final As String) As Integer
        ' Appends the same filter clauses as DeletarRegistroDependente. Only the parameter values
        ' differ: here an empty tipo, descricao or link is bound as DBNull, as noted below.
        Try
            Dim sql = ""

            sql = "SELECT COUNT(*)
                         FROM " & _table & " WHERE tipo = ?tipo AND descricao = ?descricao AND link_arquivo = ?link_arquivo "

            If _exercicio <> "" And _exercicio <> Nothing Then
                sql += "AND exercicio = ?exercicio "
            End If

            If _exercicio_inicial <> "" And _exercicio_inicial <> Nothing Then
                sql += "AND exercicio = ?exercicio "
            End If

            If _exercicio_final <> "" And _exercicio_final <> Nothing Then
                sql += "AND exercicio1 = ?exercicio1 "
            End If

            If _mes <> "" AndAlso _mes <> Nothing AndAlso _mes <> 0 Then
                sql += "AND mes = ?mes "
            End If

            If _data <> "" And _data <> Nothing Then
                sql += "AND data = ?data "
            End If

            If _numero <> "" And _numero <> Nothing Then
                sql += "AND numero = ?numero "
            End If

            Dim r As Integer = 0
            Dim ds As New DataSet
            Dim cmd As New MySqlCommand(sql, conn)

            Try
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If

                Dim adp As New MySqlDataAdapter(cmd)
                ' Because "column = NULL" is never true in SQL, leaving tipo, descricao or link
                ' empty makes the count 0.
                If _tipo = "" Or _tipo = Nothing Then
                    adp.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?tipo", MySqlDbType.VarChar).Value = _tipo
                End If

                If _descricao = "" Or _descricao = Nothing Then
                    adp.SelectCommand.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?descricao", MySqlDbType.VarChar).Value = _descricao
                End If

                ' As with the tests in AlimentaGrid, this is true only for non-empty text.
                If _exercicio <> "" Or _exercicio <> Nothing Then
                    adp.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.Int32).Value = _exercicio
                End If

                If _exercicio_inicial <> "" Or _exercicio_inicial <> Nothing Then
                    adp.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.Int32).Value = _exercicio_inicial
                End If

                If (_exercicio = "" Or _exercicio = Nothing) And (_exercicio_inicial = "" Or _exercicio_inicial = Nothing) Then
                    adp.SelectCommand.Parameters.Add("?exercicio", MySqlDbType.Int32).Value = DBNull.Value
                End If


                If _exercicio_final = "" Or _exercicio_final = Nothing Then
                    adp.SelectCommand.Parameters.Add("?exercicio1", MySqlDbType.Int32).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?exercicio1", MySqlDbType.Int32).Value = _exercicio_final
                End If


                If _data = "" Or _data = Nothing Then
                    adp.SelectCommand.Parameters.Add("?data", MySqlDbType.Date).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?data", MySqlDbType.Date).Value = _data
                End If

                If _numero = "" Or _numero = Nothing Then
                    adp.SelectCommand.Parameters.Add("?numero", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?numero", MySqlDbType.VarChar).Value = _numero
                End If

                ' ?mes is bound whenever the month is non-empty, even "0", but the clause was
                ' added only for a non-zero month, so a zero value stays unused.
                If _mes = "" Or _mes = Nothing Then
                    adp.SelectCommand.Parameters.Add("?mes", MySqlDbType.Int32).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?mes", MySqlDbType.Int32).Value = _mes
                End If

                If _link = "" Or _link = Nothing Then
                    adp.SelectCommand.Parameters.Add("?link_arquivo", MySqlDbType.VarChar).Value = DBNull.Value
                Else
                    adp.SelectCommand.Parameters.Add("?link_arquivo", MySqlDbType.VarChar).Value = _link
                End If

                ds.EnforceConstraints = False

                adp.Fill(ds)
                ' COUNT(*) comes back as one row with one column, and its value is converted
                ' implicitly to Integer for r.
                r = ds.Tables(0).Rows(0)(0)

            Catch ex As Exception
                ' After a query error the message is shown and r keeps 0, so the caller sees the
                ' same 0 as when nothing matches.
                MsgBox("ERRO: " & ex.Message, , "ERROR")
            Finally
                conn.Close()
                cmd.Dispose()
            End Try

            Return r
        Catch
            Return 0
        End Try
    End Function

End Class
