' Backs the FrmConfiguracaoWeb form. It moves between named records in tb_configuracao_web over
' the shared connection conn_internet and keeps the active connection settings in per-user
' application settings. The navigation methods run a count query first and, only when rows exist,
' reload the form from stored settings through Carregar and then put the chosen name into TxtNome.
' Gravar writes the form's fields to the settings store with the credentials encrypted, and
' Carregar reads them back with the same key names and key. Each database call opens conn_internet
' only if it is closed and closes it afterwards.
Imports MySql.Data.MySqlClient
Public Class dbConfiguracaoWeb

    ''' <summary>
    ''' Shows the alphabetically first name. The count guards against an empty table, and
    ''' ExecuteScalar returns only the first column of the first row, so ordering by nome ascending
    ''' picks the smallest name. Any error is swallowed without a message.
    ''' </summary>
    Public Sub MovePrimeiro()
        Try
            Dim sql As New MySqlCommand("", conn_internet)
            sql.CommandText = ("Select count(*) from tb_configuracao_web")
            sql.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim cont As Integer = sql.ExecuteScalar
            conn_internet.Close()
            If cont > 0 Then
                sql.CommandText = ("Select nome from tb_configuracao_web order by nome")
                sql.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                ' Carregar runs before the assignment below because it may write the stored
                ' connection name into TxtNome; running it afterwards would overwrite the name
                ' just fetched.
                Carregar()
                FrmConfiguracaoWeb.TxtNome.Text = sql.ExecuteScalar
                conn_internet.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Steps to the name just before the given one. For names a, b, c and nome = "b", the count is
    ''' 1 and the descending query returns "a". With nome = "a" the count is 0 and the form is left
    ''' as it is. A Nothing name is sent as an empty string, which no name sorts below.
    ''' </summary>
    Public Sub MoveAnterior(ByVal nome As String)
        Try
            Dim sql As New MySqlCommand("", conn_internet)
            sql.CommandText = ("Select count(*) from tb_configuracao_web where nome < @nome")
            sql.Parameters.AddWithValue("@nome", If(nome, ""))
            sql.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim cont As Integer = sql.ExecuteScalar
            conn_internet.Close()
            If cont > 0 Then
                sql.CommandText = ("Select nome from tb_configuracao_web where nome < @nome order by nome desc")
                sql.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                Carregar()
                FrmConfiguracaoWeb.TxtNome.Text = sql.ExecuteScalar
                conn_internet.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors MoveAnterior. For names a, b, c and nome = "b", nome &gt; "b" matches only "c",
    ''' which the ascending order returns first. From the last name nothing changes, and a Nothing
    ''' name becomes "", so the first non-empty name is chosen.
    ''' </summary>
    Public Sub MoveProximo(ByVal nome As String)

        Try
            Dim sql As New MySqlCommand("", conn_internet)
            sql.CommandText = ("Select count(*) from tb_configuracao_web where nome > @nome")
            sql.Parameters.AddWithValue("@nome", If(nome, ""))
            sql.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim cont As Integer = sql.ExecuteScalar
            conn_internet.Close()
            If cont > 0 Then
                sql.CommandText = ("Select nome from tb_configuracao_web where nome > @nome order by nome")
                sql.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                Carregar()
                FrmConfiguracaoWeb.TxtNome.Text = sql.ExecuteScalar
                conn_internet.Close()
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same guard as MovePrimeiro, but the descending order makes ExecuteScalar return the
    ''' alphabetically last name.
    ''' </summary>
    Public Sub MoveUltimo()
        Try
            Dim sql As New MySqlCommand("", conn_internet)
            sql.CommandText = ("Select count(*) from tb_configuracao_web")
            sql.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            Dim cont As Integer = sql.ExecuteScalar
            conn_internet.Close()
            If cont > 0 Then
                sql.CommandText = ("Select nome from tb_configuracao_web Order By nome desc")
                sql.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                Carregar()
                FrmConfiguracaoWeb.TxtNome.Text = sql.ExecuteScalar
                conn_internet.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the number of rows whose nome equals the argument, so 0 means the name is free and 1
    ''' or more means it exists. The function has no As clause, so the count comes back as Object.
    ''' Unlike in the navigation methods, database errors reach the caller.
    ''' </summary>
    Public Function VerificaChave(ByVal nome As String)
        Dim sql As New MySqlCommand("", conn_internet)
        sql.CommandText = ("Select count(*) from tb_configuracao_web WHERE nome = @nome")
        sql.Parameters.AddWithValue("@nome", If(nome, ""))
        sql.Connection = conn_internet
        If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
        Dim cont As Integer = sql.ExecuteScalar()
        conn_internet.Close()
        Return cont

    End Function

    ''' <summary>
    ''' Removes every row with exactly this name. A name with no row runs without error and changes
    ''' nothing. Errors propagate to the caller.
    ''' </summary>
    Public Sub DeletaRegistro(ByVal nome As String)
        Dim sql As New MySqlCommand("", conn_internet)
        sql.CommandText = ("delete from tb_configuracao_web WHERE nome = @nome")
        sql.Parameters.AddWithValue("@nome", If(nome, ""))
        sql.Connection = conn_internet
        If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
        sql.ExecuteNonQuery()
        conn_internet.Close()
    End Sub

    ''' <summary>
    ''' The values saved are read from the form's text boxes, not from the arguments. Plain fields
    ''' are stored unchanged under application BWAdm_Web, section Padrao. The key names, for example
    ''' "ip" for the host and "link" for the site, must match those read in Carregar.
    ''' </summary>
    Public Sub Gravar(ByVal nome As String, ByVal host_name As String, ByVal database As String, ByVal porta As String, ByVal usuario As String, ByVal senha As String, ByVal versao As String, ByVal site As String)
        Const pwd As String = "Â×¹µ±²"
        SaveSetting("BWAdm_Web", "Padrao", "nomeconexao", FrmConfiguracaoWeb.TxtNome.Text)
        SaveSetting("BWAdm_Web", "Padrao", "ip", FrmConfiguracaoWeb.Txthost_name.Text)
        SaveSetting("BWAdm_Web", "Padrao", "porta", FrmConfiguracaoWeb.TxtPorta.Text)
        SaveSetting("BWAdm_Web", "Padrao", "versao", FrmConfiguracaoWeb.TxtVersao.Text)
        SaveSetting("BWAdm_Web", "Padrao", "base", FrmConfiguracaoWeb.TxtDataBase.Text)
        SaveSetting("BWAdm_Web", "Padrao", "basedados", FrmConfiguracaoWeb.txtdatabaseadm.Text)
        SaveSetting("BWAdm_Web", "Padrao", "link", FrmConfiguracaoWeb.TxtSite.Text)

        ' The four credential fields are stored encrypted with the key that Crypt derives from
        ' pwd. Carregar decrypts them with the same pwd and flag, so changing either one here
        ' alone leaves the stored values unreadable.
        SaveSetting("BWAdm_Web", "Padrao", "usuario", Encrypt(FrmConfiguracaoWeb.TxtUsuario.Text, Crypt(pwd), True))
        SaveSetting("BWAdm_Web", "Padrao", "senha", Encrypt(FrmConfiguracaoWeb.TxtSenha.Text, Crypt(pwd), True))
        SaveSetting("BWAdm_Web", "Padrao", "usuarioFTP", Encrypt(FrmConfiguracaoWeb.txtUsuarioFTP.Text, Crypt(pwd), True))
        SaveSetting("BWAdm_Web", "Padrao", "senhaFTP", Encrypt(FrmConfiguracaoWeb.txtSenhaFTP.Text, Crypt(pwd), True))

        ' The user is asked whether to restart now. Answering No keeps the settings saved without
        ' restarting.
        If MsgBox("Deseja Reiniciar o Sistema e Aplicar as Configurações?", vbYesNo) = MsgBoxResult.Yes Then
            Application.Restart()
            ' Under Mono this process stays in its message loop after the restart.
            End
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the stored settings, using "" as the default for any missing key, and
    ''' decrypts the four credentials with the same pwd that Gravar uses.
    ''' </summary>
    Public Sub Carregar()

        'pega as configurações
        Dim nomeconexao As String = ""
        Dim host_name As String = ""
        Dim porta As String = ""
        Dim versao As String = ""
        Dim base As String = ""
        Dim basedados As String = ""
        Dim link As String = ""
        Dim usuario As String = ""
        Dim senha As String = ""
        Dim usuarioFTP As String = ""
        Dim senhaFTP As String = ""
        Const pwd As String = "Â×¹µ±²"
        nomeconexao = GetSetting("BWAdm_Web", "Padrao", "nomeconexao", "")
        host_name = GetSetting("BWAdm_Web", "Padrao", "ip", "")
        porta = GetSetting("BWAdm_Web", "Padrao", "porta", "")
        versao = GetSetting("BWAdm_Web", "Padrao", "versao", "")
        base = GetSetting("BWAdm_Web", "Padrao", "base", "")
        basedados = GetSetting("BWAdm_Web", "Padrao", "basedados", "")
        link = GetSetting("BWAdm_Web", "Padrao", "link", "")
        usuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuario", ""), Crypt(pwd), True)
        senha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senha", ""), Crypt(pwd), True)
        usuarioFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", ""), Crypt(pwd), True)
        senhaFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", ""), Crypt(pwd), True)

        With FrmConfiguracaoWeb
            ' An empty stored name leaves TxtNome as it was, so a name placed there by a caller or
            ' by limpar survives.
            If nomeconexao <> "" Then
                .TxtNome.Text = nomeconexao
            End If
            .Txthost_name.Text = host_name
            .TxtPorta.Text = porta
            .TxtDataBase.Text = base
            .txtdatabaseadm.Text = basedados
            ' Saving is disabled once a user name is stored and enabled while none is, so the
            ' button state follows whether credentials were saved.
            If usuario <> "" Then
                FrmConfiguracaoWeb.BtSalvar.Enabled = False
            Else
                FrmConfiguracaoWeb.BtSalvar.Enabled = True
            End If


            .TxtUsuario.Text = usuario
            .TxtSenha.Text = senha
            .txtUsuarioFTP.Text = usuarioFTP
            .txtSenhaFTP.Text = senhaFTP
            .TxtVersao.Text = versao
            .TxtSite.Text = link
        End With

    End Sub

    ''' <summary>
    ''' Resets the form to the default connection name "notaeletronica" and blanks every other
    ''' field. Neither the stored settings nor the table are touched.
    ''' </summary>
    Public Sub limpar()
        With FrmConfiguracaoWeb
            .TxtNome.Text = "notaeletronica"
            .Txthost_name.Text = ""
            .TxtDataBase.Text = ""
            .txtdatabaseadm.Text = ""
            .TxtPorta.Text = ""
            .TxtUsuario.Text = ""
            .TxtSenha.Text = ""
            .TxtVersao.Text = ""
            .TxtSite.Text = ""
            .txtUsuarioFTP.Clear()
            .txtSenhaFTP.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Binds rows of tb_configuracao_web to the grid. An empty parametro lists all rows, and so
    ''' does Nothing, since VB compares Nothing as equal to "". Otherwise the LIKE pattern wraps the
    ''' value in %, so "web" matches any name containing web.
    ''' </summary>
    Public Sub AlimentaGrid(ByVal grid As DataGridView, ByVal parametro As String)
        Try
            Dim DS As New DataSet
            Dim WKsql As String
            If parametro = "" Then    'se não tiver parâmetro, mostra tudo
                WKsql = "SELECT * FROM tb_configuracao_web ORDER BY nome"
            Else    'usar parametro para consultar
                WKsql = "SELECT * FROM tb_configuracao_web WHERE nome LIKE @nome ORDER BY nome"
            End If
            Dim SqlCmd As New MySqlCommand(WKsql, conn_internet)
            Try
                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
                If parametro <> "" Then
                    SqlCmd.Parameters.Add("nome", MySqlDbType.VarChar).Value = "%" & parametro & "%"
                End If
                Dim DA As New MySqlDataAdapter(SqlCmd)
                DS.EnforceConstraints = False
                DA.Fill(DS)
            Catch ex As OleDb.OleDbException
                Throw New Exception("Erro BD" + vbNewLine + vbNewLine + ex.Message)
            Catch ex As Exception
                MessageBox.Show("ERROR" & vbNewLine + vbNewLine + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                ' Runs on both success and failure, so the shared connection is closed and the
                ' command released before the grid is bound.
                conn_internet.Close()
                SqlCmd.Dispose()
            End Try
            grid.DataSource = DS
            ' Binds to the first filled table. If the fill failed, DS has no table, so this line
            ' throws and the outer handler shows the error. The widths below expect the table to
            ' have at least three columns.
            grid.DataMember = DS.Tables(0).ToString
            grid.Columns(0).Width = 50
            grid.Columns(1).Width = 50
            grid.Columns(2).Width = 470
        Catch ex As Exception
            MessageBox.Show("ERROR" & vbNewLine + vbNewLine + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
