Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Net

Module cadsis

    Public conn As New MySqlConnection, conn_temp As New SqlClient.SqlConnection, conn_internet As New MySqlConnection
    Public WkCodEmp As Integer
    Public WkCnpjEmp As String, Login As Integer, WkUpdateSystem As Boolean = False, Status As String, StringConexao As String, StringConexaoInternet As String, rel_caminho As String, WIconexaoIP As String = ""
    Public WkCodUsuario, WkCodGerador As Integer, WkLiberado As Nullable(Of Date), WkUsuario, WkAdm As String, WkSIC As Boolean, TipoArquivo As String
    Public _table, ID_SIC, ID_UPDATE_SIC, _VIEWFLAG, _NOME_EMPRESA, MAIL_SIC, PASS_SIC, _SMTP, _PORT As String, _SSL As Boolean, objwebclient As New System.Net.WebClient
    Public WkOrgao, WkCodUser As Integer, WkEmpresa As String

    ''' <summary>
    ''' Removes every tb_login row whose usuario equals coduser, which undoes the row
    ''' LOGANDO_SISTEMA writes. Errors are shown in a message box and are not passed to the caller.
    ''' </summary>
    Public Sub DeletaUsuarioLogado(ByVal coduser As String)
        Try

            Dim cmd As New MySqlCommand("", conn_internet)
            cmd.CommandText = "DELETE FROM tb_login WHERE usuario=?usuario"

            With cmd.Parameters
                .Add("?usuario", MySqlDbType.VarChar).Value = coduser
            End With

            With cmd
                .Connection = conn_internet

                ' Closing first means the delete always runs on a connection opened here, whatever
                ' state an earlier call left conn_internet in. It is closed again right after, so
                ' the connection stays closed between calls.
                conn_internet.Close()
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                .ExecuteNonQuery()
                conn_internet.Close()
            End With

        Catch ex As Exception
            MessageBox.Show("ERROR" & vbCrLf & vbCrLf & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the connection settings from the VB program-settings store under "BWAdm_Web"/"Padrao"
    ''' and builds the connection strings for conn_internet and conn. It returns "" on success and
    ''' "Erro" only when an exception escapes. Decrypt returns "" on its own failures, so a bad
    ''' stored user or password gives an empty credential rather than "Erro".
    ''' </summary>
    Public Function busca_parametros_web()
        Try
            Dim db_path, db_database, db_user, db_password, db_porta As String

            db_path = GetSetting("BWAdm_Web", "Padrao", "ip", "")
            db_database = GetSetting("BWAdm_Web", "Padrao", "basedados", "")
            ' conn uses the "base" setting as its database while conn_internet uses "basedados".
            ' Both share the same server, credentials and port.
            Dim banco As String = GetSetting("BWAdm_Web", "Padrao", "base", "")
            ' User and password are stored encrypted. They can only be read back if they were
            ' written by Encrypt with the same Crypt-derived key and useHashing set to True.
            db_user = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuario", ""),
                                       Crypt("Â×¹µ±²"), True)
            db_password = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senha", ""),
                                       Crypt("Â×¹µ±²"), True)
            db_porta = GetSetting("BWAdm_Web", "Padrao", "porta", "")

            ' The strings are only assigned here and nothing is opened. Wrong settings therefore
            ' surface at the first Open in a later query.
            conn_internet.ConnectionString = "server=" & db_path & ";user id=" & db_user & ";password=" & db_password & ";database=" & db_database & ";port=" & db_porta & InterceptorColacoes.Opcao
            conn.ConnectionString = "server=" & db_path & ";user id=" & db_user & ";password=" & db_password & ";database=" & banco & ";port=" & db_porta & "; respect binary flags=false" & InterceptorColacoes.Opcao
            ' rel_caminho is conn_internet's string with the binary-flags option appended, so it
            ' points at the "basedados" database, not at conn's "base".
            rel_caminho = conn_internet.ConnectionString & " ; respect binary flags=false"

            busca_parametros_web = ("")
        Catch ex As Exception
            busca_parametros_web = ("Erro")
        End Try

    End Function

    ''' <summary>
    ''' Busy-waits while pumping window messages, until the seconds field of the clock equals that
    ''' of the target time. Only the seconds field is compared. Example: called at 10:00:58 with 5,
    ''' the target second is 03, so it returns at 10:01:03. With 0 or any multiple of 60 the fields
    ''' already match, so it returns at once.
    ''' </summary>
    Public Sub Wait(ByVal Segundos As Integer)
        Dim hora As DateTime

        hora = TimeOfDay.AddSeconds(Segundos)

        While TimeOfDay.Second <> hora.Second
            ' DoEvents keeps the window responsive during the wait, which also means other event
            ' handlers can run before Wait returns.
            Application.DoEvents()
        End While

    End Sub

    ''' <summary>
    ''' Counts the rows of tb_configuracao_web. It returns 0 both for an empty table and after
    ''' showing an error, so callers cannot tell the two cases apart.
    ''' </summary>
    Public Function VerificaConfigWeb()
        Dim cmd As MySqlCommand, dado As Integer
        Try
            cmd = New MySqlCommand("SELECT COUNT(*) FROM tb_configuracao_web", conn_internet)

            If conn_internet.State = ConnectionState.Closed Then
                conn_internet.Open()
            End If

            ' ExecuteScalar returns the COUNT as an Object, and VB converts it implicitly to
            ' Integer here.
            dado = cmd.ExecuteScalar()
            conn_internet.Close()

            Return dado

        Catch ex As Exception
            MessageBox.Show("ERRO" & vbCrLf & vbCrLf & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' KeyPress-style filter: returns the key code to keep, or 0 to drop the key. The code is
    ''' upper-cased before the test, so the kept value is the upper-case letter. Example: 'a' (97)
    ''' returns 65, and '3' returns 0.
    ''' </summary>
    Public Function SoLETRAS(ByVal KeyAscii As Integer) As Integer
        KeyAscii = Asc(UCase(Chr(KeyAscii)))

        If InStr("AÃÁBCÇDEÉÊFGHIÍJKLMNOPQRSTUÚVWXYZ", Chr(KeyAscii)) = 0 Then
            SoLETRAS = 0
        Else
            SoLETRAS = KeyAscii
        End If
        ' Back, Enter and Space have key codes 8, 13 and 32, the same as their character codes.
        ' These checks let those keys through after the letter test has set the result to 0.
        If KeyAscii = Keys.Back Then
            SoLETRAS = KeyAscii
            Exit Function
        End If
        If KeyAscii = Keys.Enter Then
            SoLETRAS = KeyAscii
            Exit Function
        End If
        If KeyAscii = Keys.Space Then
            SoLETRAS = KeyAscii
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' Same filter for digits only. Example: '5' (53) returns 53 and 'x' returns 0. Back, Enter and
    ''' Space pass through unchanged.
    ''' </summary>
    Public Function SoNumeros(ByVal Keyascii As Short) As Short
        If InStr("1234567890", Chr(Keyascii)) = 0 Then
            SoNumeros = 0
        Else
            SoNumeros = Keyascii
        End If
        Select Case Keyascii
            Case Keys.Back
                SoNumeros = Keyascii
                Exit Function
            Case Keys.Enter
                SoNumeros = Keyascii
                Exit Function
            Case Keys.Space
                SoNumeros = Keyascii
                Exit Function
        End Select
    End Function

    ''' <summary>
    ''' Same filter, keeping only the four characters / * - +. Back, Enter and Space pass through as
    ''' well.
    ''' </summary>
    Public Function SoOperadores(ByVal Keyascii As Short) As Short
        If InStr("/*-+", Chr(Keyascii)) = 0 Then
            SoOperadores = 0
        Else
            SoOperadores = Keyascii
        End If
        Select Case Keyascii
            Case Keys.Back
                SoOperadores = Keyascii
                Exit Function
            Case Keys.Enter
                SoOperadores = Keyascii
                Exit Function
            Case Keys.Space
                SoOperadores = Keyascii
                Exit Function
        End Select
    End Function

    ''' <summary>
    ''' Toolbar state for browsing: items 2 and 4 are disabled and the others are enabled, then the
    ''' fields are locked. Item 5 is never touched by these three routines. The toolbar must have at
    ''' least 11 items, or Item(10) throws.
    ''' </summary>
    Public Sub BotaoInicio(ByVal TBarra As ToolStrip, ByVal Frame As Panel)
        TBarra.Items.Item(0).Enabled = True
        TBarra.Items.Item(1).Enabled = True
        TBarra.Items.Item(2).Enabled = False
        TBarra.Items.Item(3).Enabled = True
        TBarra.Items.Item(4).Enabled = False
        TBarra.Items.Item(6).Enabled = True
        TBarra.Items.Item(7).Enabled = True
        TBarra.Items.Item(8).Enabled = True
        TBarra.Items.Item(9).Enabled = True
        TBarra.Items.Item(10).Enabled = True
        SetTravar(Frame)
    End Sub

    ''' <summary>
    ''' Exact mirror of BotaoInicio: every item it enables is disabled here and vice versa, and the
    ''' fields are unlocked through SetDestravar.
    ''' </summary>
    Public Sub BotaoNovoAlterar(ByVal TBarra As ToolStrip, ByVal Frame As Panel)
        TBarra.Items.Item(0).Enabled = False
        TBarra.Items.Item(1).Enabled = False
        TBarra.Items.Item(2).Enabled = True
        TBarra.Items.Item(3).Enabled = False
        TBarra.Items.Item(4).Enabled = True
        TBarra.Items.Item(6).Enabled = False
        TBarra.Items.Item(7).Enabled = False
        TBarra.Items.Item(8).Enabled = False
        TBarra.Items.Item(9).Enabled = False
        TBarra.Items.Item(10).Enabled = False
        SetDestravar(Frame)
    End Sub

    ''' <summary>
    ''' Search state: only item 10 stays enabled and the fields are locked.
    ''' </summary>
    Public Sub BotaoPesquisa(ByVal TBarra As ToolStrip, ByVal Frame As Panel)
        TBarra.Items.Item(0).Enabled = False
        TBarra.Items.Item(1).Enabled = False
        TBarra.Items.Item(2).Enabled = False
        TBarra.Items.Item(3).Enabled = False
        TBarra.Items.Item(4).Enabled = False
        TBarra.Items.Item(6).Enabled = False
        TBarra.Items.Item(7).Enabled = False
        TBarra.Items.Item(8).Enabled = False
        TBarra.Items.Item(9).Enabled = False
        TBarra.Items.Item(10).Enabled = True
        SetTravar(Frame)
    End Sub

    ''' <summary>
    ''' Unlocks the editing controls of a panel to a fixed depth. It reaches direct children, the
    ''' children of a nested Panel, GroupBox or TabControl, and the controls on that TabControl's
    ''' pages. Anything nested deeper is not reached. Text boxes become editable through ReadOnly
    ''' instead of Enabled, so their text stays readable and selectable in both states.
    ''' </summary>
    Public Sub SetDestravar(ByVal painel As Panel)
        For Each Ctrl As Control In painel.Controls
            If TypeOf Ctrl Is Panel Then
                For Each Ctr2 As Control In Ctrl.Controls
                    If TypeOf Ctr2 Is TextBox Then DirectCast(Ctr2, TextBox).ReadOnly = False
                    If TypeOf Ctr2 Is MaskedTextBox Then DirectCast(Ctr2, MaskedTextBox).ReadOnly = False
                    If TypeOf Ctr2 Is ComboBox Then DirectCast(Ctr2, ComboBox).Enabled = True
                    If TypeOf Ctr2 Is Button Then DirectCast(Ctr2, Button).Enabled = True
                    If TypeOf Ctr2 Is TabPage Then DirectCast(Ctr2, TabPage).Enabled = True
                    If TypeOf Ctr2 Is GroupBox Then DirectCast(Ctr2, GroupBox).Enabled = True
                Next

            End If
            If TypeOf Ctrl Is GroupBox Then
                For Each Ctr2 As Control In Ctrl.Controls
                    If TypeOf Ctr2 Is TextBox Then DirectCast(Ctr2, TextBox).ReadOnly = False
                    If TypeOf Ctr2 Is MaskedTextBox Then DirectCast(Ctr2, MaskedTextBox).ReadOnly = False
                    If TypeOf Ctr2 Is ComboBox Then DirectCast(Ctr2, ComboBox).Enabled = True
                    If TypeOf Ctr2 Is Button Then DirectCast(Ctr2, Button).Enabled = True
                    If TypeOf Ctr2 Is TabPage Then DirectCast(Ctr2, TabPage).Enabled = True
                    If TypeOf Ctr2 Is GroupBox Then DirectCast(Ctr2, GroupBox).Enabled = True
                Next

            End If

            ' A TabControl's Controls collection holds its TabPages, which is why the third loop
            ' below reaches the fields placed on each page.
            If TypeOf Ctrl Is TabControl Then
                For Each Ctr2 As Control In Ctrl.Controls
                    If TypeOf Ctr2 Is TextBox Then DirectCast(Ctr2, TextBox).ReadOnly = False
                    If TypeOf Ctr2 Is MaskedTextBox Then DirectCast(Ctr2, MaskedTextBox).ReadOnly = False
                    If TypeOf Ctr2 Is ComboBox Then DirectCast(Ctr2, ComboBox).Enabled = True
                    If TypeOf Ctr2 Is Button Then DirectCast(Ctr2, Button).Enabled = True
                    If TypeOf Ctr2 Is GroupBox Then DirectCast(Ctr2, GroupBox).Enabled = True
                    ' Pages under a TabControl keep their own Enabled state; only the controls on
                    ' them are changed.
                    If TypeOf Ctr2 Is TabPage Then

                        For Each Ctr3 As Control In Ctr2.Controls
                            If TypeOf Ctr3 Is TextBox Then DirectCast(Ctr3, TextBox).ReadOnly = False
                            If TypeOf Ctr3 Is MaskedTextBox Then DirectCast(Ctr3, MaskedTextBox).ReadOnly = False
                            If TypeOf Ctr3 Is ComboBox Then DirectCast(Ctr3, ComboBox).Enabled = True
                            If TypeOf Ctr3 Is Button Then DirectCast(Ctr3, Button).Enabled = True
                            If TypeOf Ctr3 Is GroupBox Then DirectCast(Ctr3, GroupBox).Enabled = True
                        Next

                    End If
                Next

            End If
            If TypeOf Ctrl Is TextBox Then DirectCast(Ctrl, TextBox).ReadOnly = False
            If TypeOf Ctrl Is MaskedTextBox Then DirectCast(Ctrl, MaskedTextBox).ReadOnly = False
            If TypeOf Ctrl Is ComboBox Then DirectCast(Ctrl, ComboBox).Enabled = True
            If TypeOf Ctrl Is Button Then DirectCast(Ctrl, Button).Enabled = True
            If TypeOf Ctrl Is TabPage Then DirectCast(Ctrl, TabPage).Enabled = True
            ' CheckBoxes are switched only when they are direct children of the panel. Nested ones
            ' keep their state in this routine.
            If TypeOf Ctrl Is CheckBox Then DirectCast(Ctrl, CheckBox).Enabled = True
            If TypeOf Ctrl Is GroupBox Then DirectCast(Ctrl, GroupBox).Enabled = True
        Next
    End Sub
    ''' <summary>
    ''' Reverse of SetDestravar over the same depth: text boxes become read-only and the other
    ''' control types are disabled.
    ''' </summary>
    Public Sub SetTravar(ByVal painel As Panel)
        For Each Ctrl As Control In painel.Controls
            If TypeOf Ctrl Is Panel Then
                For Each Ctr2 As Control In Ctrl.Controls
                    ' Inside a nested Panel, check boxes are set enabled even while locking.
                    ' Direct-child check boxes are disabled further down.
                    If TypeOf Ctr2 Is CheckBox Then DirectCast(Ctr2, CheckBox).Enabled = True
                    If TypeOf Ctr2 Is TextBox Then DirectCast(Ctr2, TextBox).ReadOnly = True
                    If TypeOf Ctr2 Is MaskedTextBox Then DirectCast(Ctr2, MaskedTextBox).ReadOnly = True
                    If TypeOf Ctr2 Is ComboBox Then DirectCast(Ctr2, ComboBox).Enabled = False
                    If TypeOf Ctr2 Is Button Then DirectCast(Ctr2, Button).Enabled = False
                    If TypeOf Ctr2 Is TabPage Then DirectCast(Ctr2, TabPage).Enabled = False
                    If TypeOf Ctr2 Is GroupBox Then DirectCast(Ctr2, GroupBox).Enabled = False
                Next
            End If

            If TypeOf Ctrl Is GroupBox Then
                For Each Ctr2 As Control In Ctrl.Controls
                    If TypeOf Ctr2 Is TextBox Then DirectCast(Ctr2, TextBox).ReadOnly = True
                    If TypeOf Ctr2 Is MaskedTextBox Then DirectCast(Ctr2, MaskedTextBox).ReadOnly = True
                    If TypeOf Ctr2 Is ComboBox Then DirectCast(Ctr2, ComboBox).Enabled = False
                    If TypeOf Ctr2 Is Button Then DirectCast(Ctr2, Button).Enabled = False
                    If TypeOf Ctr2 Is GroupBox Then DirectCast(Ctr2, GroupBox).Enabled = False
                Next
            End If

            If TypeOf Ctrl Is TabControl Then
                For Each Ctr2 As Control In Ctrl.Controls
                    If TypeOf Ctr2 Is TextBox Then DirectCast(Ctr2, TextBox).ReadOnly = True
                    If TypeOf Ctr2 Is MaskedTextBox Then DirectCast(Ctr2, MaskedTextBox).ReadOnly = True
                    If TypeOf Ctr2 Is ComboBox Then DirectCast(Ctr2, ComboBox).Enabled = False
                    If TypeOf Ctr2 Is Button Then DirectCast(Ctr2, Button).Enabled = False
                    If TypeOf Ctr2 Is GroupBox Then DirectCast(Ctr2, GroupBox).Enabled = False
                    If TypeOf Ctr2 Is TabPage Then

                        For Each Ctr3 As Control In Ctr2.Controls
                            If TypeOf Ctr3 Is TextBox Then DirectCast(Ctr3, TextBox).ReadOnly = True
                            If TypeOf Ctr3 Is MaskedTextBox Then DirectCast(Ctr3, MaskedTextBox).ReadOnly = True
                            If TypeOf Ctr3 Is ComboBox Then DirectCast(Ctr3, ComboBox).Enabled = False
                            If TypeOf Ctr3 Is Button Then DirectCast(Ctr3, Button).Enabled = False
                            If TypeOf Ctr3 Is GroupBox Then DirectCast(Ctr3, GroupBox).Enabled = False
                        Next

                    End If

                Next

            End If
            If TypeOf Ctrl Is TextBox Then DirectCast(Ctrl, TextBox).ReadOnly = True
            If TypeOf Ctrl Is MaskedTextBox Then DirectCast(Ctrl, MaskedTextBox).ReadOnly = True
            If TypeOf Ctrl Is ComboBox Then DirectCast(Ctrl, ComboBox).Enabled = False
            If TypeOf Ctrl Is Button Then DirectCast(Ctrl, Button).Enabled = False
            If TypeOf Ctrl Is CheckBox Then DirectCast(Ctrl, CheckBox).Enabled = False
            If TypeOf Ctrl Is GroupBox Then DirectCast(Ctrl, GroupBox).Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' Counts the tb_login rows that match both WkCodUsuario and WkUsuario, the pair
    ''' LOGANDO_SISTEMA writes. Any error returns 0, the same as no matching row.
    ''' </summary>
    Public Function VERIFICA_USUARIO_LOGADO()
        Dim cmd As MySqlCommand, dado As Integer

        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "SELECT COUNT(*) FROM tb_login WHERE usuario=?usuario AND nome_usuario=?nome_usuario"

            With cmd.Parameters
                .Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario
                .Add("?nome_usuario", MySqlDbType.VarChar).Value = WkUsuario
            End With

            With cmd
                .Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                dado = .ExecuteScalar
                conn_internet.Close()

            End With

            Return dado
        Catch
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Counts the tb_login rows for this computer's name and the address from ObtemEnderecoIP.
    ''' These are the same values LOGANDO_SISTEMA stores, so a session it recorded on this machine
    ''' is found.
    ''' </summary>
    Public Function VERIFICA_LOG_MAQUINA_IP()
        Dim cmd As MySqlCommand, dado As Integer

        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "SELECT COUNT(*) FROM tb_login WHERE machine_name=?machine_name AND ip_address=?ip_address"

            With cmd.Parameters
                .Add("?machine_name", MySqlDbType.VarChar).Value = System.Environment.MachineName
                .Add("?ip_address", MySqlDbType.VarChar).Value = ObtemEnderecoIP()
            End With

            With cmd
                .Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                dado = .ExecuteScalar
                conn_internet.Close()

            End With

            Return dado
        Catch
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Reads the orgao column of the tb_empresa row keyed by WkCodEmp, caches it in WkOrgao and
    ''' returns it. On an error it returns 0 and leaves WkOrgao unchanged.
    ''' </summary>
    Public Function VERIFICA_ORGAO_LOGADO()
        Dim cmd As MySqlCommand

        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "SELECT orgao FROM tb_empresa WHERE codigo=?codigo"

            With cmd.Parameters
                .Add("?codigo", MySqlDbType.Int32).Value = WkCodEmp
            End With

            With cmd
                .Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                ' With no matching row, ExecuteScalar gives Nothing, which converts to 0 for the
                ' Integer.
                WkOrgao = .ExecuteScalar
                conn_internet.Close()
                Return WkOrgao

            End With


        Catch
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Reads the company name for WkCodEmp into WkEmpresa and returns it. On an error it returns
    ''' the number 0 instead of a string and leaves WkEmpresa unchanged.
    ''' </summary>
    Public Function VERIFICA_EMPRESA_LOGADO()
        Dim cmd As MySqlCommand

        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "SELECT nome FROM tb_empresa WHERE codigo=?codigo"

            With cmd.Parameters
                .Add("?codigo", MySqlDbType.Int32).Value = WkCodEmp
            End With

            With cmd
                .Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If

                WkEmpresa = .ExecuteScalar
                conn_internet.Close()
                Return WkEmpresa
            End With
        Catch
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Looks up the user code in tb_login by name alone. If several rows share the name, the value
    ''' comes from the first row the server returns. LOGANDO_SISTEMA calls this right after
    ''' inserting to fill WkCodUser.
    ''' </summary>
    Public Function VERIFICA_CODEUSER_LOGADO()
        Dim cmd As MySqlCommand

        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "SELECT usuario FROM tb_login WHERE nome_usuario=?nome_usuario"

            With cmd.Parameters
                .Add("?nome_usuario", MySqlDbType.VarChar).Value = WkUsuario
            End With

            With cmd
                .Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                WkCodUser = .ExecuteScalar
                conn_internet.Close()

                Return WkCodUser
            End With

        Catch
            Return 0
        End Try

    End Function


    ''' <summary>
    ''' Generic existence count. Table and column names cannot be bound as parameters, so they are
    ''' quoted by QuotaIdentificador, while the compared value is bound as a parameter. Example:
    ''' ("tb_login", "usuario", "7") runs SELECT COUNT(*) FROM `tb_login` WHERE `usuario` =
    ''' ?parametro. Errors return 0.
    ''' </summary>
    Public Function CONTAR_CAMPO(ByVal tabela As String, ByVal campo As String, ByVal parametro As String) As Integer
        Dim cmd As MySqlCommand, valor As Integer
        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "SELECT COUNT(*) FROM " & QuotaIdentificador(tabela) & " WHERE " & QuotaIdentificador(campo) & " = ?parametro"

            With cmd.Parameters
                .Add("?parametro", MySqlDbType.VarChar).Value = parametro
            End With

            With cmd
                .Connection = conn_internet
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If

                valor = .ExecuteScalar
                conn_internet.Close()

                Return valor

            End With
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Splits on dots so that a qualified name gets each part quoted separately. Each part has
    ''' spaces and outer backticks trimmed, and any inner backtick doubled. Examples: "db.tb_x"
    ''' gives `db`.`tb_x`, and "a`b" gives `a``b`.
    ''' </summary>
    Private Function QuotaIdentificador(ByVal nome As String) As String
        Dim partes() As String = nome.Split("."c)
        For i As Integer = 0 To partes.Length - 1
            partes(i) = "`" & partes(i).Trim().Trim("`"c).Replace("`", "``") & "`"
        Next
        Return String.Join(".", partes)
    End Function

    ''' <summary>
    ''' TripleDES in ECB mode with PKCS7 padding over the UTF-8 bytes of the text, returned as
    ''' Base64. With hashing, the key is the 16-byte MD5 of the key text. Without it, the raw UTF-8
    ''' bytes must already be a valid 16- or 24-byte key. Example: a 5-byte input pads to one 8-byte
    ''' block, which gives 12 Base64 characters. Any failure returns "".
    ''' </summary>
    Public Function Encrypt(ByVal toEncrypt As String,
                            ByVal key As String, ByVal useHashing As Boolean) _
                            As String
        Try
            Dim keyArray() As Byte
            Dim toEncryptArray() As Byte =
                System.Text.UTF8Encoding.UTF8.GetBytes(toEncrypt)

            If useHashing Then
                Dim hashmd5 As New MD5CryptoServiceProvider()
                keyArray = hashmd5.ComputeHash(
                  System.Text.UTF8Encoding.UTF8.GetBytes(key))
            Else
                keyArray = System.Text.UTF8Encoding.UTF8.GetBytes(key)
            End If

            Dim tdes As New TripleDESCryptoServiceProvider()
            ' Assigning Key throws when its length or value is rejected. That lands in the Catch
            ' and yields "".
            tdes.Key = keyArray
            tdes.Mode = CipherMode.ECB
            tdes.Padding = PaddingMode.PKCS7
            Dim cTransform As ICryptoTransform = tdes.CreateEncryptor()
            Dim resultArray() As Byte =
                cTransform.TransformFinalBlock(toEncryptArray, 0,
                                               toEncryptArray.Length)
            Return Convert.ToBase64String(resultArray, 0,
                                          resultArray.Length)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Inverse of Encrypt. It needs the same key text and the same useHashing flag, or the padding
    ''' check fails. Bad Base64, a wrong key or any other exception returns "", so an empty result
    ''' can also mean failure.
    ''' </summary>
    Public Function Decrypt(ByVal toDecrypt As String,
                            ByVal key As String, ByVal useHashing As Boolean) _
                            As String
        Try

            Dim keyArray() As Byte
            Dim toDecryptArray() As Byte =
            Convert.FromBase64String(toDecrypt)

            If useHashing Then
                Dim hashmd5 As New MD5CryptoServiceProvider()
                keyArray = hashmd5.ComputeHash(
                  System.Text.UTF8Encoding.UTF8.GetBytes(key))
            Else
                keyArray = System.Text.UTF8Encoding.UTF8.GetBytes(key)
            End If

            Dim tdes As New TripleDESCryptoServiceProvider()
            tdes.Key = keyArray
            tdes.Mode = CipherMode.ECB
            tdes.Padding = PaddingMode.PKCS7
            Dim cTransform As ICryptoTransform = tdes.CreateDecryptor()
            Dim resultArray() As Byte =
                cTransform.TransformFinalBlock(toDecryptArray, 0,
                                               toDecryptArray.Length)
            Return System.Text.UTF8Encoding.UTF8.GetString(resultArray)
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Flips the high bit of each character code: codes below 128 get 128 added and codes above 128
    ''' get 128 subtracted. Example: "A" (65) becomes Chr(193). Applying Crypt twice returns those
    ''' characters unchanged. Asc and Chr work in the ANSI code page, and Text is ByVal, so Mid$
    ''' edits only the local copy.
    ''' </summary>
    Public Function Crypt(ByVal Text As String) As String
        Dim Flag As String = "", Cont As Integer
        For Cont = 1 To Len(Text)
            If Asc(Mid(Text, Cont, 1)) < 128 Then
                ' Flag is a String holding the number, and Chr converts it back implicitly.
                Flag = Asc(Mid(Text, Cont, 1)) + 128
            Else
                If Asc(Mid(Text, Cont, 1)) > 128 Then
                    Flag = Asc(Mid(Text, Cont, 1)) - 128
                End If
            End If
            Mid$(Text, Cont, 1) = Chr(Flag)
        Next Cont
        Crypt = Text
    End Function


    ''' <summary>
    ''' Alternating rows: normal rows get the light blue (141,196,233) and alternate rows get white.
    ''' GridColor is assigned twice and the later White wins. MultiSelect off means one selected row
    ''' at a time.
    ''' </summary>
    Public Sub ZebrarGrid(ByVal DataGrid As DataGridView)
        DataGrid.GridColor = Color.Blue
        DataGrid.DefaultCellStyle.ForeColor = Color.Black
        DataGrid.RowsDefaultCellStyle.BackColor = Color.FromArgb(141, 196, 233)
        DataGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.White
        DataGrid.GridColor = Color.White
        DataGrid.BackgroundColor = Color.White
        DataGrid.MultiSelect = False
        DataGrid.RowsDefaultCellStyle.SelectionBackColor = Color.Lavender
        DataGrid.RowsDefaultCellStyle.SelectionForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Decodes the first eight characters of chave into a date string built as d1/d2/yyyy, and puts
    ''' two further digits into WkCodGerador. codempresa is not read. Each character becomes its
    ''' position in numSeq, one slot is reduced by the f08 rule, and the slots are padded, converted
    ''' back to numbers and rotated into day, month and year parts. It returns "" when the result is
    ''' not a date, or after showing an error.
    ''' </summary>
    Public Function GeradorSenha(ByVal codempresa As String, ByVal chave As String)
        Dim M, f, num1, num2, num3, num4, f06, f07, f08, f09 As Integer, Data, numSeq, d1, d2, digAno, CodGerador As String
        Dim sdd1, sdd2, sddigAno, f01, f02, f03, f04, f05 As String

        Try
            M = 0
            Data = ""
            ' Each key character is replaced by its 1-based position in this string. "8" does not
            ' occur in it and is handled separately as 0.
            numSeq = "091627435ABCDEFGHIJ"
            d1 = ""
            d2 = ""
            digAno = ""
            f = 0
            num1 = 0
            num2 = 0
            num3 = 0
            num4 = 0
            f06 = 0
            f07 = 0
            f08 = 0
            f09 = 0
            sdd1 = ""
            sdd2 = ""
            sddigAno = ""
            f01 = ""
            f02 = ""
            f03 = ""
            f04 = ""
            f05 = ""
20:         sdd1 = Mid(chave, 1, 1)
            sdd2 = Mid(chave, 2, 1)
            sddigAno = Mid(chave, 3, 1)
            f01 = Mid(chave, 4, 1)
            f02 = Mid(chave, 5, 1)
            f03 = Mid(chave, 6, 1)
            f04 = Mid(chave, 7, 1)
            f05 = Mid(chave, 8, 1)
            ' chave is read one character per slot. M is the search position in numSeq, and
            ' setting it to 0 ends each search loop.
            M = 1
            'Verifica primeiro dia do mes

            If sdd1 = "8" Then
                num1 = 0
            Else
                ' Linear search: M climbs through numSeq until the character matches. Example: '1'
                ' stops at M = 3, so num1 = 3.
                Do While M > 0
1:                  If sdd1 = Mid(numSeq, M, 1) Then
                        num1 = M
                        M = 0
                    Else
                        M = M + 1
                    End If

                Loop
            End If

            'Verifica segundo dia do mes
            M = 1
            If sdd2 = "8" Then
                num2 = 0
            Else
                Do While M > 0
2:                  If sdd2 = Mid(numSeq, M, 1) Then
                        num2 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If

            'Verifica primeiro dia do Ano
            M = 1
            If sddigAno = "8" Then
                num3 = 0
            Else
                Do While M > 0
3:                  If sddigAno = Mid(numSeq, M, 1) Then
                        num3 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If

            'Verifica ultimo digito do Ano
            M = 1
            If f01 = "8" Then
                num4 = 0
            Else
                Do While M > 0
4:                  If f01 = Mid(numSeq, M, 1) Then
                        num4 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If


            'Verifica primeiro valor do Gerador
            M = 1
            If f02 = "8" Then
                f06 = 0
            Else
                Do While M > 0
5:                  If f02 = Mid(numSeq, M, 1) Then
                        f06 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If

            'Verifica segundo valor do Gerador
            M = 1
            If f03 = "8" Then
                f07 = 0
            Else
                Do While M > 0
6:                  If f03 = Mid(numSeq, M, 1) Then
                        f07 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If

            'Verifica terceiro valor do Gerador
            M = 1
            If f04 = "8" Then
                f08 = 0
            Else
                Do While M > 0
7:                  If f04 = Mid(numSeq, M, 1) Then
                        f08 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If

            'Verifica quarto valor do Gerador
            M = 1
            If f05 = "8" Then
                f09 = 0
            Else
                Do While M > 0
8:                  If f05 = Mid(numSeq, M, 1) Then
                        f09 = M
                        M = 0
                    Else
                        M = M + 1
                    End If
                Loop
            End If

            'Calculando diferenca

            If f08 > 6 Then
                ' f08, from the seventh character, picks which single slot has f08 subtracted from
                ' it. Example: f08 = 9 gives f = 3, so num3 loses 9. f08 = 4 gives f = 4, so num4
                ' loses 4. f08 = 0 matches no case and changes nothing.
                f = (f08 - 6)
            Else
                f = f08
            End If

            If f = 1 Then
                num1 = num1 - f08
            End If
            If f = 2 Then
                num2 = num2 - f08
            End If
            If f = 3 Then
                num3 = num3 - f08
            End If
            If f = 4 Then
                num4 = num4 - f08
            End If
            If f = 5 Then
                f06 = f06 - f08
            End If
            If f = 6 Then
                f07 = f07 - f08
            End If
            If f = 7 Then
                f08 = f08 - f08

            End If
            If f = 8 Then
                f09 = f09 - f08
            End If

            ' Values under 10 are rewritten as two-digit strings such as "03". Values of 10 or
            ' more leave the slot holding its original key character.
            If num1 < 10 Then
                sdd1 = "0" & num1
            End If

            If num1 < 10 Then
                sdd1 = "0" & num1
            End If

            If num1 < 10 Then
                sdd2 = "0" & num2
            End If

            If num2 < 10 Then
                sdd2 = "0" & num2
            End If


            If num3 < 10 Then
                sddigAno = "0" & num3
            End If

            If num4 < 10 Then
                f01 = "0" & num4
            End If

            If f06 < 10 Then
                f02 = "0" & f06
            End If
            If f07 < 10 Then
                f03 = "0" & f07
            End If
            If f08 < 10 Then
                f04 = "0" & f08
            End If
            If f09 < 10 Then
                f05 = "0" & f09
            End If

            CodGerador = sdd1 & sdd2 & sddigAno & f01 & f02 & f03 & f04 & f05


            ' Storing the padded strings back into Integer variables turns them into numbers and
            ' drops the zero: "07" becomes 7. The slots also rotate here, so each date part comes
            ' from different key positions than its variable name suggests.
            f09 = sdd1
            f08 = f05
            f07 = f04
            f06 = f03
            num4 = f02
            num3 = f01
            num2 = sddigAno
            num1 = sdd2


            ' Integers joined with & become their digits side by side. Example: f06 = 1 and f07 =
            ' 5 give d1 = "15", and num3 = 0 and num4 = 3 give d2 = "03".
            d1 = f06 & f07
            d2 = num3 & num4
            digAno = num1 & num2
            ' The string is compared as a number. Two digits above 60 get the prefix "19", and
            ' everything else gets "20".
            If digAno > 60 Then
                digAno = "19" & digAno
            Else
                digAno = "20" & digAno
            End If

            ' IsDate parses with the current culture, so whether d1 or d2 is read as the day
            ' depends on the machine's date settings.
            Data = d1 & "/" & d2 & "/" & digAno
            ' WkCodGerador is set from the last two rotated slots even when Data ends up empty.
            WkCodGerador = f08 & f09

            If Not IsDate(Data) Then
                Data = ""
            End If

            Return Data

        Catch ex As Exception
            MessageBox.Show("ERROR" & vbCrLf & vbCrLf & ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Records this session in tb_login: user code, name, machine name and address. These are the
    ''' values VERIFICA_USUARIO_LOGADO and VERIFICA_LOG_MAQUINA_IP count and DeletaUsuarioLogado
    ''' removes by user code.
    ''' </summary>
    Public Sub LOGANDO_SISTEMA()
        Dim cmd As MySqlCommand

        Try
            cmd = New MySqlCommand("", conn_internet)

            cmd.CommandText = "INSERT INTO tb_login(usuario, nome_usuario, machine_name, ip_address) VALUES (?usuario, ?nome_usuario, ?machine_name, ?ip_address)"

            With cmd.Parameters
                .Add("?usuario", MySqlDbType.Int32).Value = WkCodUsuario
                .Add("?nome_usuario", MySqlDbType.VarChar).Value = WkUsuario
                .Add("?machine_name", MySqlDbType.VarChar).Value = System.Environment.MachineName
                .Add("?ip_address", MySqlDbType.VarChar).Value = ObtemEnderecoIP()
            End With

            With cmd
                If conn_internet.State = ConnectionState.Closed Then
                    conn_internet.Open()
                End If
                .ExecuteNonQuery()
                conn_internet.Close()

                ' Status is cleared whether or not the insert succeeds.
                Status = ""

            End With
        Catch ex As Exception
            MessageBox.Show("ERROR" & vbCrLf & vbCrLf & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Status = ""
        End Try

        ' This runs outside the Try, so WkCodUser is refreshed from tb_login even when the insert
        ' failed.
        VERIFICA_CODEUSER_LOGADO()

    End Sub

    ''' <summary>
    ''' Takes the first address the local host name resolves to and rebuilds it from its numeric
    ''' Address form. That numeric form is defined for IPv4 only.
    ''' </summary>
    Public Function ObtemEnderecoIP() As String
        Dim IpResolvido As IPHostEntry = Dns.GetHostByName(Dns.GetHostName)
        Dim IpAddress As String = New System.Net.IPAddress(IpResolvido.AddressList(0).Address).ToString
        IpResolvido = Nothing
        Return IpAddress
    End Function

    ''' <summary>
    ''' Points conn_internet at the given server and database and tests it with an open and close.
    ''' No port is given, so the driver's default port is used. It returns "" on success and "Erro"
    ''' after a MySqlException. Other exceptions, including one from a malformed connection string
    ''' set before the Try, reach the caller.
    ''' </summary>
    Public Function ConectaInternet(ByVal local As String, ByVal user As String, ByVal senha As String, ByVal database As String)
        ' An open connection's ConnectionString cannot be changed, so the connection is closed
        ' first.
        If conn_internet.State = ConnectionState.Open Then
            conn_internet.Close()
        End If

        conn_internet.ConnectionString = "server=" & local & ";user id=" & user & ";password=" & senha & ";database=" & database & InterceptorColacoes.Opcao

        Try
            conn_internet.Open()
            conn_internet.Close()
            Return ""
        Catch ex As MySqlException
            MessageBox.Show("ERRO AO CONECTAR COM O BANCO DE DADOS" & vbCrLf & vbCrLf & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return "Erro"
        End Try
    End Function

    ''' <summary>
    ''' Downloads the server's version text and compares it with this build's version as Double
    ''' values. A difference sets WkUpdateSystem True. A non-numeric reply leaves the flag as it
    ''' was. Any exception, including a download failure or a value CDbl cannot read, sets it False.
    ''' </summary>
    Public Function VerAtualizacao()
        Try
            Dim VerServidor As String, VerLocal As String
            VerServidor = objwebclient.DownloadString("http://updates.example/version_update/version_app.php")
            VerLocal = My.Application.Info.Version.ToString

            If IsNumeric(VerServidor) Then
                If CDbl(VerServidor) = CDbl(VerLocal) Then
                    WkUpdateSystem = False
                Else
                    WkUpdateSystem = True
                End If
            End If
        Catch
            WkUpdateSystem = False
        End Try

    End Function

    ''' <summary>
    ''' An FTP name listing holds one name a line: a folder exists only when a whole line is its name.
    ''' </summary>
    Public Function ExisteNaListagem(ByVal listagem As String, ByVal nome As String) As Boolean
        ' CR and LF are split separately with empty entries removed, so CRLF endings leave no
        ' blank items. The match is exact and case-sensitive: "a\r\nb" contains "b" but not "B" or
        ' " b".
        Return Array.IndexOf(listagem.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries), nome) >= 0
    End Function

    ''' <summary>
    ''' True for a whole date typed as dd/mm/yyyy, the form the screens rebuild by position.
    ''' </summary>
    Public Function DataValida(ByVal texto As String) As Boolean
        ' Requires exactly two-digit day, two-digit month and four-digit year with no surrounding
        ' spaces. "5/03/2000" fails. The invariant culture makes the slash literal whatever the
        ' machine's settings.
        Return Date.TryParseExact(texto, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, Nothing)
    End Function

    ''' <summary>
    ''' Convert.ToInt32 parses with the current culture. "12.5", letters and values beyond Int32
    ''' such as "3000000000" return False. Nothing converts to 0, so it returns True.
    ''' </summary>
    Public Function IsInt(ByVal texto As String) As Boolean
        Try
            Convert.ToInt32(texto)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function


End Module
