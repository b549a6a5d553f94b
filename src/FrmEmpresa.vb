''' <summary>
''' Windows Forms screen for maintaining the organisation record (identity, address, officials,
''' information-service contacts, e-mail settings and a crest image), delegating storage,
''' navigation, lookups and grid filling to the dbEmpresa instance in objEmpresa. Editing is gated
''' by cadsis: a status code ("N" new, "A" alter, "" idle) selects insert or update when saving, and
''' cadsis.BotaoInicio, BotaoNovoAlterar and BotaoPesquisa switch the toolbar and frame between
''' idle, editing and search modes. A search panel fills DtGrid, and a double-click loads the chosen
''' row back into the form. The key field TxtCodigo is writable only while creating a record.
''' </summary>
Public Class FrmEmpresa
    Protected objEmpresa As New dbEmpresa

    ''' <summary>
    ''' Starts a new record. A session with cadsis.Login = 1 skips the admin check and returns
    ''' early; otherwise WkAdm must be "10". Both paths do the same work: status "N" and an
    ''' editable, focused code box.
    ''' </summary>
    Private Sub BtNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNovo.Click
        If cadsis.Login = 1 Then
            cadsis.Status = "N"
            cadsis.BotaoNovoAlterar(ToolBotoes, Frame)
            TxtCodigo.ReadOnly = False
            TxtCodigo.Focus()
            Return
        End If
        If cadsis.WkAdm = "10" Then
            cadsis.Status = "N"
            cadsis.BotaoNovoAlterar(ToolBotoes, Frame)
            TxtCodigo.ReadOnly = False
            TxtCodigo.Focus()
        Else
            MsgBox("Usuário logado não possui permissão !", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Clears the fields before filling the UF list. Checking the prefeitura option here makes
    ''' "Prefeito" labels and tipo 1 the starting state.
    ''' </summary>
    Private Sub FrmEmpresa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objEmpresa.LIMPAR()
        objEmpresa.AlimentaUF()
        prefeituraRadioButton.Checked = True
        cadsis.BotaoInicio(ToolBotoes, Frame)

    End Sub

    ''' <summary>
    ''' Validates every required field and the crest image, rejects a duplicate code when creating,
    ''' works out the organisation type, then hands all values to Gravar in one call and returns the
    ''' toolbar to idle.
    ''' </summary>
    Private Sub BtSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSalvar.Click
        Dim tipo As Integer
        Try
            If TxtCodigo.Text = "" Or TxtNome.Text = "" _
            Or TxtCnpj.Text = "" Or TxtInscricao.Text = "" _
             Or TxtExercicio_Corrente.Text = "" Or txtEndereco.Text = "" Or TxtNumero.Text = "" _
            Or TxtBairro.Text = "" Or TxtComplemento.Text = "" Or TxtTelefones.Text = "" _
            Or CmbCidade.Text = "" Or CmbUf.Text = "" Or TxtCep.Text = "" Or TxtPrefeito.Text = "" _
            Or TxtVice_Prefeito.Text = "" Or TxtResp_Setor.Text = "" Or TxtCargo_Resp.Text = "" _
            Or smtpTextBox.Text = "" Or dataCancelamentoTextBox.Text = "" _
            Or txtEmailSIC.Text = "" Or txtSenhaSIC.Text = "" Or smtpTextBox.Text = "" _
            Or emailPortTextBox.Text = "" Or txtEnderecoSIC.Text = "" Or txtSetorSIC.Text = "" _
            Or txtHorarioSIC.Text = "" Or txtTelefoneSIC.Text = "" Or emailContatoTextBox.Text = "" _
            Or siteOrgaoTextBox.Text = "" Or siteContatoTextBox.Text = "" Or diasFuncionamentoTextBox.Text = "" _
            Or horariosFuncionamentoTextBox.Text = "" Or prazoMedioAtendimentoTextBox.Text = "" Or PBrasao.Image Is Nothing Then
                MessageBox.Show("Informe todos os campos obrigatórios.", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' Only new records are checked for a duplicate key, because an alteration keeps its
            ' existing code.
            If cadsis.Status = "N" And objEmpresa.VerificaChave(TxtCodigo.Text) > 0 Then
                MessageBox.Show("O código do setor já existe!", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' The three radio buttons map to tipo 1, 2 and 3. If none were checked, tipo would
            ' keep the Integer default of 0.
            If prefeituraRadioButton.Checked = True Then
                tipo = 1
            ElseIf camaraRadioButton.Checked = True Then
                tipo = 2
            ElseIf ipremRadioButtonL2.Checked = True Then
                tipo = 3
            End If

            ' Falls back to port 587 when the port box is blank.
            If emailPortTextBox.Text = "" Then
                emailPortTextBox.Text = "587"
            End If

            Dim estado As String, municipio As String
            estado = CmbUf.Text
            municipio = CmbCidade.Text

            ' UF and city go in twice: as SelectedValue and as their display text in estado and
            ' municipio. txtNovoCodigo is passed beside TxtCodigo, so a record can carry a new
            ' code while TxtCodigo stays read-only during an alteration.
            objEmpresa.Gravar(TxtCodigo.Text, txtNovoCodigo.Text, TxtNome.Text, txtEndereco.Text, TxtNumero.Text, TxtComplemento.Text, TxtBairro.Text, CmbUf.SelectedValue, CmbCidade.SelectedValue, TxtCep.Text, TxtTelefones.Text, TxtCnpj.Text, TxtInscricao.Text, TxtExercicio_Corrente.Text, TxtPrefeito.Text, TxtDocto_Prefeito.Text, TxtVice_Prefeito.Text, TxtDocto_Vice.Text, TxtResp_Setor.Text, TxtCargo_Resp.Text, TxtResp_Juridico.Text, TxtDocto_Juridico.Text, TxtResp_Juridico1.Text, TxtDocto_Juridico1.Text, txtEmailSIC.Text, txtSenhaSIC.Text, smtpTextBox.Text, tipo, emailPortTextBox.Text, emailSSLChecBox.Checked, txtEnderecoSIC.Text, txtSetorSIC.Text, txtTelefoneSIC.Text, txtHorarioSIC.Text, emailContatoTextBox.Text, siteOrgaoTextBox.Text, siteContatoTextBox.Text, diasFuncionamentoTextBox.Text, horariosFuncionamentoTextBox.Text, dataCancelamentoTextBox.Text, estado, municipio, prazoMedioAtendimentoTextBox.Text)
            ' Makes the saved code the session's current organisation code.
            cadsis.WkCodEmp = TxtCodigo.Text
            cadsis.BotaoInicio(ToolBotoes, Frame)
            TxtCodigo.ReadOnly = True
        Catch ex As Exception
            ' Any failure closes the shared connection before the message is shown, so a later
            ' call does not find it left open.
            cadsis.conn.Close()
            MsgBox("Erro na Gravação!" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Alteration needs the admin level "10" and a loaded record. The code box is locked in both
    ''' branches so the key cannot be edited in place.
    ''' </summary>
    Private Sub BtAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtAlterar.Click
        If cadsis.WkAdm = "10" Then
            If TxtCodigo.Text = "" Then
                MsgBox("Registro Não Encontrado para Alteração!")
            Else
                cadsis.Status = "A"
                cadsis.BotaoNovoAlterar(ToolBotoes, Frame)
            End If
            TxtCodigo.ReadOnly = True
        Else
            MsgBox("Usuário logado não possui permissão !", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Loads the record for the first selected grid row. GetFirstRow returns -1 when nothing is
    ''' selected, and then nothing happens. Column 12 holds the key, and Val turns non-numeric text
    ''' into 0.
    ''' </summary>
    Sub Carregar()
        Try
            Dim linha As Integer
            linha = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)
            If linha > -1 Then
                objEmpresa.Carregar(Val(DtGrid.Rows(linha).Cells(12).Value))
            End If
        Catch ex As Exception
            MsgBox("Erro na Consulta, Informar Norlevo Software")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes by the displayed code only after a Yes answer. The toolbar returns to idle whether
    ''' or not the user confirms.
    ''' </summary>
    Private Sub BtExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtExcluir.Click
        If cadsis.WkAdm = "10" Then
            If TxtCodigo.Text <> "" Then
                If MsgBox("Confirma Exclusão do Registro Atual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    objEmpresa.DeletaRegistro(TxtCodigo.Text)
                    objEmpresa.LIMPAR()
                End If
                cadsis.BotaoInicio(ToolBotoes, Frame)
            Else
                MsgBox("Registro Não Encontrado para Exclusão!")
            End If
        Else
            MsgBox("Usuário logado não possui permissão !", MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Drops any pending new or alter state and clears the form without saving.
    ''' </summary>
    Private Sub BtCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancela.Click
        cadsis.Status = ""
        objEmpresa.LIMPAR()
        cadsis.BotaoInicio(ToolBotoes, Frame)
        TxtCodigo.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Runs on the BtPrimeiro button and moves to the first record.
    ''' </summary>
    Private Sub BtUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrimeiro.Click
        objEmpresa.MovePrimeiro()
    End Sub

    ''' <summary>
    ''' Runs on the BtUltimo button and moves to the last record.
    ''' </summary>
    Private Sub BtPrimeiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtUltimo.Click
        objEmpresa.MoveUltimo()
    End Sub

    ''' <summary>
    ''' Runs on the BtAnterior button. Stepping needs a loaded record and passes the current fiscal
    ''' year text to the data layer.
    ''' </summary>
    Private Sub BtProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtAnterior.Click
        If TxtCodigo.Text <> "" Then
            objEmpresa.MoveAnterior(TxtExercicio_Corrente.Text)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the BtProximo button, with the same loaded-record requirement as stepping back.
    ''' </summary>
    Private Sub BtAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtProximo.Click
        If TxtCodigo.Text <> "" Then objEmpresa.MoveProximo(TxtExercicio_Corrente.Text)
    End Sub

    ''' <summary>
    ''' Toggles the search panel. Opening it clears the grid columns so AlimentaGrid can rebuild
    ''' them, and moves the panel to a fixed position.
    ''' </summary>
    Private Sub BtPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPesquisar.Click
        If PainelConsulta.Visible = False Then
            DtGrid.Columns.Clear()
            PainelConsulta.Top = 30
            PainelConsulta.Left = 3
            cadsis.BotaoPesquisa(ToolBotoes, Frame)
            PainelConsulta.Visible = True
        Else
            cadsis.BotaoInicio(ToolBotoes, Frame)
            PainelConsulta.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Searches with the typed text. OptCodigo.Checked tells the data layer whether to match by
    ''' code or by description.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        objEmpresa.AlimentaGrid(DtGrid, TxtParam.Text, OptCodigo.Checked)
    End Sub

    ''' <summary>
    ''' A result of 0 from SoNumeros marks the key as rejected, and e.Handled drops the character
    ''' before it reaches the box.
    ''' </summary>
    Private Sub TxtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCodigo.KeyPress
        If cadsis.SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Picking a row loads it, returns the toolbar to idle and hides the panel.
    ''' </summary>
    Private Sub DtGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DtGrid.DoubleClick
        Carregar()
        cadsis.BotaoInicio(ToolBotoes, Frame)
        PainelConsulta.Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the city list for the chosen UF. Any exception is swallowed, so the list keeps its
    ''' previous contents.
    ''' </summary>
    Private Sub CmbUf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUf.SelectedIndexChanged
        Try
            objEmpresa.AlimentaCidade(CmbUf.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TxtCnpj_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCnpj.KeyPress
        If cadsis.SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the picture before the dialog means a cancelled choice leaves no crest, and saving
    ''' is then refused until an image is picked again.
    ''' </summary>
    Private Sub BtLocalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtLocalizar.Click
        Dim opend As New OpenFileDialog()
        ' Filter entries come in description|pattern pairs. The first pair accepts all four image
        ' types at once.
        opend.Filter = "(Image Files)|*.jpg;*.png;*.bmp;*.ico|Jpg, | *.jpg|Png, | *.png|Bmp, | *.bmp|Ico | *.ico"
        opend.Multiselect = False
        opend.Title = "Select Image"
        PBrasao.Image = Nothing
        PBrasao.SizeMode = PictureBoxSizeMode.StretchImage
        If opend.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PBrasao.Image = Image.FromFile(opend.FileName)
            PBrasao.SizeMode = PictureBoxSizeMode.StretchImage
        End If
    End Sub

    Private Sub TxtExercicio_Corrente_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtExercicio_Corrente.KeyPress
        If cadsis.SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TxtTelefones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtTelefones.KeyPress
        If cadsis.SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses the search mode from the text. "123" selects code search and "abc" selects
    ''' description search. An empty box leaves the current choice as it is.
    ''' </summary>
    Private Sub TxtParam_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtParam.TextChanged
        If TxtParam.Text <> "" Then
            If Not IsNumeric(TxtParam.Text) Then
                OptDescricao.Checked = True
            Else
                OptCodigo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter runs the same search as clicking Button1.
    ''' </summary>
    Private Sub TxtParam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtParam.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Button1.PerformClick()
        End Select
    End Sub

    ''' <summary>
    ''' Each organisation type relabels the officials' fields. Camara and the third type both use
    ''' "Presidente" wording.
    ''' </summary>
    Private Sub prefeituraRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles prefeituraRadioButton.CheckedChanged
        prefeitoLabel.Text = "Prefeito"
        vicePrefeitoLabel.Text = "Vice Prefeito"
        docPrefeitoLabel.Text = "Documento Prefeito"
        docVicePrefeitoLabel.Text = "Documento Vice Prefeito"
    End Sub

    Private Sub camaraRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles camaraRadioButton.CheckedChanged
        prefeitoLabel.Text = "Presidente"
        vicePrefeitoLabel.Text = "Vice Presidente"
        docPrefeitoLabel.Text = "Documento Presidente"
        docVicePrefeitoLabel.Text = "Documento Vice Presidente"
    End Sub

    Private Sub ipremRadioButtonL2_CheckedChanged(sender As Object, e As EventArgs) Handles ipremRadioButtonL2.CheckedChanged
        prefeitoLabel.Text = "Presidente"
        vicePrefeitoLabel.Text = "Vice Presidente"
        docPrefeitoLabel.Text = "Documento Presidente"
        docVicePrefeitoLabel.Text = "Documento Vice Presidente"
    End Sub

    ''' <summary>
    ''' Filters digits and inserts date slashes as the user types.
    ''' </summary>
    Private Sub dataCancelamentoTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dataCancelamentoTextBox.KeyPress
        Dim keyascii As Short
        keyascii = Asc(e.KeyChar)
        ' keyascii is reused for the filtered value, so a rejected key reads as 0 in the slash
        ' test below.
        keyascii = cadsis.SoNumeros(keyascii)
        If keyascii = 0 Then
            e.Handled = True
        End If
        ' At length 2 or 5 a slash is added before the typed character lands, so typing 1234 gives
        ' 12/34. Backspace and a rejected key add no slash.
        If (Len(dataCancelamentoTextBox.Text) = 2 Or Len(dataCancelamentoTextBox.Text) = 5) And Not keyascii = Keys.Back And keyascii <> 0 Then
            dataCancelamentoTextBox.Text = dataCancelamentoTextBox.Text & "/"
            ' Moves the caret past the inserted slash so the pending character lands after it.
            dataCancelamentoTextBox.SelectionStart = Len(dataCancelamentoTextBox.Text) + 1
        End If
    End Sub
End Class
