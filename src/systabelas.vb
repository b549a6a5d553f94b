' Keeps the database schema in step with the installed program. VerificaVersao_Update compares the
' file version of AdministrativoWeb.exe with the last version recorded in sys_atualizacao. When
' the file is newer, it runs the schema steps in VerificaBanco and records the run. Versions are
' compared as numbers built by Trata_Versao. Each database step uses the shared conn_internet,
' opens it when it is closed, closes it in Finally and catches its own exceptions, so a failed
' step does not stop the next one.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Data.SqlClient

Module systabelas
    Function Versao_Atual(ByVal caminho As String)
        Return FileVersionInfo.GetVersionInfo(caminho).FileVersion
    End Function

    ''' <summary>
    ''' Reads the versao of the highest id, the row AtualizaVersao inserted last. No row, an empty
    ''' value or any error gives "0000", which Trata_Versao turns into 0, so any file version counts
    ''' as newer.
    ''' </summary>
    Function VerificaVersao() As String
        Try
            Dim cmd As New MySqlCommand("SELECT versao FROM sys_atualizacao ORDER BY id DESC LIMIT 1", conn_internet)
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim ds As String = cmd.ExecuteScalar
            If ds = Nothing Or ds = "" Then
                ds = "0000"
            Else
            End If
            Return ds
        Catch ex As Exception
            VerificaVersao = "0000"
        Finally
            conn_internet.Close()
        End Try
    End Function

    ''' <summary>
    ''' Appends one row per update with machine name, IP, local time, duration and version. If the
    ''' insert fails, the stored version stays lower and the update runs again at the next check.
    ''' </summary>
    Sub AtualizaVersao(ByVal versao As String, ByVal duracao As String)
        Try
            Dim cmd As New MySqlCommand("INSERT INTO sys_atualizacao (nome_maquina, ip, data_hora, duracao, versao) VALUES (?nome_maquina, ?ip, ?data_hora, ?duracao, ?versao)", conn_internet)
            cmd.Parameters.Add("?nome_maquina", MySqlDbType.VarChar).Value = Environment.MachineName
            cmd.Parameters.Add("?ip", MySqlDbType.VarChar).Value = ObtemEnderecoIP()
            cmd.Parameters.Add("?data_hora", MySqlDbType.DateTime).Value = DateTime.Now
            cmd.Parameters.Add("?duracao", MySqlDbType.VarChar).Value = duracao
            cmd.Parameters.Add("?versao", MySqlDbType.VarChar).Value = versao
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            conn_internet.Close()
        End Try
    End Sub

    Function Trata_Versao(ByVal Versao As String) As String
        Dim Verifica() As String = Split(Versao, ".")
        Versao = ""
        For i As Integer = 0 To Verifica.Length - 1
            If Verifica(i).Length > 1 Then
                If Mid(Verifica(i), 1, 1) = 0 Then
                    Verifica(i) = Mid(Verifica(i), 2)
                End If
            End If
            ' Each part takes five digits, enough for any part of a file version, so the joined
            ' number keeps the order of the versions: 1.10.0.0 comes after 1.9.0.0.
            Versao = Versao + Verifica(i).PadLeft(5, "0"c)
        Next
        Return Versao
    End Function

    Sub VerificaVersao_Update()
        Try
            sys_atualizacao()
            Dim Dir_Arquivos As String
            Dir_Arquivos = Windows.Forms.Application.StartupPath & "\AdministrativoWeb.exe"
            Dim Versao_Arquivo As String = Versao_Atual(Dir_Arquivos)
            ' The joined digits are converted to Decimal. A version recorded before parts took five
            ' digits each counts as older, so the update runs once more.
            Dim Versao_Banco As Decimal = Trata_Versao(VerificaVersao) ' PEGA DIRETAMENTE DO BANCO A ÚLTIMA VERSÃO REGISTRADA
            Dim Versao_Nova As Decimal = Trata_Versao(Versao_Arquivo)
            Dim nome_maquina As String = Environment.MachineName
            Dim inicio_download As String
            If Versao_Nova > Versao_Banco Then
                ' DateDiff in seconds gives a whole number, stored as text in duracao.
                inicio_download = DateTime.Now
                VerificaBanco()
                Dim duracao As String = DateDiff(DateInterval.Second, Convert.ToDateTime(inicio_download), DateTime.Now)
                ' The joined number form, for example 1000020000300004 for 1.2.3.4, is stored rather
                ' than the dotted version. Trata_Versao leaves it unchanged when it is read back.
                AtualizaVersao(Versao_Nova, duracao)
            Else
            End If
        Catch
        End Try
    End Sub

    Sub CriaTabelaBancoSaudeLog()
    End Sub

    ''' <summary>
    ''' Concatenates an ALTER TABLE ADD from its arguments. DECIMAL takes (tamanho,escala), VARCHAR
    ''' takes (tamanho), and other types get no size. Trim drops the spaces left by empty INT
    ''' options. Errors, including adding an existing column, are swallowed, so the same call can
    ''' run on every update.
    ''' </summary>
    Sub CriaColuna(ByVal nome_coluna As String, ByVal tipo As String, ByVal tamanho As String, ByVal escala As Integer, ByVal nulo As Boolean, ByVal primarykey As Boolean, ByVal identity As Boolean, ByVal nome_tabela As String)
        Try
            Dim criar_coluna As String = ""
            If tipo = "INT" Then
                criar_coluna = Trim("ALTER TABLE " & nome_tabela & " ADD " & nome_coluna & " " & tipo & " " & IIf(nulo = True, "NULL", "NOT NULL") & " " & IIf(primarykey = True, "PRIMARY KEY", "") & " " & IIf(identity = True, "IDENTITY(1,1)", ""))
            ElseIf tipo = "DECIMAL" Then
                criar_coluna = Trim("ALTER TABLE " & nome_tabela & " ADD " & nome_coluna & " " & tipo & "(" & tamanho & "," & escala & ") " & IIf(nulo = True, "NULL", "NOT NULL"))
            ElseIf tipo = "VARCHAR" Then
                criar_coluna = Trim("ALTER TABLE " & nome_tabela & " ADD " & nome_coluna & " " & tipo & "(" & tamanho & ") " & IIf(nulo = True, "NULL", "NOT NULL"))
            Else
                criar_coluna = Trim("ALTER TABLE " & nome_tabela & " ADD " & nome_coluna & " " & tipo & " " & IIf(nulo = True, "NULL", "NOT NULL"))
            End If
            Dim SqlComm As New MySqlCommand(criar_coluna, conn_internet)
            If conn_internet.State = Data.ConnectionState.Closed Then
                conn_internet.Open()
            End If
            SqlComm.ExecuteNonQuery()
        Catch ex As Exception
        Finally
            conn_internet.Close()
        End Try
    End Sub

    ''' <summary>
    ''' SHOW TABLES LIKE returns the table name or no row. Nothing compares equal to "" in VB, so
    ''' the result is the text "0" when the table is missing and "1" when it is present.
    ''' </summary>
    Function VerificaTabela(ByVal nome_tabela As String) As String
        Try
            Dim cmd As New MySqlCommand("SHOW TABLES LIKE ?nome_tabela", conn_internet)
            cmd.Parameters.Add("?nome_tabela", MySqlDbType.VarChar).Value = nome_tabela
            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If
            Dim r As String = cmd.ExecuteScalar
            If r = "" Then
                r = 0
            Else
                r = 1
            End If
            Return r
        Catch ex As Exception
        Finally
            conn_internet.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs on every newer version, so each step here must tolerate running again.
    ''' </summary>
    Sub VerificaBanco()
        sys_atualizacao()
        tb_empresa()
    End Sub

    Sub sys_atualizacao()
        Try
            If VerificaTabela("sys_atualizacao") = 0 Then
                Dim cmd As New MySqlCommand("CREATE TABLE sys_atualizacao (id INT(9) NOT NULL AUTO_INCREMENT PRIMARY KEY, nome_maquina VARCHAR(50) NULL, ip VARCHAR(20) NULL, data_hora datetime NULL, duracao VARCHAR(10) NULL, versao VARCHAR(20) NULL)", conn_internet)
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
        Finally
            conn_internet.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a nullable smtp VARCHAR(130) column. Once it exists, the ALTER fails inside CriaColuna
    ''' and is ignored.
    ''' </summary>
    Sub tb_empresa()
        Try
            CriaColuna("smtp", "VARCHAR", 130, 0, True, False, False, "tb_empresa")
        Catch ex As Exception
        Finally
            conn_internet.Close()
        End Try
    End Sub

End Module
