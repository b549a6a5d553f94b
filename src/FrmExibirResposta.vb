' Shows one tb_informacoes record, picked by ID_SIC, in read-only text boxes and lets the user act
' on it. On load, Carregar fills the boxes and _TIPO_RESPOSTA reads tiporesposta again. That value
' decides which reply button is enabled: e-mail, carta or telefone. When _VIEWFLAG is 1 the four
' action buttons are hidden, and closing the form makes them visible again. Finalizing marks the
' row answered through the id that Carregar stores in ID_UPDATE_SIC, then refreshes the FrmMenu
' grid. Database errors show a generic message box instead of propagating.
Imports System.Data.Common
Imports MySql.Data.MySqlClient

Public Class FrmExibirResposta

    ''' <summary>
    ''' Used only after finalizing, to refresh the menu counts and grid.
    ''' </summary>
    Dim objMenu As dbMenu = New dbMenu()

    ''' <summary>
    ''' Clears ten boxes but leaves enderecoTextBox and responderViaTextBox as they are.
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

    Private Sub FrmMsgDetalhadaSIC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Carregar()
        ' Overwrites the tiporesposta text Carregar just set. If this query fails, the box keeps
        ' Carregar's value.
        _TIPO_RESPOSTA()

        ' The comparisons are exact and case-sensitive, so a stored "E-mail" or an empty value
        ' enables none of the three buttons.
        If responderViaTextBox.Text = "e-mail" Then
            responderToolStripButton.Enabled = True
        ElseIf responderViaTextBox.Text = "carta" Then
            cartaButton.Enabled = True
        ElseIf responderViaTextBox.Text = "telefone" Then
            telefoneButton.Enabled = True
        End If

        ' Runs after the enabling above, so a button may be enabled yet hidden.
        If _VIEWFLAG = 1 Then
            responderToolStripButton.Visible = False
            cancelarToolStripButton.Visible = False
            cartaButton.Visible = False
            telefoneButton.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the stored tiporesposta, or "" after the error box when the query fails or no row
    ''' has ID_SIC.
    ''' </summary>
    Public Function _TIPO_RESPOSTA() As String

        Try

            Dim sql As String = "SELECT tiporesposta FROM tb_informacoes WHERE id = ?id"
            Dim Dados As New DataSet
            Dim Dap As New MySqlDataAdapter(sql, conn)
            Dap.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_SIC
            Dap.Fill(Dados)
            Dim linha As DataRow
            linha = Dados.Tables(0).Rows(0)

            responderViaTextBox.Text = linha("tiporesposta").ToString()
            Return responderViaTextBox.Text

        Catch

            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

    End Function

    Private Sub FrmMsgDetalhadaSIC_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Resets the menu's flag only when it is 1, so any other value is left untouched.
        If FrmMenu._VERRESP = 1 Then
            FrmMenu._VERRESP = 0
        End If

        ' Undoes the hiding done at load for the same flag value.
        If _VIEWFLAG = 1 Then
            responderToolStripButton.Visible = True
            cancelarToolStripButton.Visible = True
            cartaButton.Visible = True
            telefoneButton.Visible = True
        End If
    End Sub

    Public Sub Carregar()
        'TRATAMENTO .. 
        Try
            Dim sql As String = "SELECT id, data_hora_enviado, ip_host, assunto, nome, email, cidade, uf, telefones, duvidas, endereco, tiporesposta FROM tb_informacoes WHERE id = ?id"
            Dim Dados As New DataSet
            Dim Dap As New MySqlDataAdapter(sql, conn)
            Dap.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_SIC
            Dap.Fill(Dados)
            Dim linha As DataRow
            ' Rows(0) throws when no row has ID_SIC. The Catch then shows the generic message and
            ' clears the fields.
            linha = Dados.Tables(0).Rows(0)

            txtID.Text = linha("id").ToString()
            txtIP.Text = linha("ip_host").ToString()
            txtDataHoraEnviado.Text = linha("data_hora_enviado").ToString()
            txtNome.Text = linha("nome").ToString()
            txtAssunto.Text = linha("assunto").ToString()
            txtDuvida.Text = linha("duvidas").ToString()
            txtCidade.Text = linha("cidade").ToString()
            txtUF.Text = linha("uf").ToString()
            txtEmail.Text = linha("email").ToString()
            txtTelefone.Text = linha("telefones").ToString()
            enderecoTextBox.Text = linha("endereco").ToString()
            responderViaTextBox.Text = linha("tiporesposta").ToString()

        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            LIMPAR()
        End Try

        ' Runs after the Try, so after a failed load it holds no id. AlterarRespondido updates the
        ' row whose id is in ID_UPDATE_SIC.
        ID_UPDATE_SIC = txtID.Text
    End Sub

    Private Sub cancelarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarToolStripButton.Click
        LIMPAR()
        Me.Close()
    End Sub

    Private Sub responderToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles responderToolStripButton.Click
        ' Opened modeless with Show, unlike the dialogs opened by the other buttons, so this form
        ' stays usable meanwhile.
        FrmGerenciarResposta.Show()
    End Sub

    Private Sub respostaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        FrmCarregaRespEmail.ShowDialog()

    End Sub

    Private Sub cartaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cartaButton.Click

        FrmCarta.ShowDialog()

    End Sub

    Private Sub AlterarRespondido()

        Try

            Dim cmd As MySqlDataAdapter
            ' The UPDATE is run through the adapter's SelectCommand with ExecuteNonQuery, so no
            ' DataSet is filled.
            cmd = New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'A', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", conn)
            cmd.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_UPDATE_SIC
            ' Opens the shared connection only if it is closed. The Close below runs even when it
            ' was already open on entry, but not when the execute throws.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            cmd.SelectCommand.ExecuteNonQuery()
            conn.Close()

        Catch

            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub telefoneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles telefoneButton.Click

        FrmTelefone.ShowDialog()

    End Sub

    Private Sub finalizarProtocoloButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finalizarProtocoloButton.Click

        ' Nothing is changed unless the user answers Yes.
        If MessageBox.Show("Confirma a Finalização do Protocolo?", "Finalizar Protocolo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

            ' The update runs first so the grid refreshes that follow read the row after it is
            ' marked.
            AlterarRespondido()

            objMenu.VerificaPendentes()

            objMenu.SIC_AlimentaGrid(FrmMenu.DtGrid)

            objMenu.VerificaEmAnalise()

            objMenu.SIC_AlimentaGridEmAnalise(FrmMenu.DtGrid)

            objMenu.VerificaAtendidos()

            objMenu.SIC_AlimentaGridRespondido(FrmMenu.DtGrid)


            ' The form closes even if AlterarRespondido showed its error message.
            Me.Close()

        End If

    End Sub

End Class
