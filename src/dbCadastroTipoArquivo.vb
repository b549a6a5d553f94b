Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient

''' <summary>
''' Provides a TripleDES text cipher, clears and fills FrmCadastroTipoArquivo's controls, and
''' inserts submenus and filtros rows over the shared conn connection.
''' </summary>
Public Class dbCadastroTipoArquivo

    Private myKey As String
    Private des As TripleDESCryptoServiceProvider
    Private hashmd5 As MD5CryptoServiceProvider

    Sub New()
        des = New TripleDESCryptoServiceProvider()
        hashmd5 = New MD5CryptoServiceProvider()
        myKey = "CHAVE_CRIPTOGRAFIA"
    End Sub

    ''' <summary>
    ''' True encrypts and False decrypts. Both use the same key derived from myKey, so text
    ''' encrypted here decrypts back here. Decrypt expects Base64 input and throws on anything else.
    ''' </summary>
    Public Function clsCrypto(ByVal texto As String, ByVal Operacao As Boolean) As String
        If Operacao Then
            Return Crypt(texto)
        Else
            Return Decrypt(texto)
        End If
    End Function

    Private Function Decrypt(ByVal texto As String) As String
        ' MD5 gives 16 bytes, which TripleDES takes as a two-part key. The key is rebuilt on every
        ' call, so a change to myKey takes effect on the next call.
        des.Key = hashmd5.ComputeHash((New ASCIIEncoding()).GetBytes(myKey))
        des.Mode = CipherMode.ECB
        Dim desencrypta As ICryptoTransform = des.CreateDecryptor()
        Dim buff() As Byte = Convert.FromBase64String(texto)
        Return (New ASCIIEncoding()).GetString(desencrypta.TransformFinalBlock(buff, 0, buff.Length))
    End Function

    Private Function Crypt(ByVal texto As String) As String
        des.Key = hashmd5.ComputeHash((New ASCIIEncoding()).GetBytes(myKey))
        des.Mode = CipherMode.ECB
        Dim encrypt As ICryptoTransform = des.CreateEncryptor()
        ' ASCII encoding turns any non-ASCII character, such as 'ç', into '?', so Decrypt returns
        ' '?' in its place.
        Dim buff() As Byte = UnicodeEncoding.ASCII.GetBytes(texto)
        ' Default PKCS7 padding fills to 8-byte blocks, so 5 input bytes become 8 bytes and 12
        ' Base64 characters, while 8 input bytes become 16 bytes and 24 characters.
        Return Convert.ToBase64String(encrypt.TransformFinalBlock(buff, 0, buff.Length))
    End Function

    ''' <summary>
    ''' Clears the code and text fields only; the filter checkboxes are reset separately by
    ''' LimparCheck.
    ''' </summary>
    Public Sub Limpar()
        With FrmCadastroTipoArquivo
            .codigoTextBox.Clear()
            .descricaoComboBox.SelectedIndex = -1
            .nomeSubMenuTextBox.Clear()
            .descricaoSubMenuTextBox.Clear()
        End With
    End Sub

    Public Sub LimparCheck()
        With FrmCadastroTipoArquivo
            .exercicioCheckBox.Checked = False
            .exercicioInicialCheckBox.Checked = False
            .exercicioFinalCheckBox.Checked = False
            .dataCheckBox.Checked = False
            .dataInicialCheckBox.Checked = False
            .dataFinalCheckBox.Checked = False
            .mesCheckBox.Checked = False
            .numeroCheckBox.Checked = False
        End With
    End Sub

    Public Sub NomesMenu()
        Try
            ' Every menu except IDs 9, 10, 11 and 12 is listed. A failure is swallowed and leaves
            ' the list unbound.
            Dim da As New MySqlDataAdapter("SELECT ID, Name FROM menus WHERE ID <> 9 AND ID <> 10 AND ID <> 11 AND ID <> 12", conn)
            Dim ds As New DataSet
            da.Fill(ds)
            With FrmCadastroTipoArquivo
                .descricaoComboBox.DataSource = ds.Tables(0).DefaultView
                .descricaoComboBox.DisplayMember = "Name"
                .descricaoComboBox.ValueMember = "ID"
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one submenus row and returns True, or closes conn and returns False on any error.
    ''' The caller must inspect the result, since no message is shown.
    ''' </summary>
    Public Function Gravar(_idmenu As String, _texto As String, _filtro As String, _descricao As String)
        Try
            Dim cmd As New MySqlCommand("", conn)
            With cmd
                .CommandText = "INSERT INTO submenus (IDMenu, Texto, Filtro, Descricao) VALUES (?IDMenu, ?Texto, ?Filtro, ?Descricao)"
                With .Parameters
                    ' _idmenu arrives as a String but is bound as Int32, so it must be numeric
                    ' text such as the menu list's selected ID.
                    .Add("?IDMenu", MySqlDbType.Int32).Value = _idmenu
                    .Add("?Texto", MySqlDbType.VarChar).Value = _texto
                    .Add("?Filtro", MySqlDbType.VarChar).Value = _filtro
                    .Add("?Descricao", MySqlDbType.VarChar).Value = _descricao
                End With
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
                .ExecuteNonQuery()
            End With
            conn.Close()
            Return True
        Catch ex As Exception
            conn.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Inserts one filtros row for the filter type, storing each flag as a bit. It returns True or
    ''' False in the same way as Gravar.
    ''' </summary>
    Public Function GravarFiltros(_tipo As String, _exercicio As Boolean, _exercicio_inicial As Boolean, _exercicio_final As Boolean, _data As Boolean, _data_inicial As Boolean, _data_final As Boolean, _mes As Boolean, _numero As Boolean, _descricao As Boolean)
        Try
            Dim cmd As New MySqlCommand("", conn)
            With cmd
                .CommandText = "INSERT INTO filtros (Filtro , Exercicio , ExercicioInicial , ExercicioFinal , Data , DataInicial , DataFinal , Mes , Numero , Descricao) VALUES (?Filtro , ?Exercicio , ?ExercicioInicial , ?ExercicioFinal , ?Data , ?DataInicial , ?DataFinal , ?Mes , ?Numero , ?Descricao)"
                With .Parameters
                    .Add("?Filtro", MySqlDbType.VarChar).Value = _tipo
                    .Add("?Exercicio", MySqlDbType.Bit).Value = _exercicio
                    .Add("?ExercicioInicial", MySqlDbType.Bit).Value = _exercicio_inicial
                    .Add("?ExercicioFinal", MySqlDbType.Bit).Value = _exercicio_final
                    .Add("?Data", MySqlDbType.Bit).Value = _data
                    .Add("?DataInicial", MySqlDbType.Bit).Value = _data_inicial
                    .Add("?DataFinal", MySqlDbType.Bit).Value = _data_final
                    .Add("?Mes", MySqlDbType.Bit).Value = _mes
                    .Add("?Numero", MySqlDbType.Bit).Value = _numero
                    .Add("?Descricao", MySqlDbType.Bit).Value = _descricao
                End With
                If conn.State = ConnectionState.Closed Then
                    conn.Open()
                End If
                .ExecuteNonQuery()
            End With
            conn.Close()
            Return True
        Catch ex As Exception
            conn.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Predicts the next submenus ID as MAX(ID)+1, so a maximum of 7 gives "8" and an empty table
    ''' gives "1". The value is returned as text, or as "" after an error message.
    ''' </summary>
    Public Function NewCode()
        Try
            Dim cmd As New MySqlCommand("SELECT MAX(ID) FROM submenus", conn)
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim Var As String = cmd.ExecuteScalar.ToString
            ' MAX over an empty table returns NULL, and ToString of DBNull is an empty string, so
            ' the Var = "" test is what detects an empty table.
            If IsDBNull(Var) Or Var = "" Or Var = Nothing Then
                Var = 1
            Else
                Var = CDbl(Var) + 1
            End If
            conn.Close()
            Return Var
        Catch ex As Exception
            MsgBox("ERRO: " + ex.Message)
            Return ""
        End Try
    End Function

End Class
