' Windows Forms screen for keeping named web-database connection records. Storage, search and
' navigation all go through one shared dbConfiguracaoWeb object, and the form only gathers field
' text and switches the toolbar between editing and browsing with BotaoNovoAlterar and
' BotaoInicio. A shared Status flag set by BtNovo tells BtSalvar whether to run the duplicate-name
' check before Gravar. The search panel fills DtGrid from TxtParam, and a double-click loads the
' chosen row. Ler fills the fields from saved program settings and decrypts the stored
' credentials.
Imports MySql.Data.MySqlClient
Public Class FrmConfiguracaoWeb
    ''' <summary>
    ''' One instance is created with the form, so every handler's limpar, Carregar and Move calls
    ''' act on the same record state.
    ''' </summary>
    Protected objConfiguracaoWeb As New dbConfiguracaoWeb

#Region "Botões de Usuário"
    Private Sub BtNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNovo.Click
        ' Both tests must pass, so WkAdm "10" with Login 1 is still refused.
        If WkAdm = "10" And Login <> 1 Then
            ' "N" marks insert mode. BtSalvar reads it to decide on the duplicate check, and
            ' BtCancela resets it to "".
            Status = "N"
            objConfiguracaoWeb.limpar()

            BotaoNovoAlterar(ToolBotoes, Frame)
            TxtNome.Focus()
        Else
            MessageBox.Show("Usuário logado não possui permissão!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
    Private Sub BtSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSalvar.Click
        Try
            ' An empty version field stops the save before any database call is made.
            If TxtVersao.Text = "" Then
                MsgBox("Código do Sistema Inválido!")
                Exit Sub
            End If
            With objConfiguracaoWeb
                If Status = "N" Then
                    ' The check runs only in insert mode, so when editing, an existing name goes
                    ' straight to Gravar.
                    If .VerificaChave(TxtNome.Text) > 0 Then
                        MsgBox("Registro Duplicado!", MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                ' Only the password is passed through Crypt, and every other value is sent as
                ' typed text, including the port.
                .Gravar(TxtNome.Text, Txthost_name.Text, TxtDataBase.Text, TxtPorta.Text, TxtUsuario.Text, Crypt(TxtSenha.Text), TxtVersao.Text, TxtSite.Text)
                BotaoInicio(ToolBotoes, Frame)
            End With
        Catch ex As Exception
            ' BotaoInicio is skipped on failure, so the toolbar stays in editing mode and the user
            ' can correct the fields and save again.
            MessageBox.Show("ERRO NA GRAVAÇÃO!" & vbCrLf & vbCrLf & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BtAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtAlterar.Click
        BotaoNovoAlterar(ToolBotoes, Frame)
    End Sub
    Sub Carregar()
        Try
            ' GetFirstRow returns -1 when no row is selected, so a double-click on an empty
            ' selection loads nothing.
            If DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected) > -1 Then
                objConfiguracaoWeb.Carregar()
            End If
        Catch ex As Exception
            MessageBox.Show("ERRO NA CONSULTA!" & vbCrLf & vbCrLf & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub BtExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtExcluir.Click
        ' Deleting checks only WkAdm, while BtNovo also requires Login to differ from 1.
        If WkAdm = "10" Then
            ' An empty name is treated as no record being loaded.
            If TxtNome.Text <> "" Then
                If MessageBox.Show("Confirma Exclusão do Registro Atual?", "Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    objConfiguracaoWeb.DeletaRegistro(TxtNome.Text)
                    objConfiguracaoWeb.limpar()
                End If
                ' The toolbar returns to its initial state whether the user confirms or declines.
                BotaoInicio(ToolBotoes, Frame)
                Exit Sub
            Else
                MessageBox.Show("Registro Não Encontrado para Exclusão!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            MessageBox.Show("Usuário logado não possui permissão !", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
    End Sub
    Private Sub BtCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancela.Click
        Status = ""
        objConfiguracaoWeb.limpar()
        BotaoInicio(ToolBotoes, Frame)
    End Sub
    ''' <summary>
    ''' This handler is wired to BtPrimeiro, so that button moves to the first record.
    ''' </summary>
    Private Sub BtUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrimeiro.Click
        objConfiguracaoWeb.MovePrimeiro()
    End Sub
    ''' <summary>
    ''' This handler is wired to BtUltimo and moves to the last record.
    ''' </summary>
    Private Sub BtPrimeiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtUltimo.Click
        objConfiguracaoWeb.MoveUltimo()
    End Sub
    Private Sub BtProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtAnterior.Click
        ' This handler is wired to BtAnterior. The current name is the reference point for the
        ' move, so it does nothing when no record is shown.
        If TxtNome.Text <> "" Then objConfiguracaoWeb.MoveAnterior(TxtNome.Text)
    End Sub
    Private Sub BtAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtProximo.Click
        ' This handler is wired to BtProximo and uses the current name the same way.
        If TxtNome.Text <> "" Then objConfiguracaoWeb.MoveProximo(TxtNome.Text)
    End Sub
#End Region
    Private Sub btnRecuperarInformacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecuperarInformacao.Click
        Ler()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' TxtParam is the filter text for the grid search.
        objConfiguracaoWeb.AlimentaGrid(DtGrid, TxtParam.Text)
    End Sub
    Private Sub DtGrid_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtGrid.DoubleClick
        ' The record is loaded before the toolbar is reset and the search panel is hidden.
        Carregar()
        BotaoInicio(ToolBotoes, Frame)
        PainelConsulta.Visible = False
    End Sub
    Private Sub FrmConfiguracaoWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With objConfiguracaoWeb
            ' The fields are cleared first so that anything Carregar does not fill starts blank.
            .limpar()
            .Carregar()
        End With

    End Sub
    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        MessageBox.Show("coloque o nome como notaeletronica para configuração do sistema nota fiscal de serviços online!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub testarConexaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles testarConexaoButton.Click
        ' An empty string from ConectaInternet counts as success. Any other result shows no
        ' message from this handler.
        If CStr(ConectaInternet(Txthost_name.Text, TxtUsuario.Text, TxtSenha.Text, TxtDataBase.Text)) = "" Then
            MessageBox.Show("Conexão concluída com sucesso!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub TxtParam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtParam.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' Pressing Enter in the search box runs the same search as Button1.
                Button1.PerformClick()
        End Select
    End Sub
    ''' <summary>
    ''' Each GetSetting call reads from the BWAdm_Web/Padrao section of the Visual Basic program
    ''' settings and returns "" when the key is missing. Values land only on screen, and nothing is
    ''' stored until BtSalvar is pressed.
    ''' </summary>
    Sub Ler()
        Dim NomeConexao As String = ""
        Dim Ip As String = ""
        Dim Porta As String = ""
        Dim Versao As String = ""
        Dim Base As String = ""
        Dim BaseDados As String = ""
        Dim Link As String = ""
        Dim Usuario As String = ""
        Dim Senha As String = ""
        Dim UsuarioFTP As String = ""
        Dim SenhaFTP As String = ""


        NomeConexao = GetSetting("BWAdm_Web", "Padrao", "nomeconexao", "")
        Ip = GetSetting("BWAdm_Web", "Padrao", "ip", "")
        Porta = GetSetting("BWAdm_Web", "Padrao", "porta", "")
        Versao = GetSetting("BWAdm_Web", "Padrao", "versao", "")
        Base = GetSetting("BWAdm_Web", "Padrao", "base", "")
        BaseDados = GetSetting("BWAdm_Web", "Padrao", "basedados", "")
        Link = GetSetting("BWAdm_Web", "Padrao", "link", "")
        ' The four credential values are stored encrypted. Each one is decrypted with the same
        ' key, which is built by Crypt from a fixed string.
        Usuario = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuario", ""), Crypt("Â×¹µ±²"), True)
        Senha = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senha", ""), Crypt("Â×¹µ±²"), True)
        UsuarioFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "usuarioFTP", ""), Crypt("Â×¹µ±²"), True)
        SenhaFTP = Decrypt(GetSetting("BWAdm_Web", "Padrao", "senhaFTP", ""), Crypt("Â×¹µ±²"), True)


        TxtNome.Text = NomeConexao
        Txthost_name.Text = Ip
        TxtPorta.Text = Porta
        TxtDataBase.Text = Base
        txtdatabaseadm.Text = BaseDados
        TxtUsuario.Text = Usuario
        TxtSenha.Text = Senha
        txtUsuarioFTP.Text = UsuarioFTP
        txtSenhaFTP.Text = SenhaFTP
        TxtVersao.Text = Versao
        TxtSite.Text = Link
    End Sub

End Class
