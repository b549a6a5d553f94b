''' <summary>
''' Form for removing a menu's link. On load it clears the fields, calls NameMenu, then shows
''' UrlActive for the current combo selection. Closing the dropdown refreshes that URL. Clicking the
''' picture checks the fields and deletes by the selected value, all through the one _dbRemoverLink
''' instance.
''' </summary>
Public Class FrmRemoverLink
    Protected _dbRemoverLink As New dbRemoverLink
    Sub New()

        ' Esta chamada é requerida pelo designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().

    End Sub

    Public Sub Clear()
        ' Index -1 leaves the combo with no selection, so its text and SelectedValue start empty.
        Me.menuComboBox.SelectedIndex = -1
        Me.urlTextBox.Clear()
    End Sub

    Private Sub FrmRemoverLink_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Clear()
        Me._dbRemoverLink.NameMenu()
        Me.urlTextBox.Text = Me._dbRemoverLink.UrlActive(Me.menuComboBox.SelectedValue, Me.menuComboBox.Text)
    End Sub

    Private Sub hyperLinkPictureBox_Click(sender As System.Object, e As System.EventArgs) Handles hyperLinkPictureBox.Click
        'Válida campos obrigatórios
        If (Me.menuComboBox.Text = "" Or Me.menuComboBox.SelectedIndex = -1 Or Me.urlTextBox.Text = "" Or Me.urlTextBox.Text = Nothing) Then
            MessageBox.Show("Todos os campos são obrigatórios!", "Validação de Formulário", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Me._dbRemoverLink.DeleteUrl(Me.menuComboBox.SelectedValue)
        End If
    End Sub

    Private Sub menuComboBox_DropDownClosed(sender As System.Object, e As System.EventArgs) Handles menuComboBox.DropDownClosed
        ' Runs only when the list closes, so keyboard changes to the selection don't refresh the
        ' URL.
        Me.urlTextBox.Text = Me._dbRemoverLink.UrlActive(Me.menuComboBox.SelectedValue, Me.menuComboBox.Text)
    End Sub
End Class
