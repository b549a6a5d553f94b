Imports MySql.Data.MySqlClient
''' <summary>
''' Every method here runs against the shared conn_internet connection, except Conexao, which uses
''' conn. Each opens the connection only if it is closed and closes it after one scalar read.
''' Several store their result in shared Wk variables that other methods later read.
''' </summary>
Public Class dbLogin
    ''' <summary>
    ''' Looks up machine_name for the user that VerificaLogin stored in WkCodUsuario and WkUsuario,
    ''' so it can only find a row after a successful login. The function has no declared type, so on
    ''' any error the caller gets the integer 0 instead of a string.
    ''' </summary>
    Function RETORNA_MACHINE_NAME()
        Try
            Dim dba As New MySqlCommand("", conn_internet)

            dba.Connection = conn_internet
            dba.CommandText = "SELECT machine_name FROM tb_login WHERE usuario=@usuario AND nome_usuario=@nome_usuario"

            With dba.Parameters
                .Add("@usuario", MySqlDbType.Int32).Value = WkCodUsuario
                .Add("@nome_usuario", MySqlDbType.VarChar).Value = WkUsuario
            End With

            ' Opening only when closed lets the method reuse a connection a caller already opened.
            ' It is still closed below once the value is read.
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            ' ExecuteScalar yields the first column of the first row, or Nothing when no login row
            ' matches.
            Dim machine_name As String = (dba.ExecuteScalar)

            conn_internet.Close()

            Return machine_name

        Catch
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Reads codigo from tb_empresa with no filter, so with several companies it takes whichever
    ''' row the server returns first. The value is kept in WkCodEmp, which VERIFICA_CNPJ_LOGADO uses
    ''' as its key, so CodEmp must run first.
    ''' </summary>
    Function CodEmp() As Integer
        Try
            Dim dba As New MySqlCommand("", conn_internet)

            dba.CommandText = "SELECT codigo FROM tb_empresa"
            dba.Connection = conn_internet

            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            WkCodEmp = dba.ExecuteScalar()
            conn_internet.Close()

            Return WkCodEmp

        Catch
            ' If the failure happens before the assignment, WkCodEmp keeps its old value while the
            ' caller gets 0.
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Fetches the cnpj of the company whose codigo is in WkCodEmp, caches it in WkCnpjEmp and
    ''' returns it. Errors yield 0.
    ''' </summary>
    Function VERIFICA_CNPJ_LOGADO()
        Try
            Dim dba As New MySqlCommand("SELECT cnpj FROM tb_empresa WHERE codigo=?codigo", conn_internet)

            dba.Parameters.Add("?codigo", MySqlDbType.Int32).Value = WkCodEmp.ToString
            dba.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            WkCnpjEmp = dba.ExecuteScalar()
            conn_internet.Close()

            Return WkCnpjEmp

        Catch
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Same lookup as RETORNA_MACHINE_NAME, but for ip_address, with the same dependence on the
    ''' login globals and the same 0 on error.
    ''' </summary>
    Function RETORNA_IP_ADDRESS()
        Try
            Dim dba As New MySqlCommand("", conn_internet)

            dba.Connection = conn_internet
            dba.CommandText = "SELECT ip_address FROM tb_login WHERE usuario=@usuario AND nome_usuario=@nome_usuario"

            With dba.Parameters
                .Add("@usuario", MySqlDbType.Int32).Value = WkCodUsuario
                .Add("@nome_usuario", MySqlDbType.VarChar).Value = WkUsuario
            End With

            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim ip_address As String = (dba.ExecuteScalar)

            conn_internet.Close()

            Return ip_address

        Catch
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Checks the user and password pair against tb_usuario with four queries that share the same
    ''' parameters: a count, then nivel, id and sic. Only a count above zero fills WkAdm, WkUsuario,
    ''' WkCodUsuario and WkSIC and returns True. A miss returns False and leaves those variables
    ''' untouched.
    ''' </summary>
    Function VerificaLogin(ByVal usuario As String, ByVal senha As String)
        Try
            Dim dba2 As New MySqlCommand("", conn_internet)
            dba2.CommandText = "SELECT COUNT(*) FROM tb_usuario WHERE usuario = @usuario AND senha = @senha"
            dba2.Parameters.Add("@usuario", MySqlDbType.VarChar).Value = usuario
            dba2.Parameters.Add("@senha", MySqlDbType.VarChar).Value = senha

            dba2.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim n_linhas4 As Integer = dba2.ExecuteScalar
            conn_internet.Close()

            If n_linhas4 > 0 Then
                Dim dba As New MySqlCommand("", conn_internet)
                dba.CommandText = "SELECT nivel FROM tb_usuario WHERE usuario = @usuario AND senha = @senha"
                dba.Parameters.Add("@usuario", MySqlDbType.VarChar).Value = usuario
                dba.Parameters.Add("@senha", MySqlDbType.VarChar).Value = senha

                dba.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If

                WkAdm = dba.ExecuteScalar
                conn_internet.Close()

                Dim dba4 As New MySqlCommand("", conn_internet)
                dba4.CommandText = "SELECT id FROM tb_usuario WHERE usuario = @usuario AND senha = @senha"
                dba4.Parameters.Add("@usuario", MySqlDbType.VarChar).Value = usuario
                dba4.Parameters.Add("@senha", MySqlDbType.VarChar).Value = senha

                dba4.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                ' WkUsuario is set from the argument before the id is read. If the id query then
                ' throws, the catch returns False while WkUsuario already holds the new name.
                WkUsuario = usuario
                WkCodUsuario = dba4.ExecuteScalar
                conn_internet.Close()

                Dim dba3 As New MySqlCommand("", conn_internet)
                dba3.CommandText = "SELECT sic FROM tb_usuario WHERE usuario = @usuario AND senha = @senha"

                dba3.Parameters.Add("@usuario", MySqlDbType.VarChar).Value = usuario
                dba3.Parameters.Add("@senha", MySqlDbType.VarChar).Value = senha

                dba3.Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                WkSIC = dba3.ExecuteScalar
                conn_internet.Close()

                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True when tb_chave has no rows (a count of 0) and also when the query fails. Any
    ''' existing row gives False.
    ''' </summary>
    Function VerificaChave()
        Try
            Dim dba2 As New MySqlCommand("", conn_internet)

            dba2.CommandText = "SELECT COUNT(*) FROM tb_chave"
            dba2.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim n_linhas4 As Integer = dba2.ExecuteScalar
            conn_internet.Close()

            If n_linhas4 > 0 Then
                Return False
            Else
                Return True
            End If

        Catch
            Return True
        End Try

    End Function
    Function VerificaChaveLiberada() As String
        Try
            Dim dba2 As New MySqlCommand("", conn_internet)

            ' Sorting data_liberada in descending order makes the scalar read return the latest
            ' date.
            dba2.CommandText = "SELECT data_liberada FROM tb_chave order by data_liberada desc"
            dba2.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            ' The date is kept in WkLiberado and returned as text, while any exception yields the
            ' literal "Erro".
            WkLiberado = dba2.ExecuteScalar
            conn_internet.Close()
            Dim [lib] As String
            [lib] = WkLiberado
            Return [lib]
        Catch
            Return "Erro"
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as VerificaChave, applied to tb_empresa: True when the table is empty or the
    ''' query fails, False once any company exists.
    ''' </summary>
    Function VerificaEmpresas()
        Try
            Dim dba2 As New MySqlCommand("", conn_internet)

            dba2.CommandText = "SELECT COUNT(*) FROM tb_empresa"
            dba2.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim n_linhas4 As Integer = dba2.ExecuteScalar
            conn_internet.Close()

            If n_linhas4 > 0 Then
                Return False
            Else
                Return True
            End If


        Catch
            Return True
        End Try

    End Function


    ''' <summary>
    ''' Probes the conn connection by opening and closing it. An empty string means it opened, and
    ''' "Erro" means an exception. A connection that was already open is also closed by this call.
    ''' </summary>
    Function Conexao()
        Try
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            conn.Close()

            Return ""

        Catch ex As Exception
            Return "Erro"
        End Try
    End Function

    ''' <summary>
    ''' Same open-and-close probe, applied to conn_internet.
    ''' </summary>
    Function ConexaoMySql()
        Try
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            conn_internet.Close()

            Return ""

        Catch ex As Exception
            Return "Erro"
        End Try
    End Function

    ''' <summary>
    ''' Returns True when tb_usuario is empty or holds no user with nivel 10, and False once such a
    ''' user exists. For example, 3 users with none at level 10 gives True. It has no Try, so
    ''' database errors reach the caller.
    ''' </summary>
    Function VerificaUsuarios()
        Dim dba2 As New MySqlCommand("", conn_internet)

        dba2.CommandText = "SELECT COUNT(*) FROM tb_usuario"
        dba2.Connection = conn_internet
        If conn_internet.State = ConnectionState.Closed Then
            conn_internet.Open()
        End If

        Dim n_linhas4 As Integer = dba2.ExecuteScalar
        conn_internet.Close()

        If n_linhas4 > 0 Then
            Dim dba As New MySqlCommand("", conn_internet)
            ' The second count reuses dba2, so its text is replaced and the ?nivel parameter added
            ' before it runs again.
            dba2.CommandText = "SELECT COUNT(*) FROM tb_usuario WHERE nivel=?nivel"
            dba2.Parameters.Add("?nivel", MySqlDbType.Int32).Value = 10

            dba2.Connection = conn_internet
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            Dim n_linhas2 As Integer = dba2.ExecuteScalar
            conn_internet.Close()

            If n_linhas2 > 0 Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function


End Class
