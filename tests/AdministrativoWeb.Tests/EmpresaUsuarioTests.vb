Imports System.IO

Public Class EmpresaUsuarioTests

    Private Shared Sub PreencherEmpresa(ByVal tela As FrmEmpresa)
        With tela
            ' Code 7 is what the queries below look up; the new-code box gets 007.
            .TxtCodigo.Text = "7"
            .txtNovoCodigo.Text = "007"
            .TxtNome.Text = "Prefeitura Municipal de Exemplo"
            .txtEndereco.Text = "Praça Central"
            .TxtNumero.Text = "100"
            .TxtComplemento.Text = "Paço"
            .TxtBairro.Text = "Centro"
            ' UF and city are picked by value; the site database ends up with their names, as
            ' asserted after saving.
            .CmbUf.SelectedValue = "25"
            .CmbCidade.SelectedValue = "12"
            .TxtCep.Text = "01000-000"
            .TxtTelefones.Text = "1133334444"
            .TxtCnpj.Text = "12345678000195"
            .TxtInscricao.Text = "ISENTO"
            ' The current year 2026 is matched by the exercicio_corrente query after saving.
            .TxtExercicio_Corrente.Text = "2026"
            .TxtPrefeito.Text = "Maria Prefeita"
            .TxtVice_Prefeito.Text = "João Vice"
            .TxtResp_Setor.Text = "Ana Responsável"
            .TxtCargo_Resp.Text = "Diretora"
            .txtEmailSIC.Text = "sic@municipio.example"
            .txtSenhaSIC.Text = "segredo"
            .smtpTextBox.Text = "127.0.0.1"
            .emailPortTextBox.Text = "2525"
            .txtEnderecoSIC.Text = "Praça Central, 100"
            .txtSetorSIC.Text = "Ouvidoria"
            .txtHorarioSIC.Text = "8h às 17h"
            .txtTelefoneSIC.Text = "1133335555"
            .emailContatoTextBox.Text = "contato@municipio.example"
            .siteOrgaoTextBox.Text = "http://www.municipio.example"
            .siteContatoTextBox.Text = "http://www.municipio.example/contato"
            .diasFuncionamentoTextBox.Text = "Segunda a sexta"
            .horariosFuncionamentoTextBox.Text = "8h às 17h"
            .dataCancelamentoTextBox.Text = "31/12/2030"
            .prazoMedioAtendimentoTextBox.Text = "20"
        End With
    End Sub

    <Fact>
    Public Sub Empresa_FirstStartAsksForACompany_SavedInBothDatabases_ThenEditedSearchedAndDeleted()
        Ui.Run(Sub()
                   Ui.Reset()
                   ResetDb()
                   Configurar()
                   Forms.FrmLogin.Show()
                   ' With no company on file, starting the login shows this notice and opens the
                   ' company form.
                   Assert.Contains("Favor cadastrar uma empresa no sistema!", Ui.Messages)
                   Dim tela = Forms.FrmEmpresa
                   Assert.True(Ui.WaitFor(Function() tela.Visible))

                   tela.BtNovo.PerformClick()
                   PreencherEmpresa(tela)
                   tela.BtSalvar.PerformClick()
                   ' Every text field is filled, yet the save is refused; once a coat of arms is
                   ' loaded the same data saves, so the image counts as required.
                   Assert.Equal("Informe todos os campos obrigatórios.", Ui.Messages.Last())
                   ' An 8 by 8 PNG is written to the personal folder for BtLocalizar to load.
                   Dim brasao = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "brasao.png")
                   Using bmp As New Drawing.Bitmap(8, 8)
                       bmp.Save(brasao, Drawing.Imaging.ImageFormat.Png)
                   End Using
                   ' ChooseFile receives the path that BtLocalizar then loads, as the PBrasao
                   ' image shows.
                   Ui.ChooseFile(brasao)
                   tela.BtLocalizar.PerformClick()
                   Assert.NotNull(tela.PBrasao.Image)
                   tela.BtSalvar.PerformClick()
                   ' One save writes the company to both databases: nome and brasao in Admin, the
                   ' state and city names in Site.
                   Assert.Equal("Prefeitura Municipal de Exemplo", Scalar(Admin, "SELECT nome FROM tb_empresa WHERE codigo = 7 AND exercicio_corrente = 2026"))
                   Assert.NotNull(Scalar(Admin, "SELECT brasao FROM tb_empresa WHERE codigo = 7"))
                   Assert.Equal("SP", Scalar(Site, "SELECT estado FROM tb_empresa WHERE codigo = 7"))
                   Assert.Equal("São Paulo", Scalar(Site, "SELECT cidade FROM tb_empresa WHERE codigo = 7"))

                   ' A second company with the same code is refused.
                   tela.BtNovo.PerformClick()
                   PreencherEmpresa(tela)
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("O código do setor já existe!", Ui.Messages.Last())
                   tela.BtCancela.PerformClick()

                   ' Set by hand because this test never logs in; the login test shows that an
                   ' administrator gets 10.
                   cadsis.WkAdm = "10"
                   tela.BtPesquisar.PerformClick()
                   tela.TxtParam.Text = "Exemplo"
                   ' Button1 runs the search on TxtParam; Exemplo is part of the saved name,
                   ' giving one row.
                   tela.Button1.PerformClick()
                   Assert.Equal(1, tela.DtGrid.Rows.Count)
                   tela.DtGrid.Rows(0).Selected = True
                   ' Double-clicking the selected row loads it into the fields.
                   Ui.Raise(tela.DtGrid, "OnDoubleClick", EventArgs.Empty)
                   Assert.Equal("7", tela.TxtCodigo.Text)
                   Assert.Equal("Maria Prefeita", tela.TxtPrefeito.Text)

                   tela.BtAlterar.PerformClick()
                   tela.TxtNome.Text = "Prefeitura de Exemplo"
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("Prefeitura de Exemplo", Scalar(Admin, "SELECT nome FROM tb_empresa WHERE codigo = 7"))
                   ' An edit updates both databases: nome in Admin and razaosocial in Site.
                   Assert.Equal("Prefeitura de Exemplo", Scalar(Site, "SELECT razaosocial FROM tb_empresa WHERE codigo = 7"))

                   tela.BtCancela.PerformClick()
                   ' With one company on file, Ultimo lands on code 7.
                   tela.BtUltimo.PerformClick()
                   Assert.Equal("7", tela.TxtCodigo.Text)

                   Ui.Answers.Enqueue(DialogResult.Yes)
                   tela.BtExcluir.PerformClick()
                   ' Yes to the confirmation removes the company from both databases.
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_empresa")))
                   Assert.Equal(0L, CLng(Scalar(Site, "SELECT COUNT(*) FROM tb_empresa")))
               End Sub)
    End Sub

    <Fact>
    Public Sub Usuarios_CreatedWithAValidCpf_InvalidCpfAndDuplicateLoginRefused_EditedBrowsedDeleted()
        Ui.Run(Sub()
                   Entrar()
                   ' Opens the user form through a new dbMenu, not through the menu item.
                   Call New dbMenu().AbreCadUser()
                   Dim tela = Forms.FrmCadUser
                   Assert.True(Ui.WaitFor(Function() tela.Visible))

                   tela.BtNovo.PerformClick()
                   tela.TxtUsuario.Text = "maria"
                   tela.TxtSenha.Text = "123"
                   tela.CmbNivel.SelectedIndex = 0
                   tela.TxtRG.Text = "123456"
                   tela.TxtResponsavel.Text = "Maria Silva"
                   ' By the standard CPF check digits, 529982247 gives 2 (sum 295, remainder 9, 11
                   ' - 9 = 2) and then 5, so 52998224725 is valid and 52998224726 is not.
                   tela.txtCpf.Text = "52998224726"
                   ' Leaving the box rejects the CPF and clears it; when the same CPF is typed
                   ' again, the save checks it a second time and stores nothing.
                   Ui.Raise(tela.txtCpf, "OnLostFocus", EventArgs.Empty)
                   Assert.Equal("CPF Inválido!", Ui.Messages.Last())
                   Assert.Equal("", tela.txtCpf.Text)
                   tela.txtCpf.Text = "52998224726"
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("CPF Inválido!", Ui.Messages.Last())
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_usuario WHERE usuario = 'maria'")))

                   tela.txtCpf.Text = "52998224725"
                   ' cbSIC is saved and read back when browsing below.
                   tela.cbSIC.Checked = True
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("52998224725", Scalar(Admin, "SELECT cpf FROM tb_usuario WHERE usuario = 'maria'"))

                   tela.BtNovo.PerformClick()
                   tela.TxtUsuario.Text = "maria"
                   tela.TxtSenha.Text = "456"
                   tela.CmbNivel.SelectedIndex = 0
                   tela.TxtRG.Text = "654321"
                   tela.TxtResponsavel.Text = "Outra Maria"
                   ' 11144477735 is a valid CPF, so the refusal comes from the repeated login
                   ' maria.
                   tela.txtCpf.Text = "11144477735"
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("Nome de Usuário ja Cadastrado!", Ui.Messages.Last())
                   ' A login longer than its column is not stored, and the user is told.
                   tela.TxtUsuario.Text = New String("m"c, 60)
                   tela.BtSalvar.PerformClick()
                   Assert.StartsWith("Erro na Gravação!", Ui.Messages.Last())
                   Assert.Equal(2L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_usuario")))
                   tela.BtCancela.PerformClick()

                   ' Primeiro gives admin and Proximo gives maria, so browsing puts admin before
                   ' maria.
                   tela.BtPrimeiro.PerformClick()
                   Assert.Equal("admin", tela.TxtUsuario.Text)
                   tela.BtProximo.PerformClick()
                   Assert.Equal("maria", tela.TxtUsuario.Text)
                   Assert.True(tela.cbSIC.Checked)
                   tela.BtAlterar.PerformClick()
                   tela.TxtResponsavel.Text = "Maria Souza"
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("Maria Souza", Scalar(Admin, "SELECT responsavel FROM tb_usuario WHERE usuario = 'maria'"))
                   ' An edit may not take another user's login.
                   tela.BtAlterar.PerformClick()
                   tela.TxtUsuario.Text = "admin"
                   tela.BtSalvar.PerformClick()
                   Assert.Equal("Nome de Usuário ja Cadastrado!", Ui.Messages.Last())
                   Assert.Equal(1L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_usuario WHERE usuario = 'admin'")))
                   ' The login goes back to maria and is saved, so the delete below removes maria.
                   tela.TxtUsuario.Text = "maria"
                   tela.BtSalvar.PerformClick()

                   Ui.Answers.Enqueue(DialogResult.Yes)
                   tela.BtExcluir.PerformClick()
                   Assert.Equal(0L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_usuario WHERE usuario = 'maria'")))
               End Sub)
    End Sub

    <Fact>
    Public Sub LiberacaoChave_AKeyThatDoesNotDecodeIsRefusedAndNothingIsSaved()
        Ui.Run(Sub()
                   Entrar()
                   Call New dbMenu().AbreChave()
                   Dim tela = Forms.FrmLiberacaoChave
                   ' A key that does not decode is refused as soon as focus leaves the box.
                   tela.TxtChave.Text = "ABCDEFGH"
                   Ui.Raise(tela.TxtChave, "OnLostFocus", EventArgs.Empty)
                   Assert.Equal("Chave Inválida para Gravação!", Ui.Messages.Last())
                   ' A shorter key fills in no expiry date.
                   tela.TxtChave.Text = "ABC"
                   Ui.Raise(tela.TxtChave, "OnLostFocus", EventArgs.Empty)
                   Assert.Equal("", tela.TxtLiberado_Ate.Text)
                   ' Messages are cleared so the assert below proves that Grava shows only the
                   ' refusal, while tb_chave keeps its one existing row.
                   Ui.Messages.Clear()
                   tela.btGrava.PerformClick()
                   Assert.Equal({"Chave Inválida para Gravação!"}, Ui.Messages)
                   Assert.Equal(1L, CLng(Scalar(Admin, "SELECT COUNT(*) FROM tb_chave")))
               End Sub)
    End Sub
End Class
