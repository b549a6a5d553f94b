Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.FileIO.FileSystem
Public Class FrmConsultaArquivos
    Inherits System.Windows.Forms.Form

    Protected _objConsultaArquivos As New dbConsultaArquivos

    ''' <summary>
    ''' The load steps run in order: NomesMenu first, then TipoArquivo with whatever SelectedValue
    ''' menuDropDownList holds at that point, then Limpar.
    ''' </summary>
    Private Sub FrmConsultaArquivos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _objConsultaArquivos.NomesMenu()
        _objConsultaArquivos.TipoArquivo(menuDropDownList.SelectedValue)
        _objConsultaArquivos.Limpar()
    End Sub

    ''' <summary>
    ''' The button stays disabled and the cursor shows waiting while AlimentaGrid fills DtGrid with
    ''' the type filter and description text. This keeps a second click from starting another query
    ''' during the synchronous load.
    ''' </summary>
    Private Sub btConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConsultar.Click
        btConsultar.Enabled = False
        Cursor = Cursors.WaitCursor
        _objConsultaArquivos.AlimentaGrid(Me.DtGrid, tipoFiltroTextBox.Text, descricaoTextBox.Text)
        Cursor = Cursors.Arrow
        btConsultar.Enabled = True
    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        _objConsultaArquivos.Limpar()
    End Sub

    Private Sub fecharFormToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies the submenu's selected value into tipoFiltroTextBox, which is the type filter that
    ''' AlimentaGrid receives. Any exception here is swallowed, so a failed conversion leaves the
    ''' filter text as it was.
    ''' </summary>
    Private Sub tipoComboBox_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nomeSubMenuComboBox.SelectedValueChanged
        Try
            If nomeSubMenuComboBox.SelectedIndex <> -1 Then
                tipoFiltroTextBox.Text = CStr(nomeSubMenuComboBox.SelectedValue)
            Else
                ' A SelectedIndex of -1 means nothing is selected, so the filter is emptied rather
                ' than left holding the previous submenu's value.
                tipoFiltroTextBox.Clear()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DtGrid_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtGrid.CellContentClick
        Try
            ' The row is taken from the grid's selection rather than from e.RowIndex. GetFirstRow
            ' returns the index of the first selected row, or -1 when no row is selected, and the
            ' -1 case skips everything.
            Dim len As Integer = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)

            If len > -1 Then
                ' Only clicks in column 0 lead to deletion, and only after the user answers Yes to
                ' the confirmation box.
                If e.ColumnIndex = 0 Then
                    If MessageBox.Show("Tem Certeza Que Deseja Excluir?", "BW Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        Cursor = Cursors.WaitCursor
                        btConsultar.Enabled = False


                        Dim tabela_MySql As String
                        Dim exercicio_atual As String
                        Dim tipo_origem As String
                        Dim publicacao_ato As String
                        Dim secao_publicacao_ato As String
                        Dim ano_arquivo As String
                        Dim mes_arquivo As String
                        Dim descricao_arquivo As String
                        Dim caminho_arquivo As String
                        Dim nome_arquivo As String
                        Dim id_arquivo As String

                        ' Mid is 1-based, so the table name is the first three characters of
                        ' column 11. For example, a cell holding "abcdef" gives "abc".
                        tabela_MySql = Mid(DtGrid.Rows(len).Cells(11).Value, 1, 3)
                        exercicio_atual = DtGrid.Rows(len).Cells(1).Value
                        tipo_origem = ""
                        publicacao_ato = ""
                        secao_publicacao_ato = ""
                        mes_arquivo = ""
                        ano_arquivo = ""
                        descricao_arquivo = ""
                        id_arquivo = ""

                        ' In VB, comparing a string to Nothing is the same as comparing it to "".
                        ' An empty cell or a DBNull cell, whose ToString is "", therefore yields
                        ' "". A cell whose Value is Nothing throws on ToString, and the outer
                        ' Catch handles it.
                        If DtGrid.Rows(len).Cells(2).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(2).Value.ToString) = True Then
                            tipo_origem = ""
                        Else
                            tipo_origem = DtGrid.Rows(len).Cells(2).Value
                        End If

                        If DtGrid.Rows(len).Cells(5).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(5).Value.ToString) = True Then
                            publicacao_ato = ""
                        Else
                            publicacao_ato = DtGrid.Rows(len).Cells(5).Value
                        End If

                        If DtGrid.Rows(len).Cells(6).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(6).Value.ToString) = True Then
                            secao_publicacao_ato = ""
                        Else
                            secao_publicacao_ato = DtGrid.Rows(len).Cells(6).Value
                        End If

                        If DtGrid.Rows(len).Cells(3).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(3).Value.ToString) = True Then
                            mes_arquivo = ""
                        Else
                            mes_arquivo = DtGrid.Rows(len).Cells(3).Value
                        End If


                        If DtGrid.Rows(len).Cells(4).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(4).Value.ToString) = True Then
                            ano_arquivo = ""
                        Else
                            ano_arquivo = DtGrid.Rows(len).Cells(4).Value
                        End If


                        If DtGrid.Rows(len).Cells(7).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(7).Value.ToString) = True Then
                            descricao_arquivo = ""
                        Else
                            descricao_arquivo = DtGrid.Rows(len).Cells(7).Value
                        End If

                        If DtGrid.Rows(len).Cells(8).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(8).Value.ToString) = True Then
                        Else
                            caminho_arquivo = DtGrid.Rows(len).Cells(8).Value
                        End If


                        If DtGrid.Rows(len).Cells(9).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(9).Value.ToString) = True Then
                        Else
                            nome_arquivo = DtGrid.Rows(len).Cells(9).Value
                        End If

                        If DtGrid.Rows(len).Cells(10).Value.ToString = Nothing Or IsDBNull(DtGrid.Rows(len).Cells(10).Value.ToString) = True Then
                            id_arquivo = ""
                        Else
                            id_arquivo = DtGrid.Rows(len).Cells(10).Value
                        End If

                        'apaga da tabela
                        _objConsultaArquivos.DeletaArquivo(id_arquivo)
                        ' All three removals are keyed by id_arquivo, and the database record is
                        ' deleted from the three-character table read from column 11.
                        _objConsultaArquivos.DeletaFolder(id_arquivo)
                        _objConsultaArquivos.DeletaRegistroMySql(id_arquivo, tabela_MySql)

                        Dim tipoArquivo As String
                        Dim mes As Integer


                        ' The file type comes from the menu currently selected on the form, not
                        ' from the deleted row.
                        tipoArquivo = RetornaTipo(CStr(menuDropDownList.SelectedValue))

                        mes = 0
                        ' The month stays 0 when the row has no month name. A name such as "Março"
                        ' becomes 3 and is passed on as the string "3".
                        If mes_arquivo <> "" Then
                            mes = RetornaNumeroMes(mes_arquivo)
                        End If

                        Dim pesquisa As Integer
                        ' VerificarExistencia and DeletarRegistroDependente take the same ten
                        ' arguments in the same order. The dependent delete runs only when the
                        ' existence check returns a count above zero.
                        pesquisa = _objConsultaArquivos.VerificarExistencia(tipoArquivo, tabela_MySql, exercicio_atual, tipo_origem, CStr(mes), ano_arquivo, descricao_arquivo, id_arquivo, publicacao_ato, secao_publicacao_ato)


                        If pesquisa > 0 Then   'deleta registro dependente 
                            _objConsultaArquivos.DeletarRegistroDependente(tipoArquivo, tabela_MySql, exercicio_atual, tipo_origem, CStr(mes), ano_arquivo, descricao_arquivo, id_arquivo, publicacao_ato, secao_publicacao_ato)
                        End If

                        ' The grid is reloaded with the same filter and description used by
                        ' btConsultar, so the deleted row disappears. The button and cursor are
                        ' restored only after this reload.
                        _objConsultaArquivos.AlimentaGrid(Me.DtGrid, tipoFiltroTextBox.Text, descricaoTextBox.Text)
                        btConsultar.Enabled = True
                        Cursor = Cursors.Arrow
                    End If
                End If
            End If
        Catch ex As Exception
            ' The Catch block restores the button and cursor itself, because an exception skips
            ' the restore lines at the end of the success path.
            btConsultar.Enabled = True
            Cursor = Cursors.Arrow
            MessageBox.Show("Erro na Consulta, Informar Norlevo Software", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' Maps a menu id to a table name, and several menus share "tb_execucao_orc". An id that
    ''' matches none of the branches leaves the function result unassigned, so it returns Nothing.
    ''' </summary>
    Function RetornaTipo(ByVal _idMenu As String) As String

        If _idMenu = IndexMenu.PlanejamentoOrcamentario Then
            RetornaTipo = "tb_planejamento_orc"
        ElseIf _idMenu = IndexMenu.ExecucaoOrcamentaria Then
            RetornaTipo = "tb_execucao_orc"
        ElseIf _idMenu = IndexMenu.PrestacaoDeContas Then
            RetornaTipo = "tb_execucao_orc"
        ElseIf _idMenu = IndexMenu.ResponsabilidadeFiscal Then
            RetornaTipo = "tb_execucao_orc"
        ElseIf _idMenu = IndexMenu.ParecerPrevioTribunalContas Then
            RetornaTipo = "tb_execucao_orc"
        ElseIf _idMenu = IndexMenu.AtosOficiais Then
            RetornaTipo = "tb_atos_oficiais"
        ElseIf _idMenu = IndexMenu.GestaoPessoal Then
            RetornaTipo = "tb_pessoal"
        ElseIf _idMenu = IndexMenu.LicitacaoContratos Then
            RetornaTipo = "tb_atos_oficiais"
        End If
    End Function

    ''' <summary>
    ''' Turns a Portuguese month name into its number from 1 to 12. An empty string, or a name that
    ''' matches no Case, leaves the Integer result at its default of 0.
    ''' </summary>
    Function RetornaNumeroMes(ByVal _description As String) As Integer

        ' Because "" and Nothing compare equal for strings, both halves of this test reject the
        ' same inputs.
        If _description <> "" And _description <> Nothing Then
            Select Case _description
                Case "Janeiro"
                    RetornaNumeroMes = 1
                Case "Fevereiro"
                    RetornaNumeroMes = 2
                Case "Março"
                    RetornaNumeroMes = 3
                Case "Abril"
                    RetornaNumeroMes = 4
                Case "Maio"
                    RetornaNumeroMes = 5
                Case "Junho"
                    RetornaNumeroMes = 6
                Case "Julho"
                    RetornaNumeroMes = 7
                Case "Agosto"
                    RetornaNumeroMes = 8
                Case "Setembro"
                    RetornaNumeroMes = 9
                Case "Outubro"
                    RetornaNumeroMes = 10
                Case "Novembro"
                    RetornaNumeroMes = 11
                Case "Dezembro"
                    RetornaNumeroMes = 12
            End Select
        End If
    End Function

    ''' <summary>
    ''' Keeps codigoMenuTextBox in step with the chosen menu and reloads the file types for that
    ''' code. If either step throws, the code text is cleared and the selection is reset to -1,
    ''' which raises this event again.
    ''' </summary>
    Private Sub menuDropDownList_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuDropDownList.SelectedValueChanged
        Try
            If menuDropDownList.SelectedIndex <> -1 Then
                codigoMenuTextBox.Text = menuDropDownList.SelectedValue
                _objConsultaArquivos.TipoArquivo(codigoMenuTextBox.Text)
            End If

        Catch ex As Exception
            codigoMenuTextBox.Clear()
            menuDropDownList.SelectedIndex = -1
        End Try
    End Sub
End Class
