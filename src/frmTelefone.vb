' Lets a user review and send a reply for one request in tb_informacoes. On load, the resposta
' stored for the record in cadsis.ID_SIC is shown in the text box. On save, after confirmation,
' the text is written to the record in cadsis.ID_UPDATE_SIC, its respondido flag becomes 'E' with
' a timestamp, and the menu form's counters and grids are refreshed before the form closes. Every
' query here runs on the connection conn, which is opened only when closed.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports AdministrativoWeb.cadsis


Public Class FrmTelefone
    Private objMenu As New dbMenu

    Private Sub GravarPictureBox_Click(sender As Object, e As EventArgs) Handles GravarPictureBox.Click
        Dim result As DialogResult
        ' Answering No leaves the database and the menu untouched and keeps the form open.
        result = MessageBox.Show("Confirma o envio e a alteração do status do protocolo?", "MILELOR Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
        If (result = System.Windows.Forms.DialogResult.Yes) Then

            ' The reply is saved before the status changes, so the menu lists refreshed below
            ' already see the new status. A reply that could not be saved is reported and leaves
            ' the status as it was.
            If Not GravarResposta(mensagemRichTextBox.Text) Then Exit Sub
            ' An error in the status change is only shown, and the refresh and close below still
            ' run.
            ChangeStatusProtocol_EMAnalise()


            objMenu.VerificaPendentes()
            objMenu.VerificaEmAnalise()
            objMenu.VerificaAtendidos()
            objMenu.SIC_AlimentaGrid(My.Forms.FrmMenu.DtGrid)
            objMenu.SIC_AlimentaGridRespondido(My.Forms.FrmMenu.DtGrid)
            objMenu.SIC_AlimentaGridEmAnalise(My.Forms.FrmMenu.DtGrid)


            Me.Close()
        End If
    End Sub



    ''' <summary>
    ''' Overwrites resposta for the request in ID_UPDATE_SIC with the given text; a failure is
    ''' shown and gives False.
    ''' </summary>
    Function GravarResposta(ByVal resposta As String)

        Try

            Dim SqlCmd2 As New MySqlCommand("", conn)
            SqlCmd2.CommandText = "UPDATE tb_informacoes " + _
                                  "SET resposta=@resposta " + _
                                  "WHERE id=@id"

            With SqlCmd2.Parameters

                ' Both parameters are bound by name, so the order in which they are added does not
                ' matter.
                .Add("@id", MySqlDbType.Int32).Value = cadsis.ID_UPDATE_SIC
                .Add("@resposta", MySqlDbType.VarChar).Value = resposta
            End With


            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If

            SqlCmd2.ExecuteNonQuery()

            conn.Close()
            Return True

        Catch
            ' Closing here too means a failed update does not leave the connection open.
            conn.Close()
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Function ChangeStatusProtocol_EMAnalise()
        Try
            ' The UPDATE is only held in the adapter's SelectCommand. ExecuteNonQuery below runs
            ' it directly, and no fill takes place.
            Dim SQLAdapter As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'E', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", conn)
            SQLAdapter.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = cadsis.ID_UPDATE_SIC
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            SQLAdapter.SelectCommand.ExecuteNonQuery()
            conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    Private Sub FrmTelefone_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim frmresposta As FrmExibirResposta = My.Forms.FrmExibirResposta
        CarregarRespEmail()
    End Sub

    Sub CarregarRespEmail()
        Try
            Dim DTSet As New DataSet
            Dim SqlDd As MySqlDataAdapter
            SqlDd = New MySqlDataAdapter("SELECT resposta FROM tb_informacoes WHERE id = ?id", conn)
            SqlDd.SelectCommand.Parameters.Add("?id", MySqlDbType.Int32).Value = cadsis.ID_SIC
            SqlDd.Fill(DTSet)
            ' A missing record throws here, so the catch shows the error and the box stays empty.
            ' A NULL resposta becomes an empty string through ToString.
            Dim rwDado As DataRow = DTSet.Tables(0).Rows(0)
            mensagemRichTextBox.Text = rwDado("resposta").ToString
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Class
