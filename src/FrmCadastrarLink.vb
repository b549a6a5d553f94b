''' <summary>
''' Form that takes a menu choice and a URL and passes them to one shared dbCadastrarLink instance.
''' On load it empties both inputs and then calls NameMenu. Clicking the picture box checks the
''' inputs before calling SaveUrl.
''' </summary>
Public Class FrmCadastrarLink

    Protected _dbCadastrarLink As New dbCadastrarLink

    Sub Clear()
        menuComboBox.SelectedIndex = -1
        urlTextBox.Clear()
    End Sub

    Private Sub FrmCadastrarLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Clear()
        _dbCadastrarLink.NameMenu()
    End Sub

    Private Sub hyperLinkPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hyperLinkPictureBox.Click

        ' Text typed into the combo box without choosing a list item still leaves SelectedIndex at
        ' -1, so it is rejected.
        If menuComboBox.Text = "" Or _
            menuComboBox.SelectedIndex = -1 Or _
            urlTextBox.Text = "" Or urlTextBox.Text = Nothing Then

            MessageBox.Show("Todos os campos são obrigatórios!", "Validação de Formulário", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The inputs are not cleared after saving.
        Call _dbCadastrarLink.SaveUrl(CStr(menuComboBox.SelectedValue), menuComboBox.Text, urlTextBox.Text)

    End Sub
End Class
