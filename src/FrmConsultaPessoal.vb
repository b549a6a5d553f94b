''' <summary>
''' A query form that fills DtGrid with records filtered by the year typed in txtExercicio, the
''' month chosen in cmbMensal and the type chosen in cmbTipo. All data work goes through one shared
''' objConsultaPessoal instance. Clicking column 0 of a selected grid row asks for confirmation,
''' deletes that row's file, folder and database record, and then re-runs the query with the same
''' filters.
''' </summary>
Public Class FrmConsultaPessoal
    ''' <summary>
    ''' One instance serves the load, query, cancel and delete handlers.
    ''' </summary>
    Dim objConsultaPessoal As New dbConsultaPessoal

    Private Sub FrmConsultaPessoal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmConsultaPessoal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        objConsultaPessoal.Limpar()
    End Sub

#Region " KeyDown "

    Private Sub cmbTipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTipo.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                cmbTipo.SelectedIndex = -1

        End Select
    End Sub
    Private Sub cmbMensal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMensal.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                ' With index -1, the month sent to AlimentaGrid becomes "0".
                cmbMensal.SelectedIndex = -1

        End Select
    End Sub

#End Region

    Private Sub btConsultar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btConsultar.Click
        btConsultar.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' The month goes out as a 1-based string, so the third item (index 2) sends "3".
        objConsultaPessoal.AlimentaGrid(DtGrid, txtExercicio.Text, CStr(cmbMensal.SelectedIndex + 1), cmbTipo.Text)
        Me.Cursor = Cursors.Arrow
        btConsultar.Enabled = True
    End Sub

    Private Sub btCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        objConsultaPessoal.Limpar()
    End Sub

    Private Sub txtExercicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio.KeyPress
        ' A zero from SoNumeros rejects the key, and setting Handled keeps the character out of
        ' the textbox.
        If SoNumeros(Asc(e.KeyChar)) = 0 Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    Private Sub DtGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtGrid.CellContentClick
        Try
            ' The row comes from the grid's selection rather than e.RowIndex, and is -1 when no
            ' row is selected.
            Dim nRow As Integer = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)
            If nRow > -1 Then
                If e.ColumnIndex = 0 Then
                    If MessageBox.Show("Tem Certeza Que Deseja Excluir?", "MILELOR Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        Me.Cursor = Cursors.WaitCursor
                        btConsultar.Enabled = False
                        ' Cell 5 supplies the key for all three deletions, and the first three
                        ' characters of cell 4 give the period.
                        Dim Arquivo As String = CStr(DtGrid.Rows(nRow).Cells(5).Value)
                        Dim Periodo As String = CStr(DtGrid.Rows(nRow).Cells(4).Value)
                        Periodo = Mid(Periodo, 1, 3)

                        ' These steps run in order. If one throws, the later ones are skipped and
                        ' the Catch block reports the error.
                        objConsultaPessoal.DeletaArquivo(Arquivo)
                        objConsultaPessoal.DeletaFolder(Arquivo)
                        objConsultaPessoal.DeletaRegistroMySql(Arquivo, Periodo)

                        ' Re-querying with the same filters refreshes the grid after the deletion.
                        objConsultaPessoal.AlimentaGrid(DtGrid, txtExercicio.Text, CStr(cmbMensal.SelectedIndex + 1), cmbTipo.Text)
                        btConsultar.Enabled = True
                        Me.Cursor = Cursors.Arrow
                    End If
                End If

            End If
        Catch ex As Exception
            ' Restores the button and cursor that were changed before the failure.
            btConsultar.Enabled = True
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Erro na Consulta, Informar Norlevo Software", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
