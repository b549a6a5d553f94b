' Windows Forms query screen that lists attachments in DtGrid, filtered by the type, year, date
' and number fields, and lets the user delete one row. Searching and deleting both pass the
' current filter text to AlimentaGrid to refill the grid. A delete first removes the file, its
' folder and its record, using the link held in the selected row. The three text boxes drop any
' keystroke that SoNumeros turns into 0, and Escape closes the form.
Imports System.Windows.Forms


Public Class FrmConsultaAnexo
    ''' <summary>
    ''' This one instance serves load, cancel, search and delete, so every call shares whatever
    ''' state it keeps.
    ''' </summary>
    Protected objConsultaAnexo As New dbConsultaAnexo
    Protected objMenu As New dbMenu


    Private Sub FrmConsulta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode() = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmConsulta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        objConsultaAnexo.Limpar()

    End Sub

    Private Sub cmbTipo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTipo.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Delete
                ' Delete clears the type choice, so the next search passes empty text for the type
                ' filter.
                cmbTipo.SelectedIndex = -1
        End Select
    End Sub

    Private Sub DtGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DtGrid.CellContentClick
        Try
            Dim pegaIndice As Integer
            ' GetFirstRow gives -1 when no row is selected, which the check below rejects.
            pegaIndice = DtGrid.Rows.GetFirstRow(DataGridViewElementStates.Selected)

            If pegaIndice > -1 Then
                ' Only clicks in column 0 start a deletion; clicks in other cells are ignored.
                If e.ColumnIndex = 0 Then
                    Select Case MessageBox.Show("Tem Certeza Que Deseja Excluir?", "BW Administrativo Web", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        Case Windows.Forms.DialogResult.Yes
                            Dim LinkArq As String
                            Me.Cursor = Cursors.WaitCursor
                            btConsultar.Enabled = False
                            ' Column 6 holds the attachment link, and that same value is passed to
                            ' all three delete calls in order: file, folder, then record.
                            LinkArq = DtGrid.Rows(pegaIndice).Cells.Item(6).Value
                            objConsultaAnexo.DeletaArquivo(LinkArq)
                            objConsultaAnexo.DeletaFolder(LinkArq)
                            objConsultaAnexo.DeletaRegistroMySql(LinkArq, TipoArquivo)
                            ' Refilling with the unchanged filter values makes the deleted row
                            ' disappear from the grid.
                            objConsultaAnexo.AlimentaGrid(Me.DtGrid, Me.cmbTipo.Text, Me.txtExercicio.Text, Me.txtData.Text, Me.txtNumero.Text)
                            btConsultar.Enabled = True
                            Me.Cursor = Cursors.Arrow
                        Case Windows.Forms.DialogResult.No

                    End Select

                End If

            End If
        Catch ex As Exception
            ' The Try may leave after the button was disabled and the wait cursor set, so both are
            ' restored here.
            btConsultar.Enabled = True
            Me.Cursor = Cursors.Arrow
            MessageBox.Show("Erro na Consulta, Informar Norlevo Software", "BW Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


    End Sub

    Private Sub BtConsultar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConsultar.Click
        btConsultar.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        objConsultaAnexo.AlimentaGrid(Me.DtGrid, Me.cmbTipo.Text, Me.txtExercicio.Text, Me.txtData.Text, Me.txtNumero.Text)
        Me.Cursor = Cursors.Arrow
        btConsultar.Enabled = True

    End Sub

    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        objConsultaAnexo.Limpar()
    End Sub

    Private Sub txtExercicio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExercicio.KeyPress
        'Permite somente números no campo especificado
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = SoNumeros(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub
    Private Sub txtData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtData.KeyPress
        'Permite somente números no campo data
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = SoNumeros(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
        ' Adds the date slashes as the user types: "12" becomes "12/" and "12/05" becomes
        ' "12/05/". Backspace is left out so the user can delete.
        If (Len(txtData.Text) = 2 Or Len(txtData.Text) = 5) And keyAscii <> Keys.Back And keyAscii <> 0 Then
            txtData.Text = txtData.Text & "/"
            ' Moving the caret past the end places it after the new slash, so the pending key goes
            ' there.
            txtData.SelectionStart = Len(txtData.Text) + 1
        End If
    End Sub
    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero.KeyPress
        Dim keyAscii As Short = Asc(e.KeyChar)
        keyAscii = SoNumeros(keyAscii)
        If keyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

End Class
