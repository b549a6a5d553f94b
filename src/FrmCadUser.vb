' Drives a Windows Forms screen for creating, editing, deleting and browsing user records. Each
' step goes through the shared objCadUser instance. A Status flag links the buttons: New sets "N",
' Alter sets "A", Cancel clears it, and Save reads it to pick which duplicate checks run. IDUser
' holds the current record's id, which Save, the duplicate checks and the previous/next moves all
' use. Control-key shortcuts are routed to the toolbar buttons, so keyboard and mouse follow the
' same code path.
Imports MySql.Data.MySqlClient

Partial Public Class FrmCadUser

    ''' <summary>
    ''' Single data-access object shared by every handler, so clearing, saving and navigation all
    ''' act on the same state.
    ''' </summary>
    Protected objCadUser As New dbCadUser
    ''' <summary>
    ''' Id of the record on screen. Save, the key and CPF lookups and the previous/next moves all
    ''' work relative to it.
    ''' </summary>
    Public IDUser As Integer
    ''' <summary>
    ''' Maps Ctrl+N, A, S, Delete and X, and Ctrl+arrow keys, to PerformClick on the matching
    ''' toolbar button, so shortcuts run the same validation as a click. Returning True marks the
    ''' key as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef m As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' This local shadows the class-level Frame used by the other handlers; here it only holds
        ' the focused control.
        Dim Frame As Control = ActiveControl
        Select Case keyData
            Case Keys.Control Or Keys.N
                Me.BtNovo.PerformClick()
                Return True

            Case Keys.Control Or Keys.A
                Me.BtAlterar.PerformClick()
                Return True

            Case Keys.Control Or Keys.S
                Me.BtSalvar.PerformClick()
                Return True

            Case Keys.Control Or Keys.Delete
                Me.BtExcluir.PerformClick()
                Return True

            Case Keys.Control Or Keys.X
                Me.BtCancela.PerformClick()
                Return True

            Case Keys.Control Or Keys.Up
                Me.BtPrimeiro.PerformClick()
                Return True

            Case Keys.Control Or Keys.Left
                Me.BtAnterior.PerformClick()
                Return True

            Case Keys.Control Or Keys.Right
                Me.BtProximo.PerformClick()
                Return True

            Case Keys.Control Or Keys.Down
                Me.BtUltimo.PerformClick()
                Return True

            ' Tab is swallowed only when the active control is itself a Form; otherwise normal
            ' focus movement applies.
            Case Keys.Tab
                If TypeOf Frame Is Form And keyData = Keys.Tab Then
                    Return True
                Else
                    Return MyBase.ProcessCmdKey(m, keyData)
                End If

            Case Else
                ' Every other key returns False without calling the base class, so it is not
                ' handled as a command key.
                Return False

        End Select

    End Function


    ''' <summary>
    ''' Starts with empty fields and the toolbar in its idle state, the same call made after save,
    ''' delete and cancel.
    ''' </summary>
    Private Sub FrmCadUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        objCadUser.LIMPAR()
        BotaoInicio(ToolBotoes, Frame)
    End Sub

    Private Sub BtNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNovo.Click
        ' Save reads Status: "N" adds the CPF check and counts every login as a duplicate, "A"
        ' edits the record for IDUser.
        Status = "N"
        objCadUser.LIMPAR()
        BotaoNovoAlterar(ToolBotoes, Frame)
        TxtUsuario.Focus()

    End Sub

    ''' <summary>
    ''' Checks required fields in a fixed order: name, password, level, RG, CPF, responsible. The
    ''' first empty one shows a message, takes focus and aborts. Only after all pass do the
    ''' duplicate and CPF checks run before Gravar.
    ''' </summary>
    Private Sub BtSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtSalvar.Click

        Try
            If TxtUsuario.Text = "" Then
                MsgBox("O campo Nome é obrigatório!", MsgBoxStyle.Information)
                TxtUsuario.Focus()
                Exit Sub
            End If
            If TxtSenha.Text = "" Then
                MsgBox("O campo Senha é obrigatório!", MsgBoxStyle.Information)
                TxtSenha.Focus()
                Exit Sub
            End If
            If CmbNivel.SelectedIndex = -1 Then
                MsgBox("Selecione o Nível!", MsgBoxStyle.Information)
                CmbNivel.Focus()
                Exit Sub
            End If
            If TxtRG.Text = "" Then
                MsgBox("O campo RG é obrigatório!", MsgBoxStyle.Information)
                TxtRG.Focus()
                Exit Sub
            End If
            If txtCpf.Text = "" Then
                MsgBox("O campo CPF é obrigatório!", MsgBoxStyle.Information)
                txtCpf.Focus()
                Exit Sub
            End If
            If TxtResponsavel.Text = "" Then
                MsgBox("O campo Responsável é obrigatório!", MsgBoxStyle.Information)
                TxtResponsavel.Focus()
                Exit Sub
            End If

            With objCadUser
                ' An edit keeps its own name: only another user's record counts as a duplicate.
                If .VerificaChave(TxtUsuario.Text, If(Status = "N", 0, IDUser)) > 0 Then
                    MsgBox("Nome de Usuário ja Cadastrado!", MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' The login "bw" skips CPF format validation and keeps only the duplicate-CPF
                ' lookup, which for it runs in either mode.
                If TxtUsuario.Text <> "bw" Then
                    If Status = "N" Then
                        ' For a new record, a CPF that already exists aborts only when
                        ' RETORNA_CODIGO_USUARIO returns True, and the field is then cleared.
                        If objCadUser.VERIFICA_CPF(txtCpf.Text) > 0 Then
                            If objCadUser.RETORNA_CODIGO_USUARIO(txtCpf.Text, CStr(IDUser)) = True Then
                                txtCpf.Clear()
                                txtCpf.Focus()
                                Exit Sub
                            End If
                        End If
                    End If
                    Dim formatado As String
                    ' The four Mid pieces rejoin into the first 11 characters of the text. For
                    ' example, "1234567890123" becomes "12345678901". Shorter text yields whatever
                    ' characters exist.
                    Dim bloco1 As String = Mid(txtCpf.Text, 1, 3)
                    Dim bloco2 As String = Mid(txtCpf.Text, 4, 3)
                    Dim bloco3 As String = Mid(txtCpf.Text, 7, 3)
                    Dim digitos As String = Mid(txtCpf.Text, 10, 2)
                    formatado = bloco1 & bloco2 & bloco3 & digitos
                    ' A CPF of eleven zeros is refused outright, without calling ValidaCPF.
                    If txtCpf.Text <> "00000000000" And txtCpf.Text <> "" Then
                        If ValidaCPF(formatado) = False Then
                            MessageBox.Show("CPF Inválido!", "MILELOR Frota", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            txtCpf.Focus()
                            Exit Sub
                        End If
                    Else
                        MessageBox.Show("CPF Inválido!", "MILELOR Frota", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    If objCadUser.VERIFICA_CPF(txtCpf.Text) > 0 Then
                        If objCadUser.RETORNA_CODIGO_USUARIO(txtCpf.Text, CStr(IDUser)) = True Then
                            txtCpf.Clear()
                            txtCpf.Focus()
                            Exit Sub
                        End If
                    End If
                End If
                ' Gravar receives IDUser along with the field values. The toolbar reset and focus
                ' change happen only if Gravar does not throw.
                .Gravar(IDUser, TxtUsuario.Text, TxtSenha.Text, CmbNivel.Text, TxtResponsavel.Text, TxtRG.Text, txtCpf.Text, cbSIC.Checked)
                BotaoInicio(ToolBotoes, Frame)
                Frame.Select()
            End With

        Catch ex As Exception
            MsgBox("Erro na Gravação!" & vbCrLf & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Alter needs a loaded record, judged by a non-empty name. Only the status and the toolbar
    ''' change; the fields keep their current values.
    ''' </summary>
    Private Sub BtAlterar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtAlterar.Click

        If TxtUsuario.Text = "" Then
            MsgBox("Registro Não Encontrado para Alteração!")
            Exit Sub
        End If
        Status = "A"
        BotaoNovoAlterar(ToolBotoes, Frame)
        TxtUsuario.Focus()

    End Sub

    Private Sub BtExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtExcluir.Click

        If TxtUsuario.Text <> "" Then
            ' Both link checks run before the confirmation prompt, so a referenced user is never
            ' offered for deletion. The links are matched by user name in tb_upload and tb_chave.
            If CONTAR_CAMPO("tb_upload", "usuario", TxtUsuario.Text) > 0 Then
                MsgBox("Não é Possivel Excluir Este Registro. Existe Vinculos com Outras Tabelas!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If CONTAR_CAMPO("tb_chave", "usuario", TxtUsuario.Text) > 0 Then
                MsgBox("Não é Possivel Excluir Este Registro. Existe Vinculos com Outras Tabelas!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If MsgBox("Confirma Exclusão do Registro Atual?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The record is deleted by name, not by IDUser.
                objCadUser.DeletaRegistro(TxtUsuario.Text)
                objCadUser.LIMPAR()
            End If
            ' The toolbar returns to idle even when the user answers No.
            BotaoInicio(ToolBotoes, Frame)
            Frame.Select()
        Else
            MsgBox("Registro Não Encontrado para Exclusão!")
        End If

    End Sub

    Private Sub BtCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtCancela.Click
        ' Clearing Status means the next Save is not treated as a new record.
        Status = ""
        objCadUser.LIMPAR()
        BotaoInicio(ToolBotoes, Frame)
        Frame.Select()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler serves BtPrimeiro and moves to the first record. The next
    ''' handler likewise serves BtUltimo and moves to the last.
    ''' </summary>
    Private Sub BtUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtPrimeiro.Click
        objCadUser.MovePrimeiro()
    End Sub

    Private Sub BtPrimeiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtUltimo.Click
        objCadUser.MoveUltimo()
    End Sub

    ''' <summary>
    ''' Serves BtAnterior and steps back from IDUser. The move is skipped while no record is shown.
    ''' </summary>
    Private Sub BtProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtAnterior.Click
        If TxtUsuario.Text <> "" Then
            objCadUser.MoveAnterior(IDUser)
        End If
    End Sub

    ''' <summary>
    ''' Serves BtProximo and steps forward from IDUser, under the same empty-name guard.
    ''' </summary>
    Private Sub BtAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtProximo.Click
        If TxtUsuario.Text <> "" Then
            objCadUser.MoveProximo(IDUser)
        End If
    End Sub
    ''' <summary>
    ''' Validates the raw text as soon as the field loses focus. An invalid CPF shows a message,
    ''' takes focus back and clears the field.
    ''' </summary>
    Private Sub txtCPF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCpf.LostFocus
        If txtCpf.Text <> "" Then
            If ValidaCPF(txtCpf.Text) = False Then
                MsgBox("CPF Inválido!")
                txtCpf.Focus()
                txtCpf.Clear()
                Exit Sub
            Else
                ' Runs the same duplicate-CPF check as Save, but in every mode, not only for new
                ' records.
                If objCadUser.VERIFICA_CPF(txtCpf.Text) > 0 Then
                    If objCadUser.RETORNA_CODIGO_USUARIO(txtCpf.Text, CStr(IDUser)) = True Then
                        txtCpf.Clear()
                        txtCpf.Focus()
                        Exit Sub
                    End If
                End If
            End If
        End If
    End Sub
End Class
