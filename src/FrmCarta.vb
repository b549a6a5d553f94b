' Lets the user review and send the reply for a protocol. On load, the stored reply text is read
' into the rich text box. On confirmation, the edited text is saved and the protocol's respondido
' is set to 'E' with a reply timestamp. The menu's counters and grids are then refreshed before
' the form closes. All queries use the shared connection conn and pick the row by the module-level
' ID_SIC for reading and ID_UPDATE_SIC for writing.
Imports MySql.Data.MySqlClient

Public Class FrmCarta

    Dim objMenu As New dbMenu

    Private Sub GravarPictureBox_Click(sender As Object, e As EventArgs) Handles GravarPictureBox.Click

        If MessageBox.Show("Confirma o envio e a alteração do status do protocolo?", "MILELOR Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            ' A reply that could not be saved is reported and leaves the status as it was.
            If Not GravarResposta(mensagemRichTextBox.Text) Then Exit Sub
            ' This runs only after the reply was saved; its own errors are shown but not returned,
            ' so the refresh below still happens.
            ChangeStatusProtocol_EMAnalise()
            ' The counters and the three FrmMenu grids are reloaded so the menu reflects the new
            ' status before this form closes.
            objMenu.VerificaPendentes()
            objMenu.VerificaEmAnalise()
            objMenu.VerificaAtendidos()
            objMenu.SIC_AlimentaGrid(FrmMenu.DtGrid)
            objMenu.SIC_AlimentaGridRespondido(FrmMenu.DtGrid)
            objMenu.SIC_AlimentaGridEmAnalise(FrmMenu.DtGrid)
            Me.Close()
        End If
        
    End Sub

    ''' <summary>
    ''' Returns True once the UPDATE runs, or False after showing an error; an id matching no row
    ''' still returns True, since the affected-row count is not checked.
    ''' </summary>
    Public Function GravarResposta(ByVal resposta As String)
        Try
            Dim comando As MySqlCommand = New MySqlCommand("", conn)
            comando.CommandText = "UPDATE tb_informacoes SET resposta=@resposta WHERE id=@id"
            With comando.Parameters
                .Add("@id", MySqlDbType.Int32).Value = ID_UPDATE_SIC 'ID DO PROTOCOLO
                .Add("@resposta", MySqlDbType.VarString).Value = resposta
            End With
            ' The connection is opened only when closed, so one already open is reused.
            If conn.State = ConnectionState.Closed Then conn.Open()
            comando.ExecuteNonQuery()
            conn.Close()
            Return True
        Catch
            conn.Close()
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

    Function ChangeStatusProtocol_EMAnalise()
        Try
            Dim adp As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'E', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", conn)
            adp.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_UPDATE_SIC
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            ' The adapter's SelectCommand only carries the parameterized UPDATE; ExecuteNonQuery
            ' runs it directly, without any Fill.
            adp.SelectCommand.ExecuteNonQuery()
            conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Function

    Private Sub FrmCarta_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim formResposta As Form = FrmExibirResposta
        CarregarRespEmail()
    End Sub

    Public Sub CarregarRespEmail()
        Try
            Dim ds As New DataSet
            Dim da = New MySqlDataAdapter("SELECT resposta FROM tb_informacoes WHERE id = ?id", conn)
            da.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_SIC
            da.Fill(ds)
            ' Rows(0) throws when no row matches ID_SIC, which lands in the Catch and leaves the
            ' text box unchanged; a NULL resposta becomes an empty string through DBNull.ToString.
            Dim row = ds.Tables(0).Rows(0)
            mensagemRichTextBox.Text = row.Item("resposta").ToString()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
