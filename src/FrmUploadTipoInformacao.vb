' Lets the user pick a type of information, a period (by fiscal year or by date range) and a
' detail text and/or a local file, then validates them and sends them to the backing objects for
' upload and recording. The form handles input and checks; objTypeInformation
' (dbUploadTipoInformacao) fills the lists, switches fields, builds the remote path, uploads the
' file, records the entry and shows or hides the wait state, while objConsulta removes an existing
' file entry before it is replaced. Gray "Inicial"/"Final" text acts as a placeholder in the four
' period boxes, and btnEnviar_Click turns those placeholders into empty or copied values before it
' builds dt_inicial and dt_final.
Imports System.IO

Public Class FrmUploadTipoInformacao
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' File name without its folder, taken from the last file dialog; it becomes the last segment
    ''' of the stored URL and is passed to the upload. If the dialog is cancelled it becomes an
    ''' empty string.
    ''' </summary>
    Dim NomeArquivo As String
    ''' <summary>
    ''' Set on each send to the start date as yyyy-MM-dd when the date mode is chosen, or to an
    ''' empty string otherwise, and passed to GravaMySql.
    ''' </summary>
    Public dt_inicial As String
    Public dt_final As String
    ''' <summary>
    ''' Shared by every handler for loading lists, toggling fields, waiting, building paths,
    ''' uploading and recording, so it lives for as long as the form does.
    ''' </summary>
    Protected objTypeInformation As New dbUploadTipoInformacao
    Protected objConsulta As New dbConsulta

    Private Sub FrmUploadTipoInformacao_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Lists are filled first, so that the CheckedChanged raised by checking rbTodos on the
        ' next line finds them ready when it calls ManageField.
        objTypeInformation.FeedTypeInformation()
        rbTodos.Checked = True 'Iniciar o form com a opção de habilitar todos
    End Sub

    Private Sub btProcurar_Click_1(sender As System.Object, e As System.EventArgs) Handles btProcurar.Click
        ' The dialog result is not checked: on Cancel, FileName and SafeFileName come back empty,
        ' which clears the path box and later counts as "no file".
        Dim ofd As New OpenFileDialog
        ofd.ShowDialog()
        txtCaminho.Text = ofd.FileName
        NomeArquivo = ofd.SafeFileName
    End Sub

    ''' <summary>
    ''' The three detail/file radio buttons share ManageField; a switch raises CheckedChanged on the
    ''' radio that is cleared and on the one that is checked, so it runs twice per change.
    ''' </summary>
    Private Sub rbDetalhe_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbDetalhe.CheckedChanged
        objTypeInformation.ManageField()
    End Sub

    Private Sub rbArquivo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbArquivo.CheckedChanged
        objTypeInformation.ManageField()
    End Sub

    Private Sub rbTodos_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbTodos.CheckedChanged
        objTypeInformation.ManageField()
    End Sub

    Private Sub txtExercicioInicial_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtExercicioInicial.GotFocus
        ' Placeholder pattern: the gray word is removed on entry only if it is still there, so a
        ' value the user typed is never wiped.
        If txtExercicioInicial.Text = "Inicial" Then
            txtExercicioInicial.Clear()
            txtExercicioInicial.Focus()
            txtExercicioInicial.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtExercicioInicial_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtExercicioInicial.LostFocus
        ' An empty box gets the gray placeholder back; btnEnviar_Click reads this exact word as
        ' "not filled".
        If txtExercicioInicial.Text = "" Then
            txtExercicioInicial.Text = "Inicial"
            txtExercicioInicial.ForeColor = Color.LightGray
        End If
    End Sub


    Private Sub txtExercicioFinal_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtExercicioFinal.GotFocus
        If txtExercicioFinal.Text = "Final" Then
            txtExercicioFinal.Clear()
            txtExercicioFinal.Focus()
            txtExercicioFinal.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtExercicioFinal_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtExercicioFinal.LostFocus
        If txtExercicioFinal.Text = "" Then
            txtExercicioFinal.Text = "Final"
            txtExercicioFinal.ForeColor = Color.LightGray
        End If
    End Sub

    Private Sub txtDataInicial_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDataInicial.GotFocus
        If txtDataInicial.Text = "Inicial" Then
            txtDataInicial.Clear()
            txtDataInicial.Focus()
            txtDataInicial.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtDataInicial_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataInicial.KeyPress
        Dim chave As Short = Asc(e.KeyChar)
        ' SoNumeros is treated as returning 0 for a key to reject; the key is then swallowed and
        ' the slash logic below is skipped.
        chave = SoNumeros(chave)

        If chave = 0 Then e.Handled = True
        ' The "/" is added after the 2nd and 5th characters, so digits typed one by one build
        ' dd/MM/yyyy within the 10-character MaxLength. Backspace is excluded so that deleting
        ' does not add the slash back.
        If (Len(txtDataInicial.Text) = 2 Or Len(txtDataInicial.Text) = 5) And chave <> Keys.Back And chave <> 0 Then
            txtDataInicial.Text = txtDataInicial.Text & "/"
            ' After the slash is appended the keystroke is still let through, so typing
            ' "1","2","0" gives "12/0". The caret is moved to the end so that the digit lands
            ' after the slash.
            txtDataInicial.SelectionStart = Len(txtDataInicial.Text) + 1
        End If
    End Sub

    Private Sub txtDataInicial_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDataInicial.LostFocus
        If txtDataInicial.Text = "" Then
            txtDataInicial.Text = "Inicial"
            txtDataInicial.ForeColor = Color.LightGray
        End If
    End Sub

    Private Sub txtDataFinal_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtDataFinal.GotFocus
        If txtDataFinal.Text = "Final" Then
            txtDataFinal.Clear()
            txtDataFinal.Focus()
            txtDataFinal.ForeColor = Color.Black
        End If
    End Sub

    Private Sub txtDataFinal_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDataFinal.KeyPress
        Dim chave As Short = Asc(e.KeyChar)
        chave = SoNumeros(chave)

        If chave = 0 Then e.Handled = True
        ' Same slash rule as the start date box: at length 2 or 5 a "/" is added before the
        ' accepted digit, which builds dd/MM/yyyy.
        If (Len(txtDataFinal.Text) = 2 Or Len(txtDataFinal.Text) = 5) And chave <> Keys.Back And chave <> 0 Then
            txtDataFinal.Text = txtDataFinal.Text & "/"
            txtDataFinal.SelectionStart = Len(txtDataFinal.Text) + 1
        End If
    End Sub

    Private Sub txtDataFinal_LostFocus(sender As System.Object, e As System.EventArgs) Handles txtDataFinal.LostFocus
        If txtDataFinal.Text = "" Then
            txtDataFinal.Text = "Final"
            txtDataFinal.ForeColor = Color.LightGray
        End If
    End Sub

    Private Sub txtTipoInformacao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTipoInformacao.KeyDown
        ' Enter moves on to the start year box; Delete clears the code, and the clear then reaches
        ' the combo through TextChanged.
        With Me.txtTipoInformacao
            Select Case e.KeyCode
                Case Keys.Enter
                    txtExercicioInicial.Focus()
                Case Keys.Delete
                    txtTipoInformacao.Clear()
            End Select
        End With
    End Sub

    Private Sub txtTipoInformacao_TextChanged(sender As Object, e As System.EventArgs) Handles txtTipoInformacao.TextChanged
        Try
            ' Keeps the combo in step with a typed code. If the assignment throws, both controls
            ' are reset so that no half-matched value is left.
            cmbTipoInformacao.SelectedValue = txtTipoInformacao.Text
        Catch ex As Exception
            cmbTipoInformacao.SelectedIndex = -1
            txtTipoInformacao.Clear()
        End Try
    End Sub

    Private Sub cmbTipoInformacao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbTipoInformacao.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' Clearing both controls together keeps the code box and the combo from showing
                ' different types.
                cmbTipoInformacao.SelectedIndex = -1
                txtTipoInformacao.Clear()
        End Select
    End Sub

    Private Sub cmbTipoInformacao_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbTipoInformacao.SelectedValueChanged
        Try
            ' Index -1 means nothing is selected, which happens on the resets above, so the code
            ' box is left alone then.
            If cmbTipoInformacao.SelectedIndex <> -1 Then
                txtTipoInformacao.Text = cmbTipoInformacao.SelectedValue
            End If
        Catch ex As Exception
            txtTipoInformacao.Clear()
            cmbTipoInformacao.SelectedIndex = -1
        End Try
    End Sub

    Private Sub rbExercicio_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbExercicio.CheckedChanged
        Config_Exercicio_Data()
    End Sub

    Private Sub rbData_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbData.CheckedChanged
        Config_Exercicio_Data()
    End Sub

    ''' <summary>
    ''' Makes the two period modes exclusive: the chosen pair is enabled and focused, and the other
    ''' pair is disabled and reset to its gray placeholders. Since both radios raise CheckedChanged
    ''' on a switch, it runs twice, and the second run gives the same state.
    ''' </summary>
    Public Sub Config_Exercicio_Data()
        If rbExercicio.Checked = True Then
            txtExercicioInicial.Enabled = True
            txtExercicioFinal.Enabled = True
            txtExercicioInicial.Focus()
            txtDataInicial.Enabled = False
            txtDataInicial.Clear()
            txtDataInicial.Text = "Inicial"
            txtDataInicial.ForeColor = Color.LightGray
            txtDataFinal.Enabled = False
            txtDataFinal.Clear()
            txtDataFinal.Text = "Final"
            txtDataFinal.ForeColor = Color.LightGray
        End If

        If rbData.Checked = True Then
            txtDataInicial.Enabled = True
            txtDataFinal.Enabled = True
            txtDataInicial.Focus()
            txtExercicioInicial.Enabled = False
            txtExercicioInicial.Clear()
            txtExercicioInicial.Text = "Inicial"
            txtExercicioInicial.ForeColor = Color.LightGray
            txtExercicioFinal.Enabled = False
            txtExercicioFinal.Clear()
            txtExercicioFinal.Text = "Final"
            txtExercicioFinal.ForeColor = Color.LightGray
        End If
    End Sub

    Private Sub btnEnviar_Click(sender As System.Object, e As System.EventArgs) Handles btnEnviar.Click
        Try
            ' Every exit path below, the success path and the catch all call Wait(False), so the
            ' wait state never stays on after a check fails.
            objTypeInformation.Wait(True)
            ' Lets the form repaint the wait state before the checks and the upload block the UI
            ' thread.
            My.Application.DoEvents()

            ' Sending is refused once the release date on cadsis is earlier than today.
            If cadsis.WkLiberado < Today Then
                MessageBox.Show("Data de liberação expirada, favor contatar a Contoso Tecnologia", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                objTypeInformation.Wait(False)
                Exit Sub
            End If

            If txtTipoInformacao.Text = "" Then
                MessageBox.Show("Campo Tipo Informação está vazio!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtTipoInformacao.Focus()
                objTypeInformation.Wait(False)
                Exit Sub
            End If

            'Verificação para dois campos de inicio is null
            If txtExercicioInicial.Text = "Inicial" And txtExercicioFinal.Text = "Final" And txtDataInicial.Text = "Inicial" And txtDataFinal.Text = "Final" Then
                MessageBox.Show("Os campos de período EXERCÍCIO e DATA estão em brancos." & vbNewLine & _
                                "Escolha pelo menos uma das opções para informar o período.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                rbExercicio.Focus()
                objTypeInformation.Wait(False)
                Exit Sub
            End If

            'Verificação para dois campos de inicio is null
            If txtExercicioInicial.Text = "Inicial" And txtExercicioFinal.Text = "Final" Then
                txtExercicioInicial.Clear()
                txtExercicioFinal.Clear()
            ElseIf txtExercicioInicial.Text = "" And txtExercicioFinal.Text = "" Then
                txtExercicioInicial.Clear()
                txtExercicioFinal.Clear()
            End If

            'Verificação para formatar único campo de colocar apenas o primeiro (inicial é considerado final caso ele fique vazio)
            If txtExercicioInicial.Text = "Inicial" Or txtExercicioInicial.Text = "" And txtExercicioFinal.Text <> "Final" Then
                txtExercicioInicial.Text = txtExercicioFinal.Text
            ElseIf txtExercicioFinal.Text = "Final" Or txtExercicioFinal.Text = "" And txtExercicioInicial.Text <> "Inicial" Then
                txtExercicioFinal.Text = txtExercicioInicial.Text
            End If

            'Verificação para dois campos de inicio is null
            If txtDataInicial.Text = "Inicial" And txtDataFinal.Text = "Final" Then
                txtDataInicial.Clear()
                txtDataFinal.Clear()
            ElseIf txtDataInicial.Text = "" And txtDataFinal.Text = "Final" Then
                txtDataInicial.Clear()
                txtDataFinal.Clear()
            End If

            'Verificação para formatar único campo de colocar apenas o primeiro (inicial é considerado final caso ele fique vazio)
            If txtDataInicial.Text = "Inicial" Or txtDataInicial.Text = "" And txtDataFinal.Text <> "Final" Then
                txtDataInicial.Text = txtDataFinal.Text
            ElseIf txtDataFinal.Text = "Final" Or txtDataFinal.Text = "" And txtDataInicial.Text <> "Inicial" Then
                txtDataFinal.Text = txtDataInicial.Text
            End If

            ' A period by date takes whole dd/mm/yyyy dates, which are rebuilt below by position.
            If rbData.Checked AndAlso Not (DataValida(txtDataInicial.Text) AndAlso DataValida(txtDataFinal.Text)) Then
                MessageBox.Show("Data Inválida!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDataInicial.Focus()
                objTypeInformation.Wait(False)
                Exit Sub
            End If

            If txtDataInicial.Text <> "Inicial" And txtDataFinal.Text <> "Final" Then 'Tudo Preenchido
                ' Each date is rebuilt as yyyyMMdd so that string order matches date order.
                ' Example: final 05/03/2021 gives "20210305", start 10/02/2021 gives "20210210";
                ' the final is not smaller, so it passes.
                If Mid(txtDataFinal.Text, 7, 4) & Mid(txtDataFinal.Text, 4, 2) & Mid(txtDataFinal.Text, 1, 2) < Mid(txtDataInicial.Text, 7, 4) & Mid(txtDataInicial.Text, 4, 2) & Mid(txtDataInicial.Text, 1, 2) Then
                    MessageBox.Show("A data final não pode ser menor do que a data inicial.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDataInicial.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
                Dim dia As String = Mid(txtDataInicial.Text, 1, 2)
                Dim mes As String = Mid(txtDataInicial.Text, 4, 2)
                Dim ano As String = Mid(txtDataInicial.Text, 7, 4)

                If rbData.Checked = True Then
                    ' Example: "10/02/2021" becomes "2021-02-10". In year mode both boxes are ""
                    ' here, so the comparison passes and dt_inicial is set to "".
                    dt_inicial = ano & "-" & mes & "-" & dia
                Else
                    dt_inicial = ""
                End If
            End If

            ' Same check as above, repeated, this time to build dt_final from the end date box.
            If txtDataInicial.Text <> "Inicial" And txtDataFinal.Text <> "Final" Then 'Tudo Preenchido
                If Mid(txtDataFinal.Text, 7, 4) & Mid(txtDataFinal.Text, 4, 2) & Mid(txtDataFinal.Text, 1, 2) < Mid(txtDataInicial.Text, 7, 4) & Mid(txtDataInicial.Text, 4, 2) & Mid(txtDataInicial.Text, 1, 2) Then
                    MessageBox.Show("A data final não pode ser menor do que a data inicial.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDataInicial.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
                Dim dia As String = Mid(txtDataFinal.Text, 1, 2)
                Dim mes As String = Mid(txtDataFinal.Text, 4, 2)
                Dim ano As String = Mid(txtDataFinal.Text, 7, 4)

                If rbData.Checked = True Then
                    dt_final = ano & "-" & mes & "-" & dia
                Else
                    dt_final = ""
                End If
            End If

            'Radio Buttons
            If rbTodos.Checked = True Then
                If txtDetalhe.Text = "" And txtCaminho.Text = "" Then
                    MessageBox.Show("Os campos Detalhe e Arquivo estão em brancos!" & vbNewLine & _
                                    "É obrigatório preencher pelo menos um dos campos.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDetalhe.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If

                If txtDetalhe.Text = "" And txtCaminho.Text <> "" Then
                    MessageBox.Show("O campo Detalhe está em branco!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDetalhe.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If

                If txtDetalhe.Text <> "" And txtCaminho.Text = "" Then
                    MessageBox.Show("O campo Arquivo está em branco!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDetalhe.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
            End If

            ' The detail mode needs only a detail. Any other mode reaches the File.Exists check,
            ' so in the file and "all" modes the chosen path must exist on disk.
            If rbDetalhe.Checked = True Then
                If txtDetalhe.Text = "" Then
                    MessageBox.Show("Campo detalhe está habilitado e em branco." & vbNewLine & _
                                    "Preencha o campo detalhe ou habilite outra opção.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtDetalhe.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
            Else
                If rbArquivo.Checked = True Then
                    If txtCaminho.Text = "" Then
                        MessageBox.Show("Campo arquivo está habilitado e em branco." & vbNewLine & _
                                        "Preencha o campo detalhe ou habilite outra opção.", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        txtCaminho.Focus()
                        objTypeInformation.Wait(False)
                        Exit Sub
                    End If
                End If
                If File.Exists(txtCaminho.Text) = False Then
                    MessageBox.Show("Arquivo não existente!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    txtCaminho.Focus()
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
            End If

            If txtCaminho.Text <> "" Then
                ' The remote folder path is built from the type, disclosure kind, period, file
                ' name and detail; TipoArquivo comes from outside this form.
                Dim Caminho As String = objTypeInformation.CriaCaminho(TipoArquivo, txtTipoInformacao.Text, cmbTipoDivulgacao.Text, txtExercicioInicial.Text, txtExercicioFinal.Text, _
                                                                txtDataInicial.Text, txtDataFinal.Text, NomeArquivo, txtDetalhe.Text)

                Cursor = Cursors.Arrow

                Dim Arquivo As String = "http://www." & Mid(Replace(Caminho, "\", "/"), 29) & "/" & NomeArquivo
                ' A nonzero result means an entry with this URL already exists, which starts the
                ' replace prompt.
                Dim result As Integer = objTypeInformation.VerificaArquivoMySql(Arquivo)

                If result <> 0 Then
                    Cursor = Cursors.Arrow
                    If MessageBox.Show("Já existe um arquivo com o mesmo nome no exercício informado!" & vbNewLine & _
                                   "Deseja Substituir?", "Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        objTypeInformation.Wait(False)
                        Exit Sub
                    End If
                    Cursor = Cursors.WaitCursor
                    ' On Yes the existing entry is deleted before the new upload goes over it.
                    objConsulta.DeletaArquivo(Arquivo)
                End If

                'Upload do Arquivo
                If objTypeInformation.FTPUPLOAD(NomeArquivo, Caminho) = 0 Then
                    MessageBox.Show("ERRO AO FAZER UPLOAD DO PACOTE: ", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If

                'Gravando MySQL
                If result = 0 AndAlso objTypeInformation.GravaMySql(txtTipoInformacao.Text, cmbTipoDivulgacao.Text, txtExercicioInicial.Text, txtExercicioFinal.Text, dt_inicial, dt_final, _
                                                txtDescricao.Text, txtDetalhe.Text, Arquivo, TipoArquivo) = 0 Then
                    MessageBox.Show("Erro ao Gravar!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
            Else
                ' With no file, "N/A" is stored as the file field and only the record is written.
                Dim Arquivo As String = "N/A"

                'Gravando MySQL
                If objTypeInformation.GravaMySql(txtTipoInformacao.Text, cmbTipoDivulgacao.Text, txtExercicioInicial.Text, txtExercicioFinal.Text, dt_inicial, dt_final, _
                                                        txtDescricao.Text, txtDetalhe.Text, Arquivo, TipoArquivo) = 0 Then
                    MessageBox.Show("Erro ao Gravar!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    objTypeInformation.Wait(False)
                    Exit Sub
                End If
            End If

            objTypeInformation.Wait(False)

        Catch ex As Exception
            objTypeInformation.Wait(False)
            MessageBox.Show("Erro ao Enviar!" & vbNewLine & ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnLimpar_Click(sender As System.Object, e As System.EventArgs) Handles btnLimpar.Click
        ' Resetting the fields is left to objTypeInformation; the form's own dt_inicial, dt_final
        ' and NomeArquivo are not touched here.
        objTypeInformation.Clear()
    End Sub

    Private Sub cmbTipoInformacao_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTipoInformacao.SelectedIndexChanged

    End Sub

End Class
