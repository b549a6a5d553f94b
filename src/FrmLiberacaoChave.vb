''' <summary>
''' Checks an eight-character key with the company code on losing focus and shows the returned
''' release date; saving stores the key with that date and sets the shared WkLiberado, and is
''' refused while the date box is empty.
''' </summary>
Public Class FrmLiberacaoChave
    Protected objLiberacaoChave As New dbLiberacaoChave
  

    Private Sub FrmLiberacaoChave_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtCod_Empresa.Text = WkCodEmp
    End Sub

    Private Sub TxtChave_LostFocus(sender As Object, e As EventArgs) Handles TxtChave.LostFocus
        Dim WkReturn As String = ""

        ' Leaving the key box empty keeps any earlier date in place.
        If TxtChave.Text = "" Then
            Exit Sub
        End If

        If Len(TxtChave.Text) = 8 Then
            WkReturn = GeradorSenha(TxtCod_Empresa.Text, TxtChave.Text)

            If WkReturn = "" Then
                MsgBox("Chave Inválida para Gravação!")
            End If
            TxtLiberado_Ate.Text = WkReturn
        Else
            ' Clearing the date here makes a later save refuse this key.
            TxtLiberado_Ate.Text = ""
            MsgBox("Chave Inválida para Gravação!")
        End If

    End Sub

    Private Sub btGrava_Click(sender As Object, e As EventArgs) Handles btGrava.Click
        If TxtLiberado_Ate.Text = "" Then
            MsgBox("Chave Inválida para Gravação!")
            Exit Sub
        End If

        objLiberacaoChave.Gravar(TxtChave.Text, CDate(TxtLiberado_Ate.Text))
        WkLiberado = CDate(TxtLiberado_Ate.Text)
    End Sub
End Class
