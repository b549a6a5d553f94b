Imports MySql.Data.MySqlClient

''' <summary>
''' Reads and writes tb_usuario rows through the shared conn_internet connection, opening it only
''' when it is closed and closing it after the query. Carregar and LIMPAR move a row into or out of
''' FrmCadUser's controls, and the four Move methods each pick one id and hand it to Carregar.
''' </summary>
Public Class dbCadUser

    ''' <summary>
    ''' Returns True and shows the owner's name when the first row holding this cpf has an id other
    ''' than usuario. usuario is compared as text with the id column, so for id 7 the caller passes
    ''' "7". Rows(0) throws when no row has the cpf, and nothing here catches that exception.
    ''' </summary>
    Public Function RETORNA_CODIGO_USUARIO(cpf As String, usuario As String) As Boolean
        Dim DS As New DataSet
        Dim DA As New MySqlDataAdapter("SELECT id, usuario FROM tb_usuario WHERE cpf=@cpf", conn_internet)

        DA.SelectCommand.Parameters.Add("@cpf", MySqlDbType.VarChar).Value = cpf

        ' Fill opens conn_internet itself when it is closed and closes it again afterwards, so no
        ' explicit Open is needed here.
        DA.Fill(DS)

        Dim DR As DataRow = DS.Tables(0).Rows(0)
        Dim nomeUsuario As String = ""
        Dim Codigo As String = DR.Item("id").ToString()
        nomeUsuario = DR.Item("usuario").ToString()
        ' Only the first returned row is checked when several rows share the cpf.
        If Not Codigo = usuario Then
            MessageBox.Show("CPF já vinculado há um cadastro:" + vbCrLf + "Usuário: " + nomeUsuario, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the number of rows with this cpf, or 0 on any failure, so a database error reads the
    ''' same as "not registered".
    ''' </summary>
    Public Function VERIFICA_CPF(cpf As String) As Integer
        'Verifica se o CPF existe a através do Cadastro.
        Try
            Dim cmd As New MySqlCommand("SELECT COUNT(*) FROM tb_usuario WHERE cpf=@cpf", conn_internet)
            cmd.Parameters.Add("@cpf", MySqlDbType.VarChar).Value = cpf
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim Var As String
            ' ExecuteScalar is called once for this test and again in the Else branch for the
            ' value, so the COUNT query runs twice.
            If IsDBNull(cmd.ExecuteScalar) Then
                Var = 0
            Else
                Var = cmd.ExecuteScalar
            End If
            conn_internet.Close()
            Return Var
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Clears the form first, then copies the row with this id into FrmCadUser, including IDUser.
    ''' Any failure, such as no matching row or an unreadable sic value, shows one generic error box
    ''' and leaves the form cleared or partly filled.
    ''' </summary>
    Public Sub Carregar(id As Integer)
        Try
            LIMPAR()
            Dim DS As New DataSet
            Dim DA As New MySqlDataAdapter("SELECT * FROM tb_usuario WHERE id = @id", conn_internet)

            ' The Integer id is bound as a VarChar of length 25, so it reaches the server as text
            ' and is compared with the id column there.
            DA.SelectCommand.Parameters.Add("@id", MySqlDbType.VarChar, 25).Value = id

            DA.Fill(DS)

            Dim dr As DataRow = DS.Tables(0).Rows(0)
            With FrmCadUser
                .IDUser = CInt(dr.Item("id").ToString())
                .TxtUsuario.Text = dr.Item("usuario").ToString()
                .TxtSenha.Text = dr.Item("senha").ToString()
                .CmbNivel.Text = dr.Item("nivel").ToString()
                .TxtResponsavel.Text = dr.Item("responsavel").ToString()
                .TxtRG.Text = dr.Item("rg").ToString()
                .txtCpf.Text = dr.Item("cpf").ToString()
                ' CBool accepts "True"/"False" or numeric text, where nonzero such as "1" gives
                ' True. An empty string, which is what a NULL column turns into, throws into the
                ' Catch.
                .cbSIC.Checked = CBool(dr.Item("sic").ToString())
            End With
        Catch ex As Exception
            MessageBox.Show("Erro ao Carregar", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every column-bound input, but not IDUser, which keeps the last loaded id.
    ''' </summary>
    Public Sub LIMPAR()
        With FrmCadUser
            .TxtUsuario.Text = ""
            .TxtSenha.Text = ""
            .CmbNivel.SelectedIndex = -1
            .TxtResponsavel.Text = ""
            .TxtRG.Text = ""
            .txtCpf.Text = ""
            .cbSIC.Checked = False
        End With
    End Sub

    ''' <summary>
    ''' Loads the row with the smallest id, for example 3 among ids 3, 5 and 9. An empty table
    ''' leaves the form unchanged, and any error is swallowed so navigation just stays put.
    ''' </summary>
    Public Sub MovePrimeiro()
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT COUNT(*) FROM tb_usuario"
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            ' This count only decides whether a row exists; the same command is then reused with
            ' new text, and ExecuteScalar reads the first row's id.
            Dim total As Integer = cmd.ExecuteScalar
            conn_internet.Close()
            If total > 0 Then
                cmd.CommandText = "SELECT id FROM tb_usuario ORDER BY id"
                cmd.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                Dim Var As Integer = cmd.ExecuteScalar
                ' conn_internet is still open here, and Fill inside Carregar leaves an
                ' already-open connection open, so the Close below is what releases it.
                Call Carregar(Var)
                conn_internet.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the largest id below the given one, for example 5 leads to 3 among ids 3, 5 and 9.
    ''' When nothing lies before it, the count is 0 and the form is left unchanged.
    ''' </summary>
    Public Sub MoveAnterior(id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT COUNT(*) FROM tb_usuario WHERE id < " & id
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim total As Integer = cmd.ExecuteScalar
            conn_internet.Close()
            If total > 0 Then
                ' Descending order puts the nearest smaller id first, which is the only value
                ' ExecuteScalar returns.
                cmd.CommandText = "SELECT id FROM tb_usuario WHERE id < " & id & " ORDER BY id desc"
                cmd.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                Dim Var As Integer = cmd.ExecuteScalar
                Call Carregar(Var)
                conn_internet.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the smallest id above the given one, for example 5 leads to 9 among ids 3, 5 and 9. On
    ''' the last row the count is 0 and nothing changes.
    ''' </summary>
    Public Sub MoveProximo(id As Integer)
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT COUNT(*) FROM tb_usuario WHERE id > " & id
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim total As Integer = cmd.ExecuteScalar
            conn_internet.Close()
            If total > 0 Then
                cmd.CommandText = "SELECT id FROM tb_usuario WHERE id > " & id & " ORDER BY id"
                cmd.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                Dim Var As Integer = cmd.ExecuteScalar
                Call Carregar(Var)
                conn_internet.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the largest id, because descending order makes it the first row that ExecuteScalar
    ''' reads.
    ''' </summary>
    Public Sub MoveUltimo()
        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "SELECT COUNT(*) FROM tb_usuario"
            cmd.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim total As Integer = cmd.ExecuteScalar
            conn_internet.Close()
            If total > 0 Then
                cmd.CommandText = "SELECT id FROM tb_usuario ORDER BY id desc"
                cmd.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                Dim Var As Integer = cmd.ExecuteScalar
                Call Carregar(Var)
                conn_internet.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Counts other rows named usuario, leaving out the row whose id is given, so editing row 4
    ''' named "ana" ignores row 4 itself. With the default id of 0, a row is left out only if it has
    ''' id 0. A result of 0 means the name is free, and exceptions reach the caller.
    ''' </summary>
    Public Function VerificaChave(usuario As String, Optional id As Integer = 0)
        Dim cmd As New MySqlCommand("", conn_internet)
        cmd.CommandText = "SELECT COUNT(*) FROM tb_usuario WHERE usuario = @usuario AND id <> @id"
        cmd.Parameters.Add("@usuario", MySqlDbType.VarChar).Value = usuario
        cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
        cmd.Connection = conn_internet
        If conn_internet.State = ConnectionState.Closed Then
            conn_internet.Open()
        End If
        Dim Var As Integer = cmd.ExecuteScalar
        conn_internet.Close()
        Return Var
    End Function


    ''' <summary>
    ''' Deletes every row with this usuario name, not a single id. The success box shows even when
    ''' no row matched, since the ExecuteNonQuery count is not checked.
    ''' </summary>
    Public Sub DeletaRegistro(usuario As String)

        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            With cmd
                ' sql
                .CommandText = "DELETE FROM tb_usuario WHERE usuario=?usuario"

                ' valores
                With .Parameters
                    .Add("?usuario", MySqlDbType.VarChar).Value = usuario
                End With
                .Connection = conn_internet

                ' executa
                conn_internet.Close()
                ' The Close just above makes this check always true, so the connection is opened
                ' fresh for the delete.
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                .ExecuteNonQuery()
                conn_internet.Close()
            End With

            MsgBox("Registro Deletado Com Sucesso")
        Catch ex As Exception
            MsgBox("Erro ao Deletar Registro", MsgBoxStyle.Exclamation)

        End Try


    End Sub

    ''' <summary>
    ''' When Status is "A", the row with this id is updated; any other Status inserts a new row and
    ''' id is unused. Status is reset to "" after success and after failure, so it must be set again
    ''' before each save.
    ''' </summary>
    Public Sub Gravar(id As Integer, usuario As String, senha As String, nivel As String, responsavel As String, rg As String, cpf As String, sic As Boolean)

        Try
            Dim cmd As New MySqlCommand("", conn_internet)
            If Status = "A" Then
                ' sql
                cmd.CommandText = "UPDATE tb_usuario SET usuario=@usuario, senha=@senha, nivel=@nivel, responsavel=@responsavel, rg=@rg, cpf=@cpf, sic=@sic " &
                                  "WHERE id = @id"
                ' valores
                cmd.Parameters.Add("@id", MySqlDbType.Int32).Value = id
            Else
                ' sql
                cmd.CommandText = "INSERT INTO tb_usuario(usuario, senha, nivel, responsavel, rg, cpf, sic) VALUES " +
                                  "(@usuario, @senha, @nivel, @responsavel, @rg, @cpf, @sic)"
            End If

            With cmd.Parameters
                .Add("@usuario", MySqlDbType.VarChar).Value = usuario
                .Add("@senha", MySqlDbType.VarChar).Value = senha
                ' nivel arrives as a String but is bound as Int32, so it must hold digits such as
                ' "2".
                .Add("@nivel", MySqlDbType.Int32).Value = nivel
                .Add("@responsavel", MySqlDbType.VarChar).Value = responsavel
                .Add("@rg", MySqlDbType.VarChar).Value = rg
                .Add("@cpf", MySqlDbType.VarChar).Value = cpf
                .Add("@sic", MySqlDbType.Bit).Value = sic
            End With

            ' executa
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            cmd.ExecuteNonQuery()
            conn_internet.Close()
            ' Clearing Status here returns the next save to insert mode unless the caller sets "A"
            ' again.
            Status = ""
        Catch ex As Exception
            Status = ""
            MsgBox("Erro na Gravação!" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation)
        End Try

    End Sub

End Class
