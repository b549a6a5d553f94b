''' <summary>
''' A query form that fills DtGrid from objConsultaTI using the selected type, exercise and date,
''' and deletes a row when its first column is clicked. Deleting asks for confirmation, removes the
''' row's file and folder unless its path is "N/A", deletes the record and then reloads the grid
''' with the same filters. The date and exercise boxes pass each key through cadsis.SoNumeros, and
''' the date box also inserts its slashes.
''' </summary>
Public Class FrmConsultaTI

    Dim objConsultaTI As New dbConsultaTI

    Private Sub btConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConsultar.Click

        ' The button stays disabled and the wait cursor shows while the grid reloads, so a second
        ' query can't start in the meantime.
        btConsultar.Enabled = False
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        objConsultaTI.AlimentaGrid(DtGrid, cmbTipo.Text, txtExercicio.Text, txtData.Text)

        Cursor = System.Windows.Forms.Cursors.Arrow
        btConsultar.Enabled = True

    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click

        objConsultaTI.Limpar()

    End Sub

    Private Sub DtGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtGrid.CellContentClick

        Try
            ' GetFirstRow returns -1 when no row is selected, and the check below then does
            ' nothing.
            Dim Linha As Integer = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)

            ' Only clicks on column 0 start a delete.
            If Linha > -1 AndAlso e.ColumnIndex = 0 Then
                If MessageBox.Show("Tem Certeza Que Deseja Excluir?", "BW Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    Cursor = System.Windows.Forms.Cursors.WaitCursor
                    btConsultar.Enabled = False

                    ' Cell 7 holds the file path and cell 3 the type. A path of "N/A" skips the
                    ' disk deletes, but it is still passed to the record delete.
                    Dim pathArquivo As String = CStr(DtGrid.Rows(Linha).Cells(7).Value)
                    Dim tipoArquivo As String = CStr(DtGrid.Rows(Linha).Cells(3).Value)

                    If pathArquivo <> "N/A" Then
                        objConsultaTI.DeletaArquivo(pathArquivo)
                        objConsultaTI.DeletaFolder(pathArquivo)
                    End If

                    objConsultaTI.DeletaRegistroMySql(pathArquivo, tipoArquivo)
                    ' Re-running the same query makes the deleted row disappear from the grid.
                    objConsultaTI.AlimentaGrid(DtGrid, cmbTipo.Text, txtExercicio.Text, txtData.Text)

                    btConsultar.Enabled = True
                    Cursor = System.Windows.Forms.Cursors.Arrow

                End If
            End If

        Catch ex As Exception
            ' These restore the button and cursor that the delete path turned off before the
            ' failure.
            btConsultar.Enabled = True
            Cursor = System.Windows.Forms.Cursors.Arrow
            MessageBox.Show("Erro na Consulta, Informar Norlevo Software", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub txtData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtData.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' A zero result marks the key as rejected, and setting Handled discards it.
        KeyAscii = cadsis.SoNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

        ' Appending "/" after 2 and 5 characters builds dd/mm/yyyy, which fits MaxLength 10;
        ' Backspace is left alone so it can erase.
        If (Len(txtData.Text) = 2 Or Len(txtData.Text) = 5) And KeyAscii <> Keys.Back And KeyAscii <> 0 Then
            txtData.Text = txtData.Text & "/"
            ' The caret moves to the end so the next digit lands after the slash: typing after
            ' "12" gives "12/" and then the digit.
            txtData.SelectionStart = Len(txtData.Text) + 1
        End If

    End Sub

    Private Sub txtExercicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio.KeyPress

        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = cadsis.SoNumeros(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If

    End Sub


End Class
