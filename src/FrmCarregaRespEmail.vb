' Prefills a reply form from the open FrmMsgDetalhadaSIC: load copies the recipient and subject,
' then CarregarRespEmail loads the stored resposta for cadsis.ID_SIC.
Imports MySql.Data.MySqlClient
Public Class FrmCarregaRespEmail

    Private Sub FrmCarregaRespEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With FrmMsgDetalhadaSIC
            ' A channel of "e-mail" means replying to the sender's address; any other channel
            ' value is itself used as the recipient.
            If .responderViaTextBox.Text = "e-mail" Then
                Me.txtemail_destinatario.Text = .txtEmail.Text
            Else
                Me.txtemail_destinatario.Text = .responderViaTextBox.Text
            End If
            Me.txtAssunto.Text = .txtAssunto.Text
            CarregarRespEmail()
        End With

    End Sub

    Sub CarregarRespEmail()
        Try

            Dim ds As DataSet = New DataSet
            Dim cmd As MySqlDataAdapter = _
            New MySqlDataAdapter("SELECT resposta FROM tb_informacoes WHERE id = ?id", _
            cadsis.conn)

            cmd.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = cadsis.ID_SIC
            cmd.Fill(ds)
            Dim dr As DataRow
            ' Only the first row is used; when no row matches, this throws and the generic error
            ' box is shown instead.
            dr = ds.Tables(0).Rows(0)
            Me.richtxtMensagem.Text = dr("resposta").ToString()

        Catch ex As Exception
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", _
                           MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


End Class
