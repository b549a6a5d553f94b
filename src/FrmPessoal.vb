' Uploads a user-chosen local file to a remote folder and records it in a database. btProcurar
' stores the full path in txtCaminho and the bare file name in NomeArquivo. btnEnviar then
' validates the inputs, asks objPessoal for the remote path and checks whether a record with the
' same link exists. It then uploads the file and either inserts or updates the record. objPessoal
' is shared by all handlers: Espera brackets each send, and Limpar runs on the clear button and
' when the form closes.
Imports System.IO

Public Class FrmPessoal
    Protected objPessoal As New dbPessoal
    ''' <summary>
    ''' Set only by btProcurar, so the remote path and link use the last file chosen in the dialog
    ''' even if txtCaminho is later typed over.
    ''' </summary>
    Dim NomeArquivo As String

    Private Sub FrmPessoal_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        lbl.Visible = False
        txtExercicio.Visible = False
    End Sub

    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click
        Dim Sf As New OpenFileDialog

        ' The dialog result is not checked; a cancelled dialog leaves FileName empty, so
        ' txtCaminho is cleared and the send's required-file check stops it.
        Sf.ShowDialog()
        txtCaminho.Text = Sf.FileName
        NomeArquivo = Sf.SafeFileName
    End Sub

    Private Sub txtExercicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio.KeyPress
        ' Any key for which SoNumeros returns 0 is swallowed, so only the keys it accepts reach
        ' the text box.
        If SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbMensal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMensal.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Delete clears the month choice, which the send then treats as missing.
                cmbMensal.SelectedIndex = -1
        End Select
    End Sub

    Private Sub FrmPessoal_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether by Escape or otherwise, before FormClosed hides lbl and
        ' txtExercicio.
        objPessoal.Limpar()
    End Sub

    Private Sub FrmPessoal_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form only while the progress bar is at zero.
        If e.KeyCode = Keys.Escape And ProgressBar1.Value = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        objPessoal.Limpar()
    End Sub

    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            enviandoLabel.Visible = True
            Me.Enabled = False

            Dim Caminho As String
            Dim Mes As String

            With objPessoal
                .Espera(True)
                My.Application.DoEvents()

                ' Runs before any field check: a WkLiberado earlier than today ends the send with
                ' a warning.
                If WkLiberado < Today Then
                    MessageBox.Show("Data de Liberação Expirada!" & vbNewLine &
                                    "Entre em contato com a MILELOR Sistemas para adquirir a chave de liberação.",
                                    "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    .Espera(False)
                    Exit Sub
                End If

                If txtCaminho.Text = "" Then
                    MessageBox.Show("Campo Arquivo é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCaminho.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                If Not File.Exists(txtCaminho.Text) Then
                    MessageBox.Show("Arquivo Não Existente!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCaminho.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                If txtDescricao.Text = "" Then
                    MessageBox.Show("Campo Descrição é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDescricao.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                If txtExercicio.Text = "" Then
                    MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtExercicio.Focus()
                    .Espera(False)
                    Exit Sub
                ElseIf CDbl(txtExercicio.Text) < 1753 Then
                    MessageBox.Show("Exercício Inválido!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtExercicio.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                If cmbMensal.SelectedIndex = -1 Then
                    MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cmbMensal.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                ' The month is passed as SelectedIndex + 1, so the first combo entry becomes 1.
                Caminho = .CriaCaminho(TipoArquivo, NomeArquivo, txtExercicio.Text, cmbMensal.SelectedIndex + 1)

                Dim Existe As Integer
                Dim CaminhoLink As String

                Me.Cursor = Cursors.Arrow
                ' Backslashes become forward slashes, then Mid keeps characters from position 29
                ' on, dropping the first 28 of the remote path, and the file name is appended.
                ' This link is the key for the existence check, the delete, the insert and the
                ' update.
                CaminhoLink = "http://www." & Mid(Replace(Caminho, "\", "/"), 29) & "/" & NomeArquivo
                ' A nonzero result marks an existing record; the same value is later handed to
                ' UpdateMySql.
                Existe = .VerificaArquivoMySql(CaminhoLink)

                If Existe <> 0 Then 'Ja existe Aquivo
                    Me.Cursor = Cursors.Arrow
                    If MessageBox.Show("Já existe um arquivo com o mesmo nome no exercício informado!" & vbNewLine &
                                   "Deseja Substituir?", "MILELOR Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then

                        .Espera(False)
                        txtDescricao.Focus()
                        Exit Sub
                    End If

                    Me.Cursor = Cursors.WaitCursor
                    ' The old entry is deleted before the upload, and only after the user confirms
                    ' replacement.
                    objPessoal.DeletaArquivo(CaminhoLink)
                End If

                If .FTPUPLOAD(NomeArquivo, Caminho) = 0 Then
                    MessageBox.Show("ERRO AO FAZER UPLOAD DO PACOTE!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    .Espera(False)
                    Exit Sub
                End If

                ' The Integer is converted implicitly to String, for example index 2 gives "3".
                Mes = cmbMensal.SelectedIndex + 1

                ' Existe decides the write: 0 inserts a new record; otherwise the record found
                ' earlier is updated with the new description, year and month.
                If Existe = 0 Then
                    If .GravaMySql(CaminhoLink, txtDescricao.Text, txtExercicio.Text, Mes, TipoArquivo) = 0 Then
                        MessageBox.Show("Erro ao Gravar!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Espera(False)
                        Exit Sub
                    End If
                Else
                    If .UpdateMySql(Existe, CaminhoLink, txtDescricao.Text, txtExercicio.Text, Mes, TipoArquivo) = 0 Then
                        MessageBox.Show("Erro ao Gravar!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Espera(False)
                        Exit Sub
                    End If
                End If

                .Espera(False)
            End With

            ' Reached only when every step succeeded; it undoes the disabled form, the sending
            ' label and the wait cursor set at the start.
            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Restores the form state set at the start, and leaves the wait state, when any step
            ' throws; the error is shown.
            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default
            objPessoal.Espera(False)
            MessageBox.Show("Erro ao Enviar!" & vbNewLine & ex.Message, "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after both the success and the error path, leaving the arrow cursor in place of the
        ' default one set just before.
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
