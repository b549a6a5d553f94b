' Reads and writes release-key records in tb_chave over conn_internet. BuscaCodigoEmpresa returns
' the company code of the record with the highest id, and Gravar inserts a new record stamped with
' the current time.
Imports MySql.Data.MySqlClient

Public Class dbLiberacaoChave
    ''' <summary>
    ''' Holds the last code found and keeps it between calls, so a lookup that finds no rows returns
    ''' the previous value, or Nothing on the first call.
    ''' </summary>
    Dim WKCodEmpresa As String

    Public Function BuscaCodigoEmpresa()
        Try
            Dim DS As New DataSet
            Dim DA As New MySqlDataAdapter("SELECT cod_empresa FROM tb_chave ORDER BY id DESC LIMIT 1", conn_internet)
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count > 0 Then
                Dim DR As DataRow = DS.Tables(0).Rows(0)
                WKCodEmpresa = DR("cod_empresa").ToString
                ' Pads a single-character code to two characters, so a stored 7 is returned as
                ' "07"; longer codes are unchanged.
                If Len(WKCodEmpresa) = 1 Then
                    WKCodEmpresa = "0" & WKCodEmpresa
                End If
            End If
            Return WKCodEmpresa
        Catch ex As Exception
            MessageBox.Show("ERROR" & vbNewLine + vbNewLine + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Public Sub Gravar(ByVal Chave As String, ByVal data_liberada As Date)
        Try
            ' The user and company written come from WkCodUsuario and WkCodEmp, not from the
            ' WKCodEmpresa field above. Any error is swallowed without a message.
            Dim SqlCmd As New MySqlCommand("", conn_internet) With {
                .CommandText = "INSERT INTO tb_chave (data_hora, chave, usuario, cod_empresa, data_liberada) VALUES (@data_hora, @chave, @usuario, @cod_empresa, @data_liberada)"
            }
            Dim parms As MySqlParameterCollection = SqlCmd.Parameters
            parms.Add("@data_hora", MySqlDbType.DateTime).Value = Date.Now
            parms.Add("@chave", MySqlDbType.VarChar).Value = Chave
            parms.Add("@usuario", MySqlDbType.Int32).Value = WkCodUsuario
            parms.Add("@cod_empresa", MySqlDbType.VarChar).Value = WkCodEmp
            parms.Add("@data_liberada", MySqlDbType.Date).Value = data_liberada
            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()
            SqlCmd.ExecuteNonQuery()
            conn_internet.Close()
        Catch
        End Try
    End Sub

End Class
