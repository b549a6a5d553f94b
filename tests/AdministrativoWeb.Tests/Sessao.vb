Imports System.IO
Imports MySql.Data.MySqlClient

''' <summary>
''' The tests' own databases on the local MariaDB that services.sh starts (never the program's),
''' the saved settings that point at them and a logged-in session, made through the program's own
''' screens and classes.
''' </summary>
Friend Module Sessao
    Public Const Admin As String = "administrativo_testes"
    Public Const Site As String = "transparencia_testes"

    Public ReadOnly Property Forms As AdministrativoWeb.My.MyProject.MyForms
        Get
            Return AdministrativoWeb.My.MyProject.Forms
        End Get
    End Property

    Public Function Conexao(ByVal banco As String) As MySqlConnection
        Return New MySqlConnection("server=127.0.0.1;port=3306;user id=adm_web;password=adm_web;database=" & banco & InterceptorColacoes.Opcao)
    End Function

    Public Function Scalar(ByVal banco As String, ByVal sql As String, ParamArray valores() As Object) As Object
        Using c = Conexao(banco)
            c.Open()
            Dim cmd As New MySqlCommand(sql, c)
            For i = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, valores(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Sub Exec(ByVal banco As String, ByVal sql As String, ParamArray valores() As Object)
        Scalar(banco, sql, valores)
    End Sub

    ''' <summary>Empties both databases and loads the schema that ships with the program.</summary>
    Public Sub ResetDb()
        Dim dir As New DirectoryInfo(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location))
        While Not Directory.Exists(Path.Combine(dir.FullName, "src", "sql"))
            dir = dir.Parent
        End While
        For Each banco In {Admin, Site}
            Using c = Conexao(banco)
                c.Open()
                Call New MySqlCommand("DROP DATABASE " & banco & "; CREATE DATABASE " & banco & " CHARACTER SET utf8mb4; USE " & banco, c).ExecuteNonQuery()
                Dim arquivo = If(banco = Admin, "administrativo.sql", "transparencia.sql")
                Call New MySqlScript(c, File.ReadAllText(Path.Combine(dir.FullName, "src", "sql", arquivo))).Execute()
            End Using
        Next
    End Sub

    ''' <summary>A company in both databases, as FrmEmpresa saves it.</summary>
    Public Sub Empresa(Optional ByVal email_sic As String = "sic@municipio.example", Optional ByVal smtp As String = "127.0.0.1", Optional ByVal porta As String = "2525")
        Exec(Admin, "INSERT INTO tb_empresa (codigo, novo_codigo, nome, cnpj, exercicio_corrente, orgao, email_sic, senha_mailsic, smtp, email_port, email_ssl) VALUES (1, '001', 'Prefeitura de Teste', '12345678000195', 2026, 1, @p0, 'senha', @p1, @p2, 0)", email_sic, smtp, porta)
        Exec(Site, "INSERT INTO tb_empresa (codigo, razaosocial, cpfcnpj) VALUES (1, 'Prefeitura de Teste', '12345678000195')")
    End Sub

    ''' <summary>A released key, inserted by the test itself: no key is made.</summary>
    Public Sub Chave(ByVal liberadaAte As Date)
        Exec(Admin, "INSERT INTO tb_chave (data_hora, chave, usuario, cod_empresa, data_liberada) VALUES (NOW(), 'TESTE', 1, 1, @p0)", liberadaAte)
    End Sub

    ''' <summary>Fills FrmConfiguracaoWeb with the tests' settings, as a user types them.</summary>
    Public Sub Preencher(ByVal cfg As FrmConfiguracaoWeb, Optional ByVal senha As String = "adm_web")
        With cfg
            .TxtNome.Text = "notaeletronica"
            .Txthost_name.Text = "127.0.0.1"
            .TxtPorta.Text = "3306"
            .TxtDataBase.Text = Site
            .txtdatabaseadm.Text = Admin
            .TxtUsuario.Text = "adm_web"
            .TxtSenha.Text = senha
            .txtUsuarioFTP.Text = "ftpweb_testes"
            .txtSenhaFTP.Text = "ftpweb_testes"
            .TxtVersao.Text = "001"
            .TxtSite.Text = "municipio.example"
        End With
    End Sub

    ''' <summary>Saves the settings as FrmConfiguracaoWeb does and connects with them.</summary>
    Public Sub Configurar(Optional ByVal senha As String = "adm_web")
        Preencher(Forms.FrmConfiguracaoWeb, senha)
        Ui.Answers.Enqueue(DialogResult.No)
        Call New dbConfiguracaoWeb().Gravar("", "", "", "", "", "", "", "")
        Forms.FrmConfiguracaoWeb.Dispose()
        ' As at a new start: a connection once opened no longer gives out its password.
        cadsis.conn_internet = New MySqlConnection()
        cadsis.conn = New MySqlConnection()
        cadsis.busca_parametros_web()
    End Sub

    ''' <summary>The site's folder under the tests' own FTP account on the local server (services.sh).</summary>
    Private Function PastaSite() As String
        Return Path.Combine(If(Environment.GetEnvironmentVariable("FTP_ROOT_TESTS"), "/var/tmp/administrativoweb/ftp-testes"), "municipio.example")
    End Function

    ''' <summary>The company's folder under the tests' FTP account, emptied; returns its path.</summary>
    Public Function PastaFtp() As String
        Dim pasta = Path.Combine(PastaSite(), "transparencia", "001")
        If Directory.Exists(pasta) Then Directory.Delete(pasta, True)
        Directory.CreateDirectory(Path.Combine(pasta, "Arquivos"))
        Return pasta
    End Function

    ''' <summary>Where a stored link's file lies on the local FTP server.</summary>
    Public Function NoServidor(ByVal link As String) As String
        Return Path.Combine(PastaSite(), link.Substring("http://www.municipio.example/".Length))
    End Function

    ''' <summary>A document already on the site: its file on the FTP server; returns its link.</summary>
    Public Function Publicado(ByVal caminho As String) As String
        Dim link = "http://www.municipio.example/transparencia/001/" & caminho
        Directory.CreateDirectory(Path.GetDirectoryName(NoServidor(link)))
        File.WriteAllText(NoServidor(link), "publicado")
        Return link
    End Function

    ''' <summary>A file to upload, in a folder of its own under the tests' HOME.</summary>
    Public Function Arquivo(ByVal nome As String, Optional ByVal conteudo As String = "conteúdo") As String
        Dim pasta = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "upload-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(pasta)
        Dim caminho = Path.Combine(pasta, nome)
        File.WriteAllText(caminho, conteudo)
        Return caminho
    End Function

    ''' <summary>
    ''' A fresh database with the company and a released key, the settings saved, and the
    ''' administrator logged in through FrmLogin; returns the main window.
    ''' </summary>
    Public Function Entrar() As FrmMenu
        Ui.Reset()
        ResetDb()
        Empresa()
        Chave(Date.Today.AddYears(1))
        Configurar()
        Forms.FrmLogin.Show()
        Forms.FrmLogin.TxtUsuario.Text = "admin"
        Forms.FrmLogin.TxtSenha.Text = "admin"
        Forms.FrmLogin.entrarButton.PerformClick()
        Assert.True(Ui.WaitFor(Function() Forms.FrmMenu.Visible))
        Return Forms.FrmMenu
    End Function
End Module
