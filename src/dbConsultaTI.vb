' Backs the information-upload query screen over tb_upload_informacao. It clears the filters,
' loads matching rows into FrmConsultaTI.DtGrid one row at a time, and deletes or renames the
' stored file, its folder and its database row. AlimentaGrid reads which filters are active from
' the form's controls but takes their values from its arguments. It binds those values as
' parameters wrapped in COALESCE, fills a DataSet and hands each row to AdicionarGrid, which
' formats dates and maps type codes to labels. The FTP methods build the URL from link_arquivo
' minus its first 11 characters, then act on the file or its parent folder with credentials from
' saved settings, swallowing errors.
Imports System.IO
Imports System.Net
Imports MySql.Data.MySqlClient

Public Class dbConsultaTI

    ''' <summary>
    ''' Clears the type, year and date filters; AlimentaGrid tests these same controls to decide
    ''' which clauses to append.
    ''' </summary>
    Sub Limpar()
        With FrmConsultaTI
            .cmbTipo.SelectedIndex = -1
            .txtExercicio.Clear()
            .txtData.Clear()
        End With
    End Sub

    Sub AlimentaGrid(ByVal grid As DataGridView, ByVal tipo_informacao As String, ByVal exercicio As String, ByVal data As String)

        ' Collects the optional AND clauses that are appended after the fixed WHERE UI.id IS NOT
        ' NULL.
        Dim condicoes As String = ""
        Dim ds As DataSet

        Dim diaIB As String
        Dim mesIB As String
        Dim anoIB As String

        Try

            'Limpar o datagrid
            grid.Rows.Clear()

            'Dataset
            ds = New DataSet

            With FrmConsultaTI

                ' Whether a clause is added depends on the form control, while the value bound
                ' later comes from the matching argument. COALESCE(@x, column) compares the column
                ' with itself when @x is NULL, so a null parameter does not narrow the result.
                If .cmbTipo.SelectedIndex <> -1 Then
                    condicoes = condicoes & " AND (UI.tipo_informacao = COALESCE(@tipo_informacao, UI.tipo_informacao))"
                End If

                If .txtExercicio.Text <> "" Then
                    ' A year matches a record when it equals exercicio_inicial or falls between
                    ' exercicio_inicial and exercicio_final, so 2020 matches a record spanning
                    ' 2019 to 2021.
                    condicoes = condicoes & " AND ((exercicio_inicial = COALESCE(@exercicio, exercicio_inicial)) OR (exercicio_inicial <= COALESCE(@exercicio, exercicio_inicial) AND exercicio_final >= COALESCE(@exercicio, exercicio_final)))"
                End If

                If .txtData.Text <> "" Then
                    If data <> "" Then
                        ' The date is expected as dd/mm/yyyy and is rearranged for MySQL, so
                        ' "05/03/2021" becomes "2021-03-05". Text of another length or layout
                        ' gives wrong slices.
                        diaIB = Mid(data, 1, 2)
                        mesIB = Mid(data, 4, 2)
                        anoIB = Mid(data, 7, 4)

                        data = anoIB & "-" & mesIB & "-" & diaIB
                        ' Same range test as the year: a record matches when the date equals
                        ' data_inicial or lies between data_inicial and data_final.
                        condicoes = condicoes & " AND ((data_inicial = COALESCE(@data, data_inicial)) OR (data_inicial <= COALESCE(@data, data_inicial) AND data_final >= COALESCE(@data, data_final)))"
                    End If
                End If

            End With

            ' MySQL CONCAT returns NULL when either end of a range is NULL, so such rows reach
            ' AdicionarGrid with an empty exercicio or data and are shown as N/A. The LEFT JOIN
            ' keeps uploads that have no matching tb_tipo_informacao row.
            Dim myData As New MySqlDataAdapter("SELECT CONCAT( UI.exercicio_inicial, ' - ', UI.exercicio_final ) AS exercicio, CONCAT( UI.data_inicial, ' - ', UI.data_final ) AS data, UI.tipo_informacao, UI.tipo_divulgacao, UI.descricao, UI.detalhe_adicional, UI.link_arquivo FROM tb_upload_informacao UI LEFT JOIN tb_tipo_informacao TI ON TI.id = UI.tipo_informacao WHERE UI.id IS NOT NULL" & condicoes, conn)

            If tipo_informacao = "" Or tipo_informacao = Nothing Then
                myData.SelectCommand.Parameters.Add("@tipo", MySqlDbType.Int32).Value = DBNull.Value
            ElseIf tipo_informacao = "1 - Contratos" Then
                myData.SelectCommand.Parameters.Add("@tipo_informacao", MySqlDbType.Int32).Value = 1
            ElseIf tipo_informacao = "2 - Licitações" Then
                myData.SelectCommand.Parameters.Add("@tipo_informacao", MySqlDbType.Int32).Value = 2
            ElseIf tipo_informacao = "3 - Editais" Then
                myData.SelectCommand.Parameters.Add("@tipo_informacao", MySqlDbType.Int32).Value = 3
            End If

            If exercicio = "" Or exercicio = Nothing Then
                myData.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = DBNull.Value
            Else
                myData.SelectCommand.Parameters.Add("@exercicio", MySqlDbType.VarChar).Value = exercicio
            End If

            ' By now data holds yyyy-mm-dd when the date filter was active; an empty value binds
            ' DBNull.
            If data = "" Or data = Nothing Then
                myData.SelectCommand.Parameters.Add("@data", MySqlDbType.Date).Value = DBNull.Value
            Else
                myData.SelectCommand.Parameters.Add("@data", MySqlDbType.Date).Value = data
            End If

            myData.Fill(ds)
            ' Cleared again right before the new rows are added.
            grid.Rows.Clear()

            ' Each row is formatted by AdicionarGrid, which appends to FrmConsultaTI.DtGrid, and
            ' the grid argument is re-striped by ZebrarGrid after every row.
            For Each dtrow As DataRow In ds.Tables(0).Rows
                AdicionarGrid(dtrow("exercicio").ToString, dtrow("data").ToString, dtrow("tipo_informacao").ToString, dtrow("tipo_divulgacao").ToString, dtrow("descricao").ToString, dtrow("detalhe_adicional").ToString, dtrow("link_arquivo").ToString)
                ZebrarGrid(grid)
            Next

            condicoes = ""
            diaIB = ""
            mesIB = ""
            anoIB = ""

        Catch
            condicoes = ""
            diaIB = ""
            mesIB = ""
            anoIB = ""
            ' Any failure in building the query, filling or adding rows ends here; rows added
            ' before the failure stay in the grid.
            MessageBox.Show("Erro ao carregar os registros!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Builds one DataGridViewRow by hand: an empty image cell first, then seven text cells in this
    ''' order: exercicio, date range, type, disclosure type, description, extra detail and file
    ''' link. The target grid's columns must follow that order.
    ''' </summary>
    Sub AdicionarGrid(ByVal exercicio As String, ByVal data As String, ByVal tipo_informacao As String, ByVal tipo_divulgacao As String, ByVal descricao As String, ByVal detalhe_adicional As String, ByVal link_arquivo As String)


        Dim row As DataGridViewRow
        Dim image As DataGridViewImageCell
        Dim ExercicioCell As DataGridViewCell
        Dim DataCell As DataGridViewCell
        Dim TipoInformacaoCell As DataGridViewCell
        Dim TipoDivulgacaoCell As DataGridViewCell
        Dim DescricaoCell As DataGridViewCell
        Dim DetalheAdicionalCell As DataGridViewCell
        Dim LinkArquivoCell As DataGridViewCell

        Dim diaIB As String
        Dim mesIB As String
        Dim anoIB As String
        Dim diaFB As String
        Dim mesFB As String
        Dim anoFB As String

        row = New DataGridViewRow

        image = New DataGridViewImageCell
        row.Cells.Add(image)

        ExercicioCell = New DataGridViewTextBoxCell
        ' An empty year range, as produced when CONCAT gets a NULL, is shown as N/A.
        If exercicio = "" Then
            exercicio = "N/A"
        End If
        ExercicioCell.Value = exercicio
        row.Cells.Add(ExercicioCell)

        DataCell = New DataGridViewTextBoxCell

        ' The text has the form "yyyy-mm-dd - yyyy-mm-dd". For "2021-03-05 - 2021-04-10", the
        ' slices give "05/03/2021 - 10/04/2021". The offsets assume both dates are exactly 10
        ' characters.
        If data <> "" Then
            diaIB = Mid(data, 9, 2)
            diaFB = Mid(data, 22, 2)
            mesIB = Mid(data, 6, 2)
            mesFB = Mid(data, 19, 2)
            anoIB = Mid(data, 1, 4)
            anoFB = Mid(data, 14, 4)

            data = diaIB & "/" & mesIB & "/" & anoIB & " - " & diaFB & "/" & mesFB & "/" & anoFB

            DataCell.Value = data
        Else
            data = "N/A"
            DataCell.Value = data
        End If


        row.Cells.Add(DataCell)


        TipoInformacaoCell = New DataGridViewTextBoxCell
        ' tipo_informacao arrives as text and is compared with numbers, so "2" shows as
        ' Licitações; any other code leaves the cell empty.
        If tipo_informacao = 1 Then
            TipoInformacaoCell.Value = "Contratos"
        ElseIf tipo_informacao = 2 Then
            TipoInformacaoCell.Value = "Licitações"
        ElseIf tipo_informacao = 3 Then
            TipoInformacaoCell.Value = "Editais"
        End If
        row.Cells.Add(TipoInformacaoCell)

        TipoDivulgacaoCell = New DataGridViewTextBoxCell
        ' Disclosure code 1 shows Resumido and 2 shows Detalhado; other values leave the cell
        ' empty.
        If tipo_divulgacao = 1 Then
            TipoDivulgacaoCell.Value = "Resumido"
        ElseIf tipo_divulgacao = 2 Then
            TipoDivulgacaoCell.Value = "Detalhado"
        End If
        row.Cells.Add(TipoDivulgacaoCell)


        DescricaoCell = New DataGridViewTextBoxCell
        DescricaoCell.Value = descricao
        row.Cells.Add(DescricaoCell)


        DetalheAdicionalCell = New DataGridViewTextBoxCell
        DetalheAdicionalCell.Value = detalhe_adicional
        row.Cells.Add(DetalheAdicionalCell)


        LinkArquivoCell = New DataGridViewTextBoxCell
        LinkArquivoCell.Value = link_arquivo
        row.Cells.Add(LinkArquivoCell)


        FrmConsultaTI.DtGrid.Rows.Add(row)
        ' DoEvents lets the form repaint while a long result is being added row by row.
        My.Application.DoEvents()

        row = Nothing
    End Sub

    ''' <summary>
    ''' Deletes every tb_upload_informacao row whose link_arquivo equals the argument; tipo is not
    ''' read. The connection is closed only when the delete succeeds, and a failure shows the error
    ''' box.
    ''' </summary>
    Sub DeletaRegistroMySql(ByVal link_arquivo As String, ByVal tipo As String)

        Try

            'criar comando MySql
            Dim cmd As New MySqlCommand("", conn)

            cmd.CommandText = "DELETE FROM tb_upload_informacao WHERE link_arquivo = @link_arquivo"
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
    ''' Deletes the file itself over FTP, at the path taken from the 12th character of link_arquivo
    ''' onward; failures are ignored.
    ''' </summary>
    Sub DeletaArquivo(ByVal link_arquivo As String)
        Try
            'region de server_browse
            Dim ftpReq As FtpWebRequest = WebRequest.Create(New Uri("ftp://ftp.municipio.example/" & Mid(link_arquivo, 12)))

            Dim usrFTP As String = "" 'Senha de FTP
            Dim pwdFTP As String = ""

            ' Credentials come from saved settings, falling back to the given default, and are
            ' passed through Decrypt.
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
    ''' Renames the folder that holds the file named by link_arquivo to novo_exercicio. The folder
    ''' and its parent URL are derived as in DeletaFolder: for "a/b/f.pdf" under the host, folderVar
    ''' is "b" and the listing is taken from the URL ending in "/a".
    ''' </summary>
    Sub RenomeiaFolder(ByVal link_arquivo As String, ByVal novo_exercicio As String)
        Try

            Dim servidorVar As String
            servidorVar = "ftp://ftp.municipio.example/" & Mid(link_arquivo, 12) 'Endereço FTP + arquivo com strings

            Dim info() As String = Split(servidorVar, "/") 'Dividir por barras e jogar em um array
            Dim folderVar As String = info(info.Length - 2) 'A quantidade de elementos no array menos 2
            Dim servidorVar2 As String = Mid(servidorVar, 1, Len(servidorVar) - Len(info(info.Length - 1)) - Len(info(info.Length - 2)) - 2)
            'servidorVar2 = endereço do servidor - folderVar = pasta a qual será renomeada

            Dim usrFTP As String = "" 'Senha de FTP
            Dim pwdFTP As String = ""

            usrFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)
            pwdFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", "+4TSR278eV8="), Crypt("Â×¹µ±²"), True)

            Dim serverReq As FtpWebRequest = CType(WebRequest.Create(servidorVar2), FtpWebRequest)
            'instanciar requisition com FTP baseado no nosso servidor de soace sobreescrito

            Dim serverNetCred As NetworkCredential = New NetworkCredential(usrFTP, pwdFTP)
            'irá mostrar as credenciais da rede

            serverReq.Credentials = serverNetCred

            serverReq.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            serverReq.KeepAlive = True
            'Listar ações ao servidor

            Using serverResp As FtpWebResponse = CType(serverReq.GetResponse, FtpWebResponse) 'Provavelmente mostra recursos
                Dim url As String = New StreamReader(serverResp.GetResponseStream(), System.Text.Encoding.ASCII).ReadToEnd
                ' The rename runs only when the folder name appears as a substring of the parent's
                ' listing text; otherwise nothing changes and no error is raised.
                If url.Contains(folderVar) Then
                    serverReq = CType(WebRequest.Create(servidorVar2 & "/" & folderVar), FtpWebRequest)
                    'Requisition se torna outro requisition comparando o servidor com a pasta da variável folderVar (divisão depois do / antes do .opa)
                    serverReq.Credentials = serverNetCred
                    serverReq.Method = WebRequestMethods.Ftp.Rename
                    serverReq.RenameTo = novo_exercicio
                    serverReq.GetResponse().Close()
                End If
                System.Console.ReadLine()
            End Using

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the parent folder of the file in link_arquivo. Splitting the URL on "/" makes the
    ''' second-to-last part the folder name, and servidorVar2 is the URL minus the last two parts
    ''' and their two slashes.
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

            serverReq.Method = WebRequestMethods.Ftp.ListDirectoryDetails
            serverReq.KeepAlive = True
            'Listar ações ao servidor

            Using serverResp As FtpWebResponse = CType(serverReq.GetResponse, FtpWebResponse) 'Provavelmente mostra recursos
                Dim url As String = New StreamReader(serverResp.GetResponseStream(), System.Text.Encoding.ASCII).ReadToEnd
                ' The substring check on the listing gates the RemoveDirectory request. A missing
                ' name skips it, and any FTP error is swallowed by the Catch.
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

End Class
