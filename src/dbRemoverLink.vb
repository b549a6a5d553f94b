' Maintains the Link column of the web site's menus table. The menu list fills FrmRemoverLink's
' combo box, and its selected ID and name identify one row whose current link can be read.
' Clearing a link blanks it and points the menu back to its controller's Index action, with the
' controller chosen by menu id. Each command opens the shared conn only if it is closed and closes
' it afterwards, and errors go to a message box.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class dbRemoverLink
    ''' <summary>
    ''' The combo shows Name and yields ID as its value. The data adapter opens and closes conn
    ''' itself when it is closed.
    ''' </summary>
    Public Sub NameMenu()
        Try
            Dim query As String = "SELECT ID, Name FROM menus"
            Dim dataAdapter As MySqlDataAdapter = New MySqlDataAdapter(query, conn)

            Dim commandBuilder As MySqlCommandBuilder = New MySqlCommandBuilder(dataAdapter)
            Dim ds As DataSet = New DataSet()
            dataAdapter.Fill(ds)
            FrmRemoverLink.menuComboBox.DataSource = ds.Tables(0).DefaultView
            FrmRemoverLink.menuComboBox.DisplayMember = "Name"
            FrmRemoverLink.menuComboBox.ValueMember = "ID"

        Catch ex As Exception
            MessageBox.Show("ERRO: " & ex.Message, "ERRO!", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Link value as Object: Nothing when no row matches ID and Name, and DBNull when
    ''' the column is null. On error it closes conn, shows the message, and returns the text "Erro
    ''' ao carregar!", so the caller gets a string in that case too.
    ''' </summary>
    Public Function UrlActive(ByVal _id As String, ByVal _name As String)
        Try
            Dim _cmd As New MySqlCommand("", conn)
            _cmd.CommandText = "SELECT Link FROM menus WHERE ID = ?ID AND Name = ?Name"

            With _cmd.Parameters
                .Add("@ID", MySqlDbType.Int32).Value = _id
                .Add("@Name", MySqlDbType.VarChar).Value = _name
            End With

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            Dim _link As Object = _cmd.ExecuteScalar
            conn.Close()

            Return _link

        Catch ex As Exception
            conn.Close()
            MsgBox("ERRO: " & ex.Message)

            Return "Erro ao carregar!"
        End Try
    End Function

    Public Sub DeleteUrl(ByVal _id As String)
        Try

            Dim _cmd As New MySqlCommand("", conn)
            ' The row must match both name and id, so each menu case below supplies the exact menu
            ' name along with the controller it reverts to.
            _cmd.CommandText = "UPDATE menus SET Link = '', Controller = ?Controller, Action = 'Index' WHERE Name = ?Name And ID = ?ID"

            With _cmd.Parameters
                .Add("?ID", MySqlDbType.Int32).Value = _id

                ' _id is a String compared with the IndexMenu values; an id outside these cases
                ' adds no name or controller parameter.
                Select Case _id
                    Case IndexMenu.PlanejamentoOrcamentario
                        .Add("?Name", MySqlDbType.VarChar).Value = "Planejamento Orçamentário"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "B1"
                    Case IndexMenu.ExecucaoOrcamentaria
                        .Add("?Name", MySqlDbType.VarChar).Value = "Execução Orçamentária"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "E1"
                    Case IndexMenu.PrestacaoDeContas
                        .Add("@Name", MySqlDbType.VarChar).Value = "Prestação de Contas"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "F1"
                    Case IndexMenu.ResponsabilidadeFiscal
                        .Add("@Name", MySqlDbType.VarChar).Value = "Responsabilidade Fiscal"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "D1"
                    Case IndexMenu.ParecerPrevioTribunalContas
                        .Add("@Name", MySqlDbType.VarChar).Value = "Parecer Prévio do Tribunal de Contas"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "C1"
                    Case IndexMenu.AtosOficiais
                        .Add("@Name", MySqlDbType.VarChar).Value = "Atos Oficiais"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "A1"
                    Case IndexMenu.GestaoPessoal
                        .Add("@Name", MySqlDbType.VarChar).Value = "Gestão Pessoal"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "G1"
                    Case IndexMenu.LicitacaoContratos
                        .Add("@Name", MySqlDbType.VarChar).Value = "Licitações e Contratos"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "I1"
                    Case IndexMenu.eSic
                        .Add("@Name", MySqlDbType.VarChar).Value = "Acesso à Informação"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "Sic"
                    Case IndexMenu.Diversos
                        .Add("@Name", MySqlDbType.VarChar).Value = "Diversos"
                        .Add("?Controller", MySqlDbType.VarChar).Value = "J1"
                End Select
            End With

            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            _cmd.ExecuteNonQuery()
            conn.Close()
            ' The message appears after any update that does not throw; the number of affected
            ' rows is not checked.
            MessageBox.Show("URL removida com sucesso!", "URL", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The connection is closed here as well, so a failed update does not leave it open for
            ' the next command.
            conn.Close()
            MsgBox("ERRO: " & ex.Message)
        End Try
    End Sub
End Class
