''' <summary>
''' Uploads a chosen local file and records its web address in MySQL, with a year, an optional end
''' year or month, and a description. btProcurar_Click sets txtCaminho and the shared NomeArquivo
''' field, which btnEnviar_Click later uses for both the remote path and the URL, so the file must
''' be picked by browsing before sending. The send handler checks its inputs in a fixed order and
''' builds the remote path with CriaCaminho. It then looks for an existing record, deletes it if the
''' user agrees, uploads over FTP, and finally inserts or updates the record. The visible control
''' decides which extra field is required: txtExercicio1 takes precedence over cmbMensal.
''' </summary>
Public Class FrmUpload
    Protected objUpload As New dbUpload
    Protected objConsulta As New dbConsulta

    ''' <summary>
    ''' Holds only the file name without its folder; it is set only in btProcurar_Click, so typing a
    ''' path into txtCaminho by hand leaves it unchanged.
    ''' </summary>
    Dim NomeArquivo As String

    Private Sub btProcurar_Click(sender As Object, e As EventArgs) Handles btProcurar.Click
        Dim janela As New OpenFileDialog
        ' The dialog result is not checked; if the user cancels, FileName and SafeFileName are
        ' empty, so both txtCaminho and NomeArquivo are cleared.
        janela.ShowDialog()
        txtCaminho.Text = janela.FileName
        NomeArquivo = janela.SafeFileName
    End Sub

    Private Sub txtExercicio_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio.KeyPress
        ' A zero from SoNumeros rejects the key; setting Handled keeps the character out of the
        ' text box.
        If SoNumeros(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub
    Private Sub txtExercicio1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio1.KeyPress
        If SoNumeros(Asc(e.KeyChar)) = 0 Then e.Handled = True
    End Sub

    Private Sub cmbMensal_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbMensal.KeyDown
        Select e.KeyCode
            Case Keys.Delete
                ' Delete clears the month choice, so the later month check reports the field as
                ' required.
                cmbMensal.SelectedIndex = -1
        End Select
    End Sub

    Private Sub FrmUpload_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Hides the end-year controls on close, so they start hidden the next time the form is
        ' shown.
        lbl.Visible = False
        txtExercicio1.Visible = False
    End Sub

    Private Sub FrmUpload_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        objUpload.Limpar()
    End Sub

    Private Sub FrmUpload_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form only while ProgressBar1 is still at zero.
        If e.KeyCode = Keys.Escape And ProgressBar1.Value = 0 Then
            Me.Close()
        End If

    End Sub

    Private Sub btnLimpar_Click(sender As Object, e As EventArgs) Handles btnLimpar.Click
        objUpload.Limpar()
    End Sub

    Private Sub btnEnviar_Click(sender As Object, e As EventArgs) Handles btnEnviar.Click
        Try
            Me.Cursor = Cursors.Arrow
            enviandoLabel.Visible = True
            Me.Enabled = False

            With objUpload
                .Espera(True)
                ' Lets the wait indicator and label repaint before the upload work blocks the UI
                ' thread.
                My.Application.DoEvents()
                ' Sending is refused once the release date stored in WkLiberado is earlier than
                ' today.
                If WkLiberado < Date.Today Then
                    MessageBox.Show("Data de Liberação Expirada!" & vbCrLf & "Entre em contato com a MILELOR Sistemas para adquirir a chave de liberação.", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    .Espera(False)
                    Exit Sub
                End If

                If txtCaminho.Text = "" Then
                    MessageBox.Show("Campo Arquivo é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtCaminho.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                If Not IO.File.Exists(txtCaminho.Text) Then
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

                End If

                ' The text is converted to a number for the comparison, so "2023" passes and
                ' "1700" is rejected.
                If txtExercicio.Text < 1753 Then
                    MessageBox.Show("Exercício Inválido!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtExercicio.Focus()
                    .Espera(False)
                    Exit Sub
                End If

                ' When the end-year box is visible, the month combo is not checked at all.
                If txtExercicio1.Visible Then
                    If txtExercicio1.Text = "" Then
                        MessageBox.Show("Campo Exercício é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtExercicio1.Focus()
                        .Espera(False)
                        Exit Sub

                    End If

                    If txtExercicio1.Text < 1753 Then
                        MessageBox.Show("Exercício Inválido!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtExercicio1.Focus()
                        .Espera(False)
                        Exit Sub
                    End If

                    ' Both sides are text here, so the order is decided character by character;
                    ' for two four-digit years this matches numeric order, e.g. "2026" against
                    ' "2024" passes.
                    If txtExercicio1.Text < txtExercicio.Text Then
                        MessageBox.Show("Exercício Inválido!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtExercicio1.Focus()
                        .Espera(False)
                        Exit Sub
                    End If

                ElseIf cmbMensal.Visible Then
                    If cmbMensal.SelectedIndex = -1 Then
                        MessageBox.Show("Campo Mês é Obrigatório!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        cmbMensal.Focus()
                        .Espera(False)
                        Exit Sub
                    End If

                End If


                ' SelectedIndex + 1 turns the list position into a month number: index 0 gives 1,
                ' and no selection (-1) gives 0.
                Dim CaminhoFinal As String = .CriaCaminho(TipoArquivo, NomeArquivo, txtExercicio.Text, txtExercicio1.Text, cmbMensal.SelectedIndex + 1)

                Me.Cursor = Cursors.Arrow
                Dim caminho As String = "http://www." & Mid(Replace(CaminhoFinal, "\", "/"), 29) & "/" & NomeArquivo
                ' Zero means no record holds this URL; any other value is passed to UpdateMySql
                ' below as the matching record's identifier.
                Dim confirma As Integer = .VerificaArquivoMySql(caminho)

                If confirma <> 0 Then
                    Me.Cursor = Cursors.Arrow
                    If MessageBox.Show("Já existe um arquivo com o mesmo nome no exercício informado!" & vbCrLf & "Deseja Substituir?" _
                                       , "MILELOR Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        .Espera(False)
                        txtExercicio1.Focus()
                        Exit Sub
                    Else
                        Me.Cursor = Cursors.WaitCursor
                        ' The existing entry is removed before the new upload starts, and the
                        ' record is updated rather than inserted further down.
                        objConsulta.DeletaArquivo(caminho)
                    End If

                End If


                ' A zero return from FTPUPLOAD signals a failed transfer, so no database record is
                ' written.
                If .FTPUPLOAD(NomeArquivo, CaminhoFinal) = 0 Then
                    MessageBox.Show("ERRO AO FAZER UPLOAD DO PACOTE!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    .Espera(False)
                    Exit Sub
                End If

                Dim Ano_Mensal As String
                ' PPA stores the end year; LDO and LOA store none. Other types store the month number.
                If cadsis.TipoArquivo = "PPA" Or cadsis.TipoArquivo = "LDO" Or cadsis.TipoArquivo = "LOA" Then
                    Ano_Mensal = If(cadsis.TipoArquivo = "PPA", txtExercicio1.Text, "")
                Else
                    ' The month number is stored as text, e.g. index 2 becomes "3".
                    Ano_Mensal = cmbMensal.SelectedIndex + 1
                End If

                ' The earlier lookup decides between inserting a new row and updating the row the
                ' user agreed to replace.
                If confirma = 0 Then
                    If .GravaMySql(txtExercicio.Text, Ano_Mensal, txtDescricao.Text, caminho, TipoArquivo) = 0 Then
                        MessageBox.Show("Erro ao Gravar!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Espera(False)
                        Exit Sub
                    End If
                Else
                    If .UpdateMySql(txtExercicio.Text, Ano_Mensal, txtDescricao.Text, caminho, confirma, TipoArquivo) = 0 Then
                        MessageBox.Show("Erro ao Gravar!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        .Espera(False)
                        Exit Sub
                    End If
                End If

                .Espera(False)
            End With
            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Restores the form, label, cursor and wait indicator for any exception, then shows
            ' its message.
            Me.Enabled = True
            enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default
            objUpload.Espera(False)
            MessageBox.Show("ERRO!" & vbNewLine & vbNewLine & ex.Message, "Processo de Upload", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
