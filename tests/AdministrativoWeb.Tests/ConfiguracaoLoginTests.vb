Imports System.IO

Public Class ConfiguracaoLoginTests

    <Fact>
    Public Sub WebSettings_SavedTestedAndRecovered_ThenTheStartOpensTheLoginScreen()
        Ui.Run(Sub()
                   Ui.Reset()
                   ResetDb()
                   Empresa()
                   Try
                       ' DeleteSetting throws ArgumentException when the BWAdm_Web section does
                       ' not exist, as on a first run, so the test starts with no saved settings
                       ' either way.
                       DeleteSetting("BWAdm_Web")
                   Catch ex As ArgumentException
                   End Try
                   ' With no saved settings, showing the login screen is expected to bring up the
                   ' web settings form, which the wait below checks.
                   Forms.FrmLogin.Show()
                   Dim cfg = Forms.FrmConfiguracaoWeb
                   Assert.True(Ui.WaitFor(Function() cfg.Visible))
                   cfg.BtAlterar.PerformClick()
                   Preencher(cfg)
                   ' No is queued before saving; the restart question must then be the last
                   ' message, and with No the test carries on in this process, unlike the Yes case
                   ' in the next test.
                   Ui.Answers.Enqueue(DialogResult.No)
                   cfg.BtSalvar.PerformClick()
                   Assert.Equal("Deseja Reiniciar o Sistema e Aplicar as Configurações?", Ui.Messages.Last())
                   ' Saved values land in the BWAdm_Web section under Padrao, where GetSetting
                   ' reads them back.
                   Assert.Equal("127.0.0.1", GetSetting("BWAdm_Web", "Padrao", "ip"))
                   Assert.NotEqual("adm_web", GetSetting("BWAdm_Web", "Padrao", "usuario"))

                   cfg.BtAlterar.PerformClick()
                   cfg.testarConexaoButton.PerformClick()
                   Assert.Equal("Conexão concluída com sucesso!", Ui.Messages.Last())
                   ' Changing only the password turns the successful test into a connection error.
                   cfg.TxtSenha.Text = "errada"
                   cfg.testarConexaoButton.PerformClick()
                   Assert.StartsWith("ERRO AO CONECTAR COM O BANCO DE DADOS", Ui.Messages.Last())

                   ' Recovering refills the cleared host and site and turns the password from
                   ' errada back to adm_web, so it reads the saved values, not the boxes.
                   cfg.Txthost_name.Text = ""
                   cfg.TxtSite.Text = ""
                   cfg.btnRecuperarInformacao.PerformClick()
                   Assert.Equal("127.0.0.1", cfg.Txthost_name.Text)
                   Assert.Equal("adm_web", cfg.TxtSenha.Text)
                   Assert.Equal("municipio.example", cfg.TxtSite.Text)
                   cfg.Close()

                   ' The restart: the saved settings connect, so the login screen stays open.
                   Forms.FrmLogin.Show()
                   ' With a condition that is never true, this call only lets time pass before the
                   ' checks below.
                   Ui.WaitFor(Function() False, 1)
                   Assert.True(Forms.FrmLogin.Visible)
                   ' No settings form after the restart shows that the saved settings connected.
                   Assert.False(Application.OpenForms.OfType(Of FrmConfiguracaoWeb)().Any())

                   ' Opened again: the saved site is shown; the buttons step through the stored names in order.
                   Exec(Admin, "INSERT INTO tb_configuracao_web (nome) VALUES ('gama'), ('alfa'), ('beta')")
                   cfg = Forms.FrmConfiguracaoWeb
                   cfg.Show()
                   Assert.Equal("municipio.example", cfg.TxtSite.Text)
                   cfg.BtPrimeiro.PerformClick()
                   Assert.Equal("alfa", cfg.TxtNome.Text)
                   cfg.BtProximo.PerformClick()
                   Assert.Equal("beta", cfg.TxtNome.Text)
                   cfg.BtUltimo.PerformClick()
                   Assert.Equal("gama", cfg.TxtNome.Text)
                   cfg.BtAnterior.PerformClick()
                   Assert.Equal("beta", cfg.TxtNome.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub WebSettings_RestartAnsweredYes_StartsTheProgramAgainAndEndsTheFirst()
        ' The program runs in a process of its own (Reinicio), with settings of its own under its HOME.
        Dim home = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "reinicio-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(home)
        Dim marca = Path.Combine(home, "marca")
        ' Runs this test assembly under mono with the marker path as its argument; both paths are
        ' quoted so a space in either survives.
        Dim inicio As New Diagnostics.ProcessStartInfo("mono", String.Format("""{0}"" ""{1}""", Reflection.Assembly.GetExecutingAssembly().Location, marca)) With {.UseShellExecute = False}
        inicio.EnvironmentVariables("HOME") = home
        Using primeiro = Diagnostics.Process.Start(inicio)
            ' The first process must end within 60 seconds; a hung one is killed before the assert
            ' fails, so it does not outlive the test.
            Dim terminou = primeiro.WaitForExit(60000)
            If Not terminou Then primeiro.Kill()
            Assert.True(terminou)
        End Using
        ' Since the first process has exited, the text reiniciado in the marker must come from the
        ' program it started; the check polls for up to 30 seconds.
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.ReadAllText(marca) = "reiniciado", 30000))
    End Sub

    <Fact>
    Public Sub Login_RefusesAWrongPassword_AcceptsEnter_OpensTheMenuAndRecordsTheSession()
        Ui.Run(Sub()
                   Ui.Reset()
                   ResetDb()
                   Empresa()
                   ' The key is valid for a year from today, so a refused login here can only come
                   ' from the password.
                   Chave(Date.Today.AddYears(1))
                   Configurar()
                   Dim login = Forms.FrmLogin
                   login.Show()
                   login.TxtUsuario.Text = "admin"
                   login.TxtSenha.Text = "errada"
                   login.entrarButton.PerformClick()
                   Assert.Equal("Usuário ou Senha Inválidos!", Ui.Messages.Last())
                   Assert.False(Forms.FrmMenu.Visible)

                   login.TxtSenha.Text = "admin"
                   ' Releasing Enter in the password box logs in without the button.
                   Ui.Raise(login.TxtSenha, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   Assert.True(Ui.WaitFor(Function() Forms.FrmMenu.Visible))
                   ' A successful login disposes the login form, stores one tb_login row for admin
                   ' and sets WkAdm to 10.
                   Assert.True(login.IsDisposed)
                   Assert.Equal(1L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_login WHERE nome_usuario = 'admin'")))
                   Assert.Equal("10", cadsis.WkAdm)
               End Sub)
    End Sub

    <Fact>
    Public Sub Login_Sair_ClosesTheProgram()
        Ui.Run(Sub()
                   Ui.Reset()
                   ResetDb()
                   Empresa()
                   Configurar()
                   Forms.FrmLogin.Show()
                   Forms.FrmLogin.sairButton.PerformClick()
                   ' Sair must leave no open form at all.
                   Assert.True(Ui.WaitFor(Function() Application.OpenForms.Count = 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Login_WithNoAdministrator_WarnsThatTheSystemIsDisabled()
        Ui.Run(Sub()
                   Ui.Reset()
                   ResetDb()
                   Empresa()
                   Configurar()
                   ' Level 1 for every user leaves no administrator, which the test name ties to
                   ' the disabled-system warning.
                   Exec(Admin, "UPDATE tb_usuario SET nivel = 1")
                   Forms.FrmLogin.Show()
                   Assert.StartsWith("AVISO: O SISTEMA ESTÁ SENDO DESABILITADO!", Ui.Messages.Last())
               End Sub)
    End Sub
End Class
