' Backs the staff-records query screen. It clears the filter controls, loads tb_pessoal rows into
' a grid, and removes a record's file, its folder and its database row. AlimentaGrid turns year,
' month and type into SQL filters over the shared connection conn, fills a DataSet and binds it to
' the grid. DeletaArquivo and DeletaFolder both build a URL on the same FTP host from link_arquivo
' minus its first 11 characters, and read the FTP user and password from saved settings through
' Decrypt. FTP errors are swallowed, while the database methods report failures in a message box.
Imports System
Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient

Public Class dbConsultaPessoal

    ''' <summary>
    ''' Resets the three filter controls on FrmConsultaPessoal; index -1 leaves each combo with no
    ''' selection.
    ''' </summary>
    Sub Limpar()
        With FrmConsultaPessoal
            .cmbMensal.SelectedIndex = -1
            .txtExercicio.Clear()
            .cmbTipo.SelectedIndex = -1
        End With
    End Sub

    Sub AlimentaGrid(ByVal grid As DataGridView, ByVal exercicio As String, ByVal mes As String, ByVal tipo As String)

        Dim sql As String
        Dim tipoFiltro As String
        Dim ds As DataSet
        Dim cmd As MySqlCommand

        Try


            ''Limpar o datagrid
            grid.DataSource = Nothing

            ds = New DataSet
            cmd = New MySqlCommand("", conn)

            sql = ""

            ' The CASE turns the stored month number into its Portuguese name, so a row with mes 3
            ' shows "Março"; any number outside 1 to 12 yields NULL. WHERE id <> 0 is a base
            ' condition so every optional filter below can be appended with AND.
            sql = "SELECT exercicio, CASE WHEN mes = 1 THEN 'Janeiro' " & _
                    "WHEN mes = 2 THEN 'Fevereiro' " & _
                    "WHEN mes = 3 THEN 'Março' " & _
                    "WHEN mes = 4 THEN 'Abril' " & _
                    "WHEN mes = 5 THEN 'Maio' " & _
                    "WHEN mes = 6 THEN 'Junho' " & _
                    "WHEN mes = 7 THEN 'Julho' " & _
                    "WHEN mes = 8 THEN 'Agosto' " & _
                    "WHEN mes = 9 THEN 'Setembro' " & _
                    "WHEN mes = 10 THEN 'Outubro' " & _
                    "WHEN mes = 11 THEN 'Novembro' " & _
                    "WHEN mes = 12 THEN 'Dezembro' END AS mes, descricao, tipo, link_arquivo FROM tb_pessoal " & _
                    "WHERE id <> 0"

            ' Only this one combo text maps to a type code, and it becomes "GDP" in the type
            ' filter.
            If tipo = "GDP - Gestão de Pessoal (Cargos/Salários - Pessoal Ativo)" Then
                tipoFiltro = "GDP"
            End If

            If tipo <> "" Or tipo <> Nothing Then
                sql = sql & " AND tipo='" & tipoFiltro & "'"
            End If

            If exercicio <> "" Or exercicio <> Nothing Then
                sql = sql & " AND exercicio=@exercicio"
            End If

            ' A month of 0 means no month filter: mes "0" becomes "", so no mes clause is added
            ' and @mes is bound to DBNull. A non-numeric mes makes CDbl throw, which lands in the
            ' outer Catch and shows the error box.
            If CDbl(mes) = 0 Then
                mes = ""
            End If

            If mes <> "" Then
                sql = sql & " AND mes=@mes"
            End If

            cmd.CommandText = sql

            Try

                'abre a conexão com o banco de dados, caso ela esteja fechada
                If conn.State = ConnectionState.Closed Then conn.Open()

                With New MySqlDataAdapter(cmd)

                    If tipo = "" Or tipo = Nothing Then
                        .SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = DBNull.Value
                    ElseIf tipo = "GDP - Gestão de Pessoal (Cargos/Salários - Pessoal Ativo)" Then
                        .SelectCommand.Parameters.Add("@tipo", MySqlDbType.VarChar).Value = "GDP"
                    End If

                    ' An empty year is bound as DBNull, but in that case no exercicio clause was
                    ' appended, so the null is never compared.
                    If exercicio = "" Or exercicio = Nothing Then
                        .SelectCommand.Parameters.Add("@exercicio", MySqlDbType.Int32).Value = DBNull.Value
                    Else
                        .SelectCommand.Parameters.Add("@exercicio", MySqlDbType.Int32).Value = exercicio
                    End If

                    If mes = Nothing Or mes = "" Then
                        .SelectCommand.Parameters.Add("@mes", MySqlDbType.Int32).Value = DBNull.Value
                    Else
                        .SelectCommand.Parameters.Add("@mes", MySqlDbType.Int32).Value = mes
                    End If

                    ' Turning off constraint checks lets Fill load the rows without the DataSet
                    ' rejecting them over schema constraints.
                    ds.EnforceConstraints = False

                    .Fill(ds)


                End With

            Catch ex As Exception
            Finally
                ' A Fill error is swallowed by the empty Catch and the connection is still closed
                ' here. ds then has no table, so ds.Tables(0) below throws into the outer Catch
                ' and the user sees the error box.
                conn.Close()
                cmd.Dispose()
            End Try

            'DataSource por último
            grid.DataSource = ds
            ' DataMember names the DataSet's first table, the one Fill created from the SELECT.
            grid.DataMember = ds.Tables(0).ToString
            grid.RowHeadersVisible = False 'Esconde o seletor da linha
            'Nomeia as colunas
            With grid
                ' Headers and widths are set for indexes 1 to 5, so the bound grid must have at
                ' least six columns; a missing index throws into the outer Catch.
                .Columns(1).HeaderText = "Exercício"
                .Columns(2).HeaderText = "Mês"
                .Columns(3).HeaderText = "Descrição"
                .Columns(4).HeaderText = "Tipo"
                .Columns(5).HeaderText = "Link do Arquivo"

                'Deixa as colunas maiores
                .Columns(1).Width = 70
                .Columns(2).Width = 70
                .Columns(3).Width = 250
                .Columns(4).Width = 50
                .Columns(5).Width = 500

                'Zebra no grid
                ZebrarGrid(grid)
            End With

        Catch
            MessageBox.Show("Erro ao carregar os registros!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Closing again here covers the path where the outer Catch ran before the inner Finally
        ' was reached.
        conn.Close()

    End Sub

    ''' <summary>
    ''' Deletes one file on the FTP host. Mid(link_arquivo, 12) drops the first 11 characters of the
    ''' stored link and keeps the rest as the path under the host. A failure of any step, including
    ''' a missing file, is silently ignored.
    ''' </summary>
    Sub DeletaArquivo(ByVal link_arquivo As String)
        Try
            'region de server_browse
            Dim ftpReq As FtpWebRequest = WebRequest.Create(New Uri("ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)))

            Dim usrFTP As String = "" 'Senha de FTP
            Dim pwdFTP As String = ""

            ' GetSetting returns the saved value or the given default, and Decrypt turns it into
            ' the user name; the password below is read the same way.
            usrFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            pwdFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            ftpReq.Credentials = New NetworkCredential(usrFTP, pwdFTP)
            ftpReq.Method = WebRequestMethods.Ftp.DeleteFile

            Dim ftpResp As FtpWebResponse = ftpReq.GetResponse()
            ftpResp.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Removes the folder that holds the file named by link_arquivo. After the full URL is split on
    ''' "/", the second-to-last part is the folder. servidorVar2 is the URL with the last two parts
    ''' and their two slashes cut off: for a path "a/b/f.pdf" under the host, folderVar is "b" and
    ''' servidorVar2 ends in "/a" (length minus 5, minus 1, minus 2).
    ''' </summary>
    Sub DeletaFolder(ByVal link_arquivo As String)
        Try

            Dim servidorVar As String
            servidorVar = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12) 'Endereço FTP + arquivo com strings

            Dim info() As String = Split(servidorVar, "/") 'Dividir por barras e jogar em um array
            Dim folderVar As String = info(info.Length - 2) 'A quantidade de elementos no array menos 2
            Dim servidorVar2 As String = Mid(servidorVar, 1, Len(servidorVar) - Len(info(info.Length - 1)) - Len(info(info.Length - 2)) - 2)
            'servidorVar2 = endereço do servidor - folderVar = pasta a qual será removida

            Dim usrFTP As String = "" 'Senha de FTP
            Dim pwdFTP As String = ""

            usrFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            pwdFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            Dim serverReq As FtpWebRequest = CType(WebRequest.Create(servidorVar2), FtpWebRequest)
            'instanciar requisition com FTP baseado no nosso servidor de soace sobreescrito

            Dim serverNetCred As NetworkCredential = New NetworkCredential(usrFTP, pwdFTP)
            'irá mostrar as credenciais da rede

            serverReq.Credentials = serverNetCred

            ' The parent directory is listed first, so removal is attempted only when the folder
            ' name shows up in that listing.
            serverReq.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            serverReq.KeepAlive = True
            'Listar ações ao servidor

            Using serverResp As FtpWebResponse = CType(serverReq.GetResponse, FtpWebResponse) 'Provavelmente mostra recursos
                Dim url As String = New StreamReader(serverResp.GetResponseStream(), System.Text.Encoding.ASCII).ReadToEnd
                ' Contains is a substring test on the whole listing text, so the name also matches
                ' when it only appears inside another entry or a detail field.
                If url.Contains(folderVar) Then
                    serverReq = CType(WebRequest.Create(servidorVar2 & "/" & folderVar), FtpWebRequest)
                    'Requisition se torna outro requisition comparando o servidor com a pasta da variável folderVar (divisão depois do / antes do .opa)
                    serverReq.Credentials = serverNetCred
                    serverReq.Method = WebRequestMethods.Ftp.RemoveDirectory
                    serverReq.GetResponse().Close()
                End If
                System.Console.ReadLine()
            End Using

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes every tb_pessoal row whose link_arquivo equals the argument; tipo is not read. conn
    ''' is closed only on the success path, and any error shows the error box instead of the success
    ''' message.
    ''' </summary>
    Sub DeletaRegistroMySql(ByVal link_arquivo As String, ByVal tipo As String)

        Try

            'criar comando MySql
            Dim cmd As New MySqlCommand("", conn)
            Dim tpDado As String
            tpDado = "tb_pessoal"

            cmd.CommandText = "DELETE FROM " & tpDado & " WHERE link_arquivo=?link_arquivo"
            cmd.Parameters.Add("@link_arquivo", MySqlDbType.VarChar).Value = link_arquivo
            cmd.Connection = conn

            If conn.State = ConnectionState.Closed Then conn.Open()
            cmd.ExecuteNonQuery()

            conn.Close()

            MessageBox.Show("O arquivo foi deletado com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Erro ao Deletar Registro!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
