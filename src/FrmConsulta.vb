''' <summary>
''' Lets the user filter stored records by type, month and exercise year, list them in the grid,
''' delete one record along with its stored files, and print a report. Data work goes through
''' objConsulta: AlimentaGrid fills the grid from the combo text, the year text and the month as a
''' 1-based number, and it runs again after each delete with the same filters. Printing clears the
''' temporary data, fills it through AlimentaTemp from the same filters, then loads, compiles and
''' shows the report, and clears the temporary data again at the end.
''' </summary>
Public Class FrmConsulta

    Protected objConsulta As New dbConsulta
    Protected objMenu As New dbMenu

    Private Sub FrmConsulta_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmConsulta_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Resets through objConsulta.Limpar, the same call the Cancel button uses.
        objConsulta.Limpar()

    End Sub

    Private Sub cmbTipo_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTipo.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Delete
                ' Setting the index to -1 removes the type filter, so grid and report run without
                ' one.
                cmbTipo.SelectedIndex = -1
        End Select
    End Sub

    Private Sub cmbMensal_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbMensal.KeyDown
        Select Case e.KeyCode
            Case System.Windows.Forms.Keys.Delete
                ' With no month selected, the grid receives CStr(-1 + 1) = "0", while the report
                ' receives "".
                cmbMensal.SelectedIndex = -1
        End Select
    End Sub

    Private Sub DtGrid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DtGrid.CellContentClick

        Try

            Dim indexSelected As Integer
            ' GetFirstRow returns -1 when no row is selected, which the next check uses to skip
            ' the delete.
            indexSelected = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)

            If indexSelected > -1 Then

                ' Only clicks in column 0 start a delete; clicks in other columns do nothing.
                If e.ColumnIndex = 0 Then

                    If MessageBox.Show("Tem Certeza Que Deseja Excluir?", "BW Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                        Cursor = Cursors.WaitCursor
                        btConsultar.Enabled = False

                        Dim wk_pasta As String
                        Dim wk_id As String
                        Dim wk_tipo As String

                        wk_pasta = DtGrid.Rows(indexSelected).Cells(4).Value
                        wk_id = DtGrid.Rows(indexSelected).Cells(5).Value
                        wk_tipo = DtGrid.Rows(indexSelected).Cells(3).Value
                        ' Keeps the first three characters, so "LOA - Lei Orçamentária Anual"
                        ' becomes "LOA", the same code the print step builds.
                        wk_tipo = Mid(wk_tipo, 1, 3)

                        ' The files go first, then the folder, then the database record, and the
                        ' grid reload comes last.
                        objConsulta.DeletaArquivo(wk_pasta)

                        objConsulta.DeletaFolder(wk_pasta)

                        objConsulta.DeletaRegistroMySql(wk_id, wk_pasta, wk_tipo)

                        ' Reloads with the current filters so the deleted row disappears; month
                        ' index 2 becomes "3".
                        objConsulta.AlimentaGrid(DtGrid, cmbTipo.Text, txtExercicio.Text, CStr(cmbMensal.SelectedIndex + 1))

                        btConsultar.Enabled = True
                        Cursor = Cursors.Arrow

                    End If

                End If

            End If

        Catch ex As Exception
            ' An exception skips the success-path restore, so the button and the cursor are
            ' restored here.
            btConsultar.Enabled = True
            Cursor = Cursors.Arrow
            MessageBox.Show("Erro na Consulta, Informar Norlevo Software", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub BtConsultar_Click(sender As Object, e As EventArgs) Handles btConsultar.Click
        btConsultar.Enabled = False
        Cursor = Cursors.WaitCursor

        ' A month index of 0 becomes "1", and no selection becomes "0".
        objConsulta.AlimentaGrid(DtGrid, cmbTipo.Text, txtExercicio.Text, CStr(cmbMensal.SelectedIndex + 1))

        Cursor = Cursors.Arrow
        btConsultar.Enabled = True
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        objConsulta.Limpar()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click

        ' Starts from empty temporary data so that rows from an earlier print do not carry into
        ' this report.
        objConsulta.LimpaTemp()

        Try
            ' Registers the MySQL adapter with the report engine so the template can read a MySQL
            ' source.
            Stimulsoft.Report.StiConfig.Services.Add(New Stimulsoft.Report.Dictionary.StiMySqlAdapterService())
            Stimulsoft.Report.StiConfig.Services.Add(New Stimulsoft.Report.Dictionary.StiMySqlDatabase())
            Dim Rel As New Stimulsoft.Report.StiReport

            ' diretório onde os reports serão salvos
            Rel.Load(Application.StartupPath & "\relatorios\rel_upload_mysql.mrt")

            ' Drops the connections saved in the template and adds one under the name
            ' "fonte_dados_mysql", built from rel_caminho.
            Rel.Dictionary.Databases.Clear()

            Rel.Dictionary.Databases.Add(New Stimulsoft.Report.Dictionary.StiMySqlDatabase("fonte_dados_mysql", "fonte_dados_mysql", rel_caminho, False))

            '-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=-=
            'Variável Usuário.
            Rel.Dictionary.Variables("usuario").Value = CStr(WkCodUsuario) & "-" & WkUsuario

            'Variável Tipo.
            Dim wk_tipo As String
            ' Maps the displayed type to a three-letter code, and any other selected text falls
            ' through to "TCU". With no selection the value is "", meaning no type filter.
            If cmbTipo.SelectedIndex <> -1 Then
                If cmbTipo.Text = "PPA - Plano Plurianual" Then
                    wk_tipo = "PPA"
                ElseIf cmbTipo.Text = "LDO - Lei de Diretrizes Orçamentárias" Then
                    wk_tipo = "LDO"
                ElseIf cmbTipo.Text = "LOA - Lei Orçamentária Anual" Then
                    wk_tipo = "LOA"
                ElseIf cmbTipo.Text = "Execução Orçamentária - Relatórios" Then
                    wk_tipo = "REL"
                ElseIf cmbTipo.Text = "Prestação de Contas - Balanços" Then
                    wk_tipo = "PRB"
                ElseIf cmbTipo.Text = "Prestação de Contas - Relatórios" Then
                    wk_tipo = "PRR"
                ElseIf cmbTipo.Text = "Responsabilidade Fiscal - RREO" Then
                    wk_tipo = "RRE"
                ElseIf cmbTipo.Text = "Responsabilidade Fiscal - RGF" Then
                    wk_tipo = "RGF"
                Else
                    wk_tipo = "TCU"
                End If
            Else
                wk_tipo = ""
            End If

            'Variável Mês.
            Dim wk_mensal As String
            ' The month is "" when none is selected; otherwise it is 1-based, so the twelfth entry
            ' gives "12".
            If cmbMensal.SelectedIndex = -1 Then
                wk_mensal = ""
            Else
                wk_mensal = CStr(cmbMensal.SelectedIndex + 1)
            End If

            'Variável Exercício.
            Dim wk_exercicio As String
            If txtExercicio.Text = "" Then
                wk_exercicio = ""
            Else
                wk_exercicio = txtExercicio.Text
            End If

            ' Writes the three filters into the temporary data before the report is compiled and
            ' shown.
            objConsulta.AlimentaTemp(wk_tipo, wk_mensal, wk_exercicio)

            'Variável Empresa.
            Rel.Dictionary.Variables("codemp_mysql").Value = CStr(WkCodEmp)

            'Variável Usuário.
            Rel.Dictionary.Variables("codusuario_mysql").Value = CStr(WkCodUsuario)

            ' The variables are assigned above, before Compile and Show run.
            Rel.Compile()

            Rel.Show()

        Catch ex As Exception
            MessageBox.Show("Erro ao Gerar Relatório!" & vbCrLf & "Entre em contato com a Norlevo Software.", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        ' Sits outside the Try block, so the temporary data is cleared whether or not the report
        ' opened.
        objConsulta.LimpaTemp()

    End Sub

    Private Sub txtExercicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtExercicio.KeyPress
        ' SoNumeros returning 0 marks a rejected key, and setting Handled keeps that character out
        ' of the year box.
        If SoNumeros(Asc(e.KeyChar)) = 0 Then
            'Quando for diferente de numeros, seta e.handled para true, 

            e.Handled = True
        End If
    End Sub

End Class
