''' <summary>
''' Collects a file plus its description, year, date and number on a form, uploads the file through
''' objFileUpload.FTPUPLOAD and records it with GravaMySql or UpdateMySql. Browsing fills txtCaminho
''' and the FileName field, and key handlers filter the numeric and date boxes while the user types.
''' btnEnviar_Click then validates, builds the server path and URL, checks for an existing record,
''' optionally deletes it, uploads, and writes the record, in that order. The single objFileUpload
''' instance is shared by every handler: its Espera is switched on for the send and off on each
''' exit, and its Limpar runs both on the clear button and when the form closes.
''' </summary>
Public Class FrmFileUpload
    Protected objFileUpload As New dbFileUpload
    Protected objConsultaAnexo As New dbConsultaAnexo

    Public _CONFIG_DATA_MySql As String
    ''' <summary>
    ''' Bare name of the file last picked in the dialog; btnEnviar_Click uses it both as the upload
    ''' name and as the last segment of the server URL.
    ''' </summary>
    Private FileName As String
    Private Declare Function CreateRoundRectRgn Lib "Gdi32" (ByVal X1 As Integer, ByVal Y1 As Integer, ByVal X2 As Integer, ByVal Y2 As Integer, ByVal X3 As Integer, ByVal Y3 As Integer) As Integer
    Private Sub btProcurar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btProcurar.Click
        Dim dlg As OpenFileDialog = New OpenFileDialog()
        ' The dialog result is not checked, so both the full path and the bare name are copied
        ' from whatever the dialog holds afterwards.
        dlg.ShowDialog()
        txtCaminho.Text = dlg.FileName
        FileName = dlg.SafeFileName
    End Sub

    Private Sub txtExercicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio.KeyPress
        ' A zero from SoNumeros means the key is rejected, and setting Handled stops the character
        ' from reaching the box.
        If SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmFileUpload_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        objFileUpload.Limpar()
    End Sub

    Private Sub FrmFileUpload_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form only while ProgressBar1 is at zero; any other progress value
        ' keeps the form open.
        If e.KeyCode = Keys.Escape And
           ProgressBar1.Value = 0 Then
            Me.Close()
        End If
    End Sub

    Private Sub txtData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtData.KeyPress
        Dim key As Int16
        key = Asc(e.KeyChar)
        ' key is overwritten with the SoNumeros result, so a rejected key is zero here and also
        ' skips the slash insertion below.
        key = SoNumeros(key)
        If key = 0 Then
            e.Handled = True
        End If
        ' A slash is appended after the 2nd and 5th characters so the text follows dd/mm/yyyy.
        ' Typing after "12" gives "12/". Backspace never adds a slash.
        If (Len(txtData.Text) = 2 Or Len(txtData.Text) = 5) And Not key = Keys.Back And key <> 0 Then
            txtData.Text = txtData.Text & "/"
            ' Moving the caret past the end keeps further typing after the inserted slash.
            txtData.SelectionStart = Len(txtData.Text) + 1
        End If
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        If SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        objFileUpload.Limpar()
    End Sub

    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click

        Try

            ' The form is disabled and the label shown for the whole send; the Finally block
            ' restores both on every path, including the Exit Sub returns.
            Me.Cursor = Cursors.Arrow
            Me.enviandoLabel.Visible = True
            Me.Enabled = False


            Dim xCaminho As String
            Dim xIdArquivo As Integer
            Dim xArquivoServidor As String
            Dim xDataMysql As String = ""

            objFileUpload.Espera(True)
            ' Lets the form repaint the label and Espera state before the blocking validation and
            ' upload work starts.
            Application.DoEvents()

            ' Sending is refused once the WkLiberado date is earlier than today.
            If WkLiberado < DateTime.Today Then
                MessageBox.Show("Data de Liberação Expirada!" & vbNewLine & _
                                "Entre em contato com a Zeta Informática para adquirir a chave de liberação.", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                objFileUpload.Espera(False)
                Exit Sub
            End If

            ' Each check below follows the same pattern: message, focus on the offending field,
            ' Espera(False), then exit, so the first failing field wins.
            If txtCaminho.Text = "" Then
                MessageBox.Show("Campo Arquivo é Obrigatório!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtCaminho.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If

            If System.IO.File.Exists(txtCaminho.Text) = False Then
                MessageBox.Show("Arquivo Não Existente!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtCaminho.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If


            If txtDescricao.Text = "" Then
                MessageBox.Show("Campo Descrição é Obrigatório!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtDescricao.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If

            If txtExercicio.Text = "" Then
                MessageBox.Show("Campo Exercício é Obrigatório!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtExercicio.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If

            ' The box accepts only digits, so CDbl succeeds on any non-empty text; years below
            ' 1753 are rejected.
            If CDbl(txtExercicio.Text) < 1753 Then
                MessageBox.Show("Exercício Inválido!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtExercicio.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If

            If txtData.Text = "" Then
                MessageBox.Show("Campo Data é Obrigatório!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtData.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If
            If Not DataValida(txtData.Text) Then
                MessageBox.Show("Data Inválida!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtData.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If
            ' After DataValida passes, the text is taken as dd/mm/yyyy: characters 1–2 are the
            ' day, 4–5 the month and 7–10 the year.
            Dim xdia As String = Mid(txtData.Text, 1, 2)
            Dim xmes As String = Mid(txtData.Text, 4, 2)
            Dim xano As String = Mid(txtData.Text, 7, 4)

            ' The pieces are reordered into yyyy-mm-dd for the database write.
            xDataMysql = xano & "-" & xmes & "-" & xdia

            If txtNumero.Text = "" Then
                MessageBox.Show("Campo Número é Obrigatório!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                txtNumero.Focus()
                objFileUpload.Espera(False)
                Exit Sub
            End If

            ' The server folder depends on TipoArquivo, the chosen file name and the year.
            xCaminho = objFileUpload.CriaCaminho(TipoArquivo, FileName, txtExercicio.Text)

            Me.Cursor = Cursors.Arrow

            ' Backslashes become slashes and Mid keeps the path from its 29th character on; the
            ' result is prefixed with the web scheme and suffixed with the file name to form the
            ' stored URL.
            xArquivoServidor = "http://www." & _
                                              Mid(Replace(xCaminho, "\", "/"), 29) & _
                                              "/" & FileName

            ' A non-zero id means a record with this same URL already exists; it later decides
            ' between update and insert.
            xIdArquivo = objFileUpload.VerificaArquivoMySql(xArquivoServidor)

            If xIdArquivo <> 0 Then
                Me.Cursor = Cursors.Arrow
                If MessageBox.Show("Já existe um arquivo com o mesmo nome no exercício informado." & vbCrLf & "Deseja Substituir?", _
                "Zeta Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    objFileUpload.Espera(False)
                    txtDescricao.Focus()
                    Exit Sub
                End If
                ' After the user confirms replacement, the existing file is removed through
                ' objConsultaAnexo before the new upload.
                Me.Cursor = Cursors.WaitCursor
                '----------------------Deletando Arquivo----------------------
                objConsultaAnexo.DeletaArquivo(xArquivoServidor)
            End If

            ' FTPUPLOAD returning zero is treated as a failed upload, and no database write
            ' happens.
            If objFileUpload.FTPUPLOAD(FileName, xCaminho) = 0 Then
                MessageBox.Show("ERRO AO FAZER UPLOAD DO PACOTE!", _
                        "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                objFileUpload.Espera(False)
                Exit Sub
            Else
                ' No earlier record means a new row is inserted; otherwise the existing id is
                ' passed so that row is updated.
                If xIdArquivo = 0 Then
                    If objFileUpload.GravaMySql(txtExercicio.Text, _
                                                xDataMysql, _
                                                txtNumero.Text, _
                                                txtDescricao.Text, _
                                                xArquivoServidor, _
                    TipoArquivo) = 0 Then
                        MessageBox.Show("Erro ao Gravar!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        objFileUpload.Espera(False)
                        Exit Sub
                    End If
                Else
                    If objFileUpload.UpdateMySql(txtExercicio.Text, _
                                           xDataMysql, _
                                           txtNumero.Text, _
                                           txtDescricao.Text, _
                                           xArquivoServidor, _
                                           xIdArquivo, TipoArquivo) = 0 Then
                        MessageBox.Show("Erro ao Gravar!", _
                         "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        objFileUpload.Espera(False)
                        Exit Sub
                    End If
                End If
            End If

            ' Normal completion releases Espera here, since the Finally block only restores the
            ' form controls.
            objFileUpload.Espera(False)

            Me.Enabled = True
            Me.enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any exception restores the form and Espera before the error message, so the user is
            ' not left with a disabled window behind the dialog.
            Me.Enabled = True
            Me.enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default
            objFileUpload.Espera(False)
            MessageBox.Show("Erro ao Enviar!" & vbNewLine & ex.Message, _
                     "Zeta Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Finally
            Me.Enabled = True
            Me.enviandoLabel.Visible = False
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub FrmFileUpload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
