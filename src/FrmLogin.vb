Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Globalization
''' <summary>
''' Drives application start-up and sign-in. On load it checks the web parameters and database
''' connections, then company registration and the release key, and routes to the matching setup
''' form. Where the key applies it fetches a password and date from a web address and stores them.
''' The Enter key in the password box and the sign-in button share the same credential check, which
''' blocks a user already signed in from another machine until Retry succeeds or the user cancels.
''' On success the main menu opens and this form closes. The shared senha and data fields carry the
''' web reply between AtualizacaoAutomaticaChave and the load handler.
''' </summary>
Public Class FrmLogin

#Region "Atributos"
    ''' <summary>
    ''' Runs the connection, company, key and credential checks used by the load handler and both
    ''' sign-in paths.
    ''' </summary>
    Protected objLogin As New dbLogin
    ''' <summary>
    ''' Persists the password and release date received from the web reply.
    ''' </summary>
    Protected objLiberacaoChave As New dbLiberacaoChave
#End Region
#Region "Propriedades"
    ''' <summary>
    ''' Set only by AtualizacaoAutomaticaChave; the load handler treats an empty value in either
    ''' field as no reply and skips saving.
    ''' </summary>
    Public senha As String
    Public data As String
#End Region
#Region "Métodos"
    <DllImport("Gdi32", EntryPoint:="CreateRoundRectRgn", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function CreateRoundRectRgn( _
    ByVal X1 As Integer, _
    ByVal Y1 As Integer, _
    ByVal X2 As Integer, _
    ByVal Y2 As Integer, _
    ByVal X3 As Integer, _
    ByVal Y3 As Integer) _
    As IntPtr
    End Function

    ''' <summary>
    ''' Checks run in a fixed order, and each failure opens a setup form instead of going further.
    ''' The two machine checks at the end run on every path.
    ''' </summary>
    Private Sub FrmLogin_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '' Fechar processos duplicados
        If Diagnostics.Process.GetProcessesByName("AdministrativoWeb").Length >= 2 Then
            Application.Exit()
        End If

        ' Stays 1 unless the not-yet-released key branch below receives a usable web reply, which
        ' resets it to 0.
        cadsis.Login = 1

        With lblVERSAO
            .Text = My.Application.Info.Version.ToString
        End With

        ' The last two arguments are the width and height of the ellipse used for each corner, so
        ' corners are rounded with a 20-pixel curve over the form's current size.
        Dim rgn As IntPtr = CreateRoundRectRgn(0, 0, Me.Width, Me.Height, 20, 20)
        Me.Region = System.Drawing.Region.FromHrgn(rgn)
        Me.Region.ReleaseHrgn(rgn)
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        With objLogin

            ' A parameter error or a failed connection both lead to the web configuration form,
            ' which closes this one.
            If cadsis.busca_parametros_web = "Erro" Then
                ConfiguracaoWeb()
            Else
                If .ConexaoMySql = "Erro" Or .Conexao = "Erro" Then
                    ConfiguracaoWeb()
                Else
                    .CodEmp()
                    .VERIFICA_CNPJ_LOGADO()

                    ' Only shows a warning; the branch ends here and key handling is skipped.
                    If .VerificaUsuarios = True Then
                        MessageBox.Show("AVISO: O SISTEMA ESTÁ SENDO DESABILITADO!" & vbCrLf & vbCrLf & "Por favor, se não for possível realizar o login neste sistema entre em contato com a empresa para novas orientações.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        If .VerificaEmpresas() = True Then
                            MessageBox.Show("Favor cadastrar uma empresa no sistema!", "Administrativo Web", _
                                             MessageBoxButtons.OK, MessageBoxIcon.Information)
                            AberturaEmpresa()
                        Else
                            If .VerificaChave() = True Then
                                '' Ultima chave para atualização automática
                                AtualizacaoAutomaticaChave()
                                If senha <> "" And data <> "" Then
                                    objLiberacaoChave.Gravar(senha, CDate(data))
                                    cadsis.WkLiberado = CDate(data)
                                End If
                            Else
                                .VerificaChaveLiberada()

                                '' Atualização da data de liberação (estiver desabilitado)
                                AtualizacaoAutomaticaChave()
                                'verificaco no web service
                                'retorna string contendo senha e data na forma "senha|data"

                                If senha <> "" And data <> "" Then
                                    ' Rewrites the stored key only when the date differs, so an
                                    ' unchanged reply causes no write.
                                    If cadsis.WkLiberado <> CDate(data) Then
                                        cadsis.WkLiberado = CDate(data)
                                        objLiberacaoChave.Gravar(senha, cadsis.WkLiberado.Value)
                                    End If
                                    cadsis.Login = 0
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End With

        cadsis.VERIFICA_ORGAO_LOGADO()
        cadsis.VERIFICA_EMPRESA_LOGADO()

    End Sub

    Private Sub AtualizacaoAutomaticaChave()

        Try
            ' Example: with base address B, company code 7 and CNPJ N, the request goes to
            ' B?codigoUsuario=7&cnpj=N.
            Dim strAddress As String = My.Settings.EnderecoChave

            Dim parametro As String = "?codigoUsuario=" & cadsis.WkCodEmp & "&cnpj=" & cadsis.WkCnpjEmp
            strAddress = strAddress & parametro

            Dim m_Request As WebClient

            m_Request = New WebClient()


            Dim resultado As String = m_Request.DownloadString(strAddress)

            ' The reply is a quoted text such as "P|D". Removing every double quote leaves P|D,
            ' which the split turns into senha P and data D.
            resultado = Replace(resultado, Chr(34), "")

            ' An empty reply leaves senha and data holding whatever they had before.
            If resultado <> "" Then
                Dim dados() As String = Split(resultado, "|")
                senha = dados(0)
                data = dados(1)
            End If
        Catch ex As Exception
            ' Any failure clears both fields, including a network error or a reply with no "|",
            ' because reading dados(1) then throws. The caller then skips saving.
            senha = ""
            data = ""
        End Try

    End Sub

    Sub GetAllForms()

        Dim assm As System.Reflection.Assembly
        Dim ty As Type
        Dim objForm As Form 'for getting other information
        Dim strForm As String  'to hold the form's name at edit time
        assm = System.Reflection.Assembly.GetExecutingAssembly()
        For Each ty In assm.GetTypes 'examine the types
            If ty.BaseType.FullName = "System.Windows.Forms.Form" Then
                strForm = ty.Name
                'If you need the text property from each form
                Dim strFormName As String = "AdministrativoWeb" & "." & strForm
                If Not Type.GetType(strFormName) Is Nothing Then
                    objForm = CType(Activator.CreateInstance(Type.GetType(strFormName)), Form)
                    Dim z As String
                    z = objForm.Text
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Decomposes each accented character into its base letter plus combining marks and keeps all
    ''' but the marks. For example, "ã" becomes "a" plus a combining tilde, and only "a" is
    ''' appended. The output stays in decomposed form.
    ''' </summary>
    Public Function RemoverAcentos(ByVal Valor As String) As String
        Dim str As String
        str = Valor.Normalize(System.Text.NormalizationForm.FormD)
        Dim sb As New System.Text.StringBuilder()
        For index = 0 To str.Length - 1
            Dim letra As Char = str(index)
            Dim uc As System.Globalization.UnicodeCategory = CharUnicodeInfo.GetUnicodeCategory(letra)
            If Not uc = UnicodeCategory.NonSpacingMark Then
                sb.Append(letra)
            End If
        Next
        Return sb.ToString
    End Function


    ''' <summary>
    ''' End stops the process at once, with no closing events on open forms.
    ''' </summary>
    Private Sub FrmLogin_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Each Abertura method shows its target form centred on screen and then closes this one. The
    ''' target is shown first, so it is on screen before the login form goes away.
    ''' </summary>
    Protected Sub AberturaUser()
        '' Abertura da tela de usuários (Primeira utilização)

        'Abre o form centralizado
        FrmCadUser.StartPosition = FormStartPosition.CenterScreen
        FrmCadUser.Show()

        Close()
    End Sub

    Protected Sub AberturaEmpresa()
        '' Abertura da tela de empresa (não há empresas cadastradas)

        'Abre o form centralizado
        FrmEmpresa.StartPosition = FormStartPosition.CenterScreen
        FrmEmpresa.Show()

        Close()
    End Sub

    Protected Sub AberturaChave()
        '' Abertura da tela de liberação da chave

        'Abre o form centralizado
        FrmLiberacaoChave.StartPosition = FormStartPosition.CenterScreen
        FrmLiberacaoChave.Show()

        Close()
    End Sub

    ''' <summary>
    ''' Only closes the form; no other form is opened.
    ''' </summary>
    Protected Sub ConfiguracaoInicial()
        Close()
    End Sub

    Protected Sub ConfiguracaoWeb()
        '' Abertura da tela de configurações da web

        'Abre o form centralizado
        FrmConfiguracaoWeb.StartPosition = FormStartPosition.CenterScreen
        FrmConfiguracaoWeb.Show()

        Close()
    End Sub

    Private Sub TxtUsuario_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtUsuario.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Simulates Tab so Enter moves focus on to the next control.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Duplicates entrarButton_Click step for step, so a change to the sign-in rules must be made
    ''' in both handlers.
    ''' </summary>
    Private Sub TxtSenha_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TxtSenha.KeyUp
        Dim WkMSGligar As String
        If e.KeyCode = Keys.Enter Then
            '' Validar Login
            If TxtUsuario.Text <> "" And TxtSenha.Text <> "" Then
                If objLogin.VerificaLogin(TxtUsuario.Text, TxtSenha.Text) = True Then

                    Do
                        Me.Cursor = Cursors.WaitCursor

                        '' Verifica se o usuário já está logado no sistema
                        If cadsis.VERIFICA_USUARIO_LOGADO > 0 AndAlso Not (cadsis.VERIFICA_LOG_MAQUINA_IP > 0) Then
                            Dim NomeMaquina As String = objLogin.RETORNA_MACHINE_NAME
                            Dim IPmaquina As String = objLogin.RETORNA_IP_ADDRESS
                            WkMSGligar = "Não foi possível concluir o login!" & vbCrLf & "O usuário " & cadsis.WkUsuario & " já está logado no sistema." & vbCrLf & vbCrLf & _
                                        "Máquina: " & NomeMaquina & vbCrLf & _
                                        "IP: " & IPmaquina
                            Me.Cursor = Cursors.Default
                            ' Retry runs both checks again; any other choice leaves the handler
                            ' with this form still open.
                            If MessageBox.Show(WkMSGligar, "Administrativo Web", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Retry Then
                                Exit Sub
                            End If
                        Else
                            Exit Do
                        End If
                    Loop While True

                    ' Runs only after the signed-in check passes.
                    systabelas.VerificaVersao_Update()
                    Abertura()
                Else
                    MessageBox.Show("Usuário ou Senha Inválidos!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    TxtSenha.Clear()
                    TxtUsuario.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the session only when this machine or IP has none yet. This keeps a later sign-in
    ''' from the same machine from adding a second record, and makes the check at sign-in let that
    ''' user through next time.
    ''' </summary>
    Protected Sub Abertura()
        '' Abertura do menu principal (Primeira utilização)
        With FrmMenu

            .Show()
            .Text = "Administrativo Web"

            If cadsis.VERIFICA_LOG_MAQUINA_IP = 0 Then
                cadsis.LOGANDO_SISTEMA()
            End If

        End With

        Close()
    End Sub

#End Region

#Region "Declaração do LOGIN"
    ''' <summary>
    ''' Same flow as TxtSenha_KeyUp: credentials are checked first, then the signed-in check loops
    ''' until it passes or the user cancels.
    ''' </summary>
    Private Sub entrarButton_Click(sender As Object, e As EventArgs) Handles entrarButton.Click
        Dim WkMSGligar As String
        '' Validar Login
        If TxtUsuario.Text <> "" And TxtSenha.Text <> "" Then
            If objLogin.VerificaLogin(TxtUsuario.Text, TxtSenha.Text) = True Then

                Do
                    Me.Cursor = Cursors.WaitCursor

                    '' Verifica se o usuário já está logado no sistema
                    If cadsis.VERIFICA_USUARIO_LOGADO > 0 AndAlso Not (cadsis.VERIFICA_LOG_MAQUINA_IP > 0) Then
                        Dim NomeMaquina As String = objLogin.RETORNA_MACHINE_NAME
                        Dim IPmaquina As String = objLogin.RETORNA_IP_ADDRESS
                        WkMSGligar = "Não foi possível concluir o login!" & vbCrLf & "O usuário " & cadsis.WkUsuario & " já está logado no sistema." & vbCrLf & vbCrLf & _
                                    "Máquina: " & NomeMaquina & vbCrLf & _
                                    "IP: " & IPmaquina
                        Me.Cursor = Cursors.Default
                        If MessageBox.Show(WkMSGligar, "Administrativo Web", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Retry Then
                            Exit Sub
                        End If
                    Else
                        Exit Do
                    End If
                Loop While True

                systabelas.VerificaVersao_Update()
                Abertura()
            Else
                MessageBox.Show("Usuário ou Senha Inválidos!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                TxtSenha.Clear()
                TxtUsuario.Focus()
            End If
        End If
    End Sub
#End Region

#Region "Declaração do SAIR"

    ''' <summary>
    ''' Ends the application through the normal shutdown path, unlike End in the Escape key handler.
    ''' </summary>
    Private Sub sairButton_Click(sender As Object, e As EventArgs) Handles sairButton.Click
        Application.Exit()
    End Sub

#End Region

#Region "Fechar aviso"

    Private Sub fecharAvisoButton_Click(sender As Object, e As EventArgs) Handles fecharAvisoButton.Click
        ' Only hides the panel; its contents stay in place.
        avisoPanel.Visible = False
    End Sub

#End Region

End Class
