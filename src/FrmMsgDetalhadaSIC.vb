' Shows one tb_informacoes record, picked by the shared ID_SIC, and offers ways to answer or
' finalize it. On load, Carregar fills the boxes and copies the id into ID_UPDATE_SIC.
' _TIPO_RESPOSTA then reads tiporesposta again, and that value decides which answer button is
' enabled. When cadsis._VIEWFLAG is 1 the form acts as a viewer: the answer actions are hidden and
' only the button for the stored answer type is shown, and FormClosing puts most of those buttons
' back. Finalizing marks the row through ID_UPDATE_SIC and refreshes the menu grid.
Imports MySql.Data.MySqlClient
Public Class FrmMsgDetalhadaSIC

    ''' <summary>
    ''' Used only when a protocol is finalized, to refresh the counts and the grid on FrmMenu.
    ''' </summary>
    Dim objMenu As New dbMenu

    ''' <summary>
    ''' Clears the contact and message boxes. enderecoTextBox and responderViaTextBox keep their
    ''' text.
    ''' </summary>
    Private Sub LIMPAR()

        txtID.Clear()
        txtIP.Clear()
        txtDataHoraEnviado.Clear()
        txtNome.Clear()
        txtAssunto.Clear()
        txtDuvida.Clear()
        txtCidade.Clear()
        txtUF.Clear()
        txtEmail.Clear()
        txtTelefone.Clear()

    End Sub

    Private Sub FrmMsgDetalhadaSIC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Carregar runs first so that ID_UPDATE_SIC is set. _TIPO_RESPOSTA then overwrites
        ' responderViaTextBox with a fresh read. If that read fails it returns "", but the box
        ' keeps what Carregar put there.
        Carregar()
        Dim tipoResposta As String = _TIPO_RESPOSTA()

        ' The checks are exact and case-sensitive. A value such as "E-mail" or an empty one
        ' enables none of the three buttons.
        If responderViaTextBox.Text = "e-mail" Then
            responderToolStripButton.Enabled = True

        ElseIf responderViaTextBox.Text = "carta" Then
            cartaButton.Enabled = True

        ElseIf responderViaTextBox.Text = "telefone" Then
            telefoneButton.Enabled = True

        End If


        ' The viewer branch uses tipoResposta, not the text box. A value other than the three
        ' known ones leaves the resp buttons in their designer state.
        If cadsis._VIEWFLAG = 1 Then

            finalizarProtocoloButton.Visible = False
            responderToolStripButton.Visible = False
            cancelarToolStripButton.Visible = False
            cartaButton.Visible = False
            telefoneButton.Visible = False

            lblInfo.Text = "Respondido Via: " & tipoResposta
            lblInfo.Visible = True

            If tipoResposta = "e-mail" Then
                respostaButton.Visible = True

                respCartaButton.Visible = False
                respTelefoneButton.Visible = False

            ElseIf tipoResposta = "carta" Then
                respostaButton.Visible = False

                respCartaButton.Visible = True
                respTelefoneButton.Visible = False

            End If
            ' This is a separate If, not an ElseIf. Since the values can't match at once, the
            ' outcome is the same as a chain.
            If tipoResposta = "telefone" Then
                respostaButton.Visible = False

                respCartaButton.Visible = False
                respTelefoneButton.Visible = True
            End If


        End If

    End Sub

#Region "Funçoes Frontend"

    ''' <summary>
    ''' Runs its own query and also writes the result into responderViaTextBox. Any failure, such as
    ''' a missing row or a lost connection, shows the error box and returns "".
    ''' </summary>
    Public Function _TIPO_RESPOSTA() As String
        Try
            Dim ds As New DataSet
            Dim pesqForm As New MySqlDataAdapter("SELECT tiporesposta FROM tb_informacoes WHERE id = ?id", conn)
            pesqForm.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_SIC
            pesqForm.Fill(ds)

            ' When ID_SIC matches no row, Rows(0) throws and the Catch below handles it.
            Dim dsRead As DataRow = ds.Tables(0).Rows(0)
            responderViaTextBox.Text = dsRead("tiporesposta").ToString

            Return responderViaTextBox.Text
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try


    End Function

#End Region

#Region "Form Load"
    Private Sub FrmMsgDetalhadaSIC_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' A flag of 1 is reset to 0. Any other value stays as it is.
        If FrmMenu._VERRESP = 1 Then
            FrmMenu._VERRESP = 0
        End If

        'Retorna Estado Normal a Tela
        If cadsis._VIEWFLAG = 1 Then
            ' Reverses the hiding done in Load for viewer mode. finalizarProtocoloButton is not
            ' among the buttons restored.
            responderToolStripButton.Visible = True
            cancelarToolStripButton.Visible = True
            cartaButton.Visible = True
            telefoneButton.Visible = True

            respostaButton.Visible = False
            respCartaButton.Visible = False
            respTelefoneButton.Visible = False
            lblInfo.Visible = False

        End If

    End Sub
#End Region

#Region "Carrega Informações no  Form"
    ''' <summary>
    ''' Fetches every field in a single query. Fill opens and closes conn by itself when it is
    ''' closed, so no explicit Open is needed here.
    ''' </summary>
    Sub Carregar()

        Try
            Dim ds As New DataSet
            Dim pesqForm As New MySqlDataAdapter("SELECT id, data_hora_enviado, ip_host, assunto, nome, email, cidade, uf, telefones, duvidas, endereco, tiporesposta FROM tb_informacoes WHERE id = ?id", conn)
            pesqForm.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_SIC
            pesqForm.Fill(ds)

            ' Rows(0) throws when the ID is missing. A message is shown and the boxes are cleared.
            Dim dsRead As DataRow = ds.Tables(0).Rows(0)
            txtID.Text = dsRead("id").ToString
            txtIP.Text = dsRead("ip_host").ToString
            txtDataHoraEnviado.Text = dsRead("data_hora_enviado").ToString
            txtNome.Text = dsRead("nome").ToString
            txtAssunto.Text = dsRead("assunto").ToString
            txtDuvida.Text = dsRead("duvidas").ToString
            txtCidade.Text = dsRead("cidade").ToString
            txtUF.Text = dsRead("uf").ToString
            txtEmail.Text = dsRead("email").ToString
            txtTelefone.Text = dsRead("telefones").ToString
            enderecoTextBox.Text = dsRead("endereco").ToString
            responderViaTextBox.Text = dsRead("tiporesposta").ToString
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LIMPAR()
        End Try

        ' This runs even after a failed load, which leaves ID_UPDATE_SIC empty.
        ID_UPDATE_SIC = txtID.Text

    End Sub

#End Region


#Region "Menu"
    '-------------------------MenuToolBar--------------------------------------------------

    Private Sub cancelarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarToolStripButton.Click

        LIMPAR()
        Me.Close()

    End Sub

    Private Sub responderToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles responderToolStripButton.Click

        ' Opened modeless, unlike the other answer forms, so this form stays usable while the
        ' reply is written.
        FrmRespostaMsgSIC.Show()

    End Sub

    Private Sub respostaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles respostaButton.Click
        FrmCarregaRespEmail.ShowDialog()
    End Sub


    Private Sub cartaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cartaButton.Click

        FrmCarta.ShowDialog()

    End Sub

    ''' <summary>
    ''' The data adapter only holds the command. ExecuteNonQuery runs the UPDATE, which sets
    ''' respondido to 'A' and stamps data_resposta with the server's clock.
    ''' </summary>
    Private Sub AlterarRespondido()

        Try
            Dim updateForm As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'A', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", conn)
            updateForm.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_UPDATE_SIC

            ' ExecuteNonQuery needs an open connection, whereas Fill manages the connection
            ' itself.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            updateForm.SelectCommand.ExecuteNonQuery()
            conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    Private Sub telefoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles telefoneButton.Click

        FrmTelefone.ShowDialog()

    End Sub

    Private Sub finalizarProtocoloButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalizarProtocoloButton.Click

        Dim Msg As Integer

        ' MessageBox returns DialogResult.Yes, which has the same value, 6, as vbYes. That is why
        ' the Integer comparison works.
        Msg = MessageBox.Show("Confirma a Finalização do Protocolo?", "Finalizar Protocolo", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If Msg = vbYes Then
            ' AlterarRespondido handles its own errors, so the grid refresh and Close still run
            ' after a failed update.
            AlterarRespondido()
            ' Each Alimenta call gets the same FrmMenu.DtGrid, in the order pending, then in
            ' analysis, then answered.
            objMenu.VerificaPendentes()
            objMenu.SIC_AlimentaGrid(FrmMenu.DtGrid)
            objMenu.VerificaEmAnalise()
            objMenu.SIC_AlimentaGridEmAnalise(FrmMenu.DtGrid)
            objMenu.VerificaAtendidos()
            objMenu.SIC_AlimentaGridRespondido(FrmMenu.DtGrid)
            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' All three viewer buttons open the same FrmCarregaRespEmail dialog, whatever the answer type.
    ''' </summary>
    Private Sub respCartaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles respCartaButton.Click
        FrmCarregaRespEmail.ShowDialog()
    End Sub

    Private Sub respTelefoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles respTelefoneButton.Click
        FrmCarregaRespEmail.ShowDialog()
    End Sub

#End Region


End Class
