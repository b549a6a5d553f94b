''' <summary>
''' Registers a sub-menu entry and its search filters through the shared _tipoArquivo helper.
''' Loading resets the helper's state and then forces the description filter on. Picking a menu in
''' descricaoComboBox fills codigoTextBox, and only the "Diversos" item enables the criteria group.
''' cadastrarButton_Click passes that code back through clsCrypto, gets a fresh code from NewCode,
''' saves the sub-menu with Gravar and then the ticked filters with GravarFiltros under the same
''' fresh code. The CheckedChanged handlers keep single-value filters (exercicio, data, mes) from
''' being ticked together with the range filters they conflict with.
''' </summary>
Public Class FrmCadastroTipoArquivo
    ''' <summary>
    ''' Every handler in the form works through this one instance, so whatever state NomesMenu,
    ''' Limpar and LimparCheck set up is shared by the selection, save and clear actions.
    ''' </summary>
    Protected _tipoArquivo As New dbCadastroTipoArquivo

    Private Sub FrmCadastroTipoArquivo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.BackColor = Color.White
        Me.BackColor = Color.FromArgb(255, 255, 255)

        _tipoArquivo.NomesMenu()
        _tipoArquivo.Limpar()
        _tipoArquivo.LimparCheck()

        ' These run after LimparCheck, so the description filter ends up ticked and locked
        ' whatever that call did; while it stays ticked, the at-least-one-filter test in
        ' cadastrarButton_Click always passes.
        Me.descricaoCheckBox.Checked = True
        Me.descricaoCheckBox.Enabled = False

    End Sub

    Private Sub descricaoComboBox_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles descricaoComboBox.SelectedValueChanged
        Try

            ' SelectedIndex is -1 when nothing is selected, including the reset done in the Catch
            ' below; that re-raised event does nothing because of this guard.
            If Me.descricaoComboBox.SelectedIndex <> -1 Then

                Me.codigoTextBox.Text = _tipoArquivo.clsCrypto(Me.descricaoComboBox.SelectedValue, True)

                ' The match is on the displayed text and must be exactly "Diversos"; any other
                ' item disables the criteria group.
                If Me.descricaoComboBox.Text = "Diversos" Then
                    Me.criteriosPesquisaGroupBox.Enabled = True
                Else
                    Me.criteriosPesquisaGroupBox.Enabled = False
                End If

            End If

        Catch ex As Exception
            ' Any failure in clsCrypto or reading SelectedValue leaves no code and no selection,
            ' so the save buttons' empty-field checks reject the form.
            Me.codigoTextBox.Clear()
            Me.descricaoComboBox.SelectedIndex = -1
        End Try

    End Sub
    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click

        ' Only Limpar is called here, so the filter checkboxes keep their state.
        _tipoArquivo.Limpar()

    End Sub

    ''' <summary>
    ''' Saves the sub-menu record alone: no filters are written and Gravar's result is not checked,
    ''' so no success message is shown.
    ''' </summary>
    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click

        If Me.descricaoComboBox.SelectedIndex <> -1 And Me.nomeSubMenuTextBox.Text <> "" And Me.codigoTextBox.Text <> "" And Me.descricaoSubMenuTextBox.Text <> "" Then

            Dim codigoCriptografado As String = ""
            Dim novoCodigo As String = ""

            codigoCriptografado = _tipoArquivo.clsCrypto(Me.codigoTextBox.Text, False)

            novoCodigo = _tipoArquivo.NewCode()

            _tipoArquivo.Gravar(codigoCriptografado, Me.nomeSubMenuTextBox.Text, novoCodigo, Me.descricaoSubMenuTextBox.Text)

        Else
            MessageBox.Show("Um ou mais campos estão em brancos!", "Cadastro de Sub-Menu", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub cadastrarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cadastrarButton.Click

        Dim flagTipo As Boolean = False
        Dim flagFiltro As Boolean = False
        Dim codigoCriptografado As String = ""
        Dim novoCodigo As String = ""

        ' With an empty code the handler returns without any message.
        If Me.codigoTextBox.Text <> "" Then

            ' This call sits outside the Try, so an exception from clsCrypto is not caught by the
            ' Catch below.
            codigoCriptografado = _tipoArquivo.clsCrypto(Me.codigoTextBox.Text, False)
            Try

                If Me.descricaoComboBox.SelectedIndex <> -1 And Me.nomeSubMenuTextBox.Text <> "" And Me.codigoTextBox.Text <> "" And Me.descricaoSubMenuTextBox.Text <> "" Then

                    ' Nine filter boxes are tested; at least one must be ticked before anything is
                    ' saved.
                    If Me.exercicioCheckBox.Checked = True Or Me.exercicioInicialCheckBox.Checked = True Or Me.exercicioFinalCheckBox.Checked = True Or Me.dataCheckBox.Checked = True Or Me.dataInicialCheckBox.Checked = True Or Me.dataFinalCheckBox.Checked = True Or Me.mesCheckBox.Checked = True Or Me.numeroCheckBox.Checked = True Or Me.descricaoCheckBox.Checked = True Then
                        ' The same new code keys both the sub-menu row and its filter row.
                        novoCodigo = _tipoArquivo.NewCode()

                        flagTipo = _tipoArquivo.Gravar(codigoCriptografado, Me.nomeSubMenuTextBox.Text, novoCodigo, Me.descricaoSubMenuTextBox.Text)

                        Dim exercicio As Boolean = Me.exercicioCheckBox.Checked
                        Dim exercicioInicial As Boolean = Me.exercicioInicialCheckBox.Checked
                        Dim exercicioFinal As Boolean = Me.exercicioFinalCheckBox.Checked
                        Dim data As Boolean = Me.dataCheckBox.Checked
                        Dim dataInicial As Boolean = Me.dataInicialCheckBox.Checked
                        Dim dataFinal As Boolean = Me.dataFinalCheckBox.Checked
                        Dim mes As Boolean = Me.mesCheckBox.Checked
                        Dim numero As Boolean = Me.numeroCheckBox.Checked
                        Dim descricao As Boolean = Me.descricaoCheckBox.Checked

                        ' GravarFiltros runs only when Gravar saved the sub-menu, so no filter is
                        ' stored under a code without one. The success branch below needs both
                        ' flags to be True.
                        If flagTipo Then flagFiltro = _tipoArquivo.GravarFiltros(novoCodigo, exercicio, exercicioInicial, exercicioFinal, data, dataInicial, dataFinal, mes, numero, descricao)

                    Else
                        codigoCriptografado = ""
                        MessageBox.Show("Pelo menos uma das opções de filtros deve ser marcada!", "Informação para Cadastro", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                Else
                    codigoCriptografado = ""
                    MessageBox.Show("Um ou mais campos estão em brancos!", "Cadastro de Sub-Menu", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

                ' Both flags stay False on every validation failure and when Gravar or
                ' GravarFiltros returns False, so the form is only cleared and the success message
                ' shown when both saves report success.
                If flagTipo And flagFiltro Then
                    Me._tipoArquivo.Limpar()
                    flagTipo = False
                    flagFiltro = False

                    Me._tipoArquivo.LimparCheck()

                    MessageBox.Show("O seu novo Sub-Menu foi criado com sucesso!", "Cadastro de Sub-Menu", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            Catch ex As Exception

                ' Exceptions from NewCode, Gravar or GravarFiltros land here; if Gravar succeeded
                ' before GravarFiltros threw, the sub-menu row stays saved.
                MessageBox.Show("ERRO: " & ex.Message, "Erro de Cadastro de Sub-Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If
    End Sub

    Private Sub fecharButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecharButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Exercicio excludes the exercicio range; the handler acts only on becoming ticked, so the
    ''' unticks it makes raise events that do nothing.
    ''' </summary>
    Private Sub exercicioCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exercicioCheckBox.CheckedChanged
        If Me.exercicioCheckBox.Checked Then
            Me.exercicioInicialCheckBox.Checked = False
            Me.exercicioFinalCheckBox.Checked = False
        End If
    End Sub

    Private Sub dataCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataCheckBox.CheckedChanged
        If Me.dataCheckBox.Checked Then
            Me.dataInicialCheckBox.Checked = False
            Me.dataFinalCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mes also clears the exercicio range boxes, but leaves the data boxes alone.
    ''' </summary>
    Private Sub mesCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mesCheckBox.CheckedChanged
        If Me.mesCheckBox.Checked Then
            Me.exercicioInicialCheckBox.Checked = False
            Me.exercicioFinalCheckBox.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Example: ticking exercicioInicial while exercicio and mes are ticked unticks both; those
    ''' handlers then see Checked False and change nothing, so the cascade stops after one step.
    ''' </summary>
    Private Sub exercicioInicialCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exercicioInicialCheckBox.CheckedChanged
        If Me.exercicioInicialCheckBox.Checked Then
            Me.exercicioCheckBox.Checked = False
            Me.mesCheckBox.Checked = False
        End If
    End Sub

    Private Sub exercicioFinalCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exercicioFinalCheckBox.CheckedChanged
        If Me.exercicioFinalCheckBox.Checked Then
            Me.exercicioCheckBox.Checked = False
            Me.mesCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' A start date excludes exercicio, data and mes but leaves exercicioInicial and exercicioFinal
    ''' ticked if they already were.
    ''' </summary>
    Private Sub dataInicialCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataInicialCheckBox.CheckedChanged
        If Me.dataInicialCheckBox.Checked Then
            Me.exercicioCheckBox.Checked = False
            Me.dataCheckBox.Checked = False
            Me.mesCheckBox.Checked = False
        End If
    End Sub

    Private Sub dataFinalCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dataFinalCheckBox.CheckedChanged
        If Me.dataFinalCheckBox.Checked Then
            Me.exercicioCheckBox.Checked = False
            Me.dataCheckBox.Checked = False
            Me.mesCheckBox.Checked = False
        End If
    End Sub

End Class
