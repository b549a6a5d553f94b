' Windows form that lets an operator email a reply to a request stored in tb_informacoes and then
' record that reply. On load it reads the company's SMTP account from tb_empresa into shared
' values, copies the address and subject from FrmExibirResposta, and fills the editor with the
' stored reply. Both send controls go through SendMaileSic, which builds the message from the
' form, attaches every path in lstAnexos and sends it; only after a successful send does it save
' the reply text and set the status to 'E'. The settings load must run before any send, because
' the host, port, SSL flag and credentials all come from it. enviarEmail is a fuller variant with
' CC, BCC and an HTML body, and it ends the same way.
Imports System.Net
Imports System.Net.Mail
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Data.Sql
Public Class FrmGerenciarResposta
    Protected objMenu As New dbMenu
    Dim Attachment As Attachment

    ''' <summary>
    ''' The order matters. The SMTP settings are loaded first so that a send made later can use
    ''' them. The stored reply is loaded last, so it replaces whatever the editor held after Select.
    ''' </summary>
    Private Sub FrmResposta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LOAD_LOGIN_SIC()
        txtemail_destinatario.Text = FrmExibirResposta.txtEmail.Text
        txtAssunto.Text = FrmExibirResposta.txtAssunto.Text
        richtxtMensagem.Select()
        Call CarregarRespEmail()

    End Sub
    ''' <summary>
    ''' Fill opens and closes the connection itself. If no row matches ID_SIC, Rows(0) throws and
    ''' the catch shows the error box, leaving the editor text unchanged.
    ''' </summary>
    Public Sub CarregarRespEmail()
        Try
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter("SELECT resposta FROM tb_informacoes WHERE id = ?id", conn)
            da.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_SIC
            da.Fill(ds)
            Dim data As DataRow = ds.Tables(0).Rows(0)
            richtxtMensagem.Text = data.Item("resposta").ToString
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The cursor changes only for the length of the call, because the send runs on the UI thread
    ''' and blocks it.
    ''' </summary>
    Private Sub enviarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enviarToolStripButton.Click
        Me.Cursor = Cursors.AppStarting
        Call SendMaileSic()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes to the row of ID_UPDATE_SIC, not ID_SIC. A failure is shown and gives False.
    ''' </summary>
    Public Function GravarResposta(resposta As String)
        ' The connection is opened only if it is closed, and it is closed afterwards on both
        ' paths, even if it was already open on entry.
        Dim cmdInsert As MySqlCommand
        Try
            cmdInsert = New MySqlCommand("", conn)
            cmdInsert.CommandText = "UPDATE tb_informacoes SET resposta=@resposta WHERE id=@id"
            With cmdInsert.Parameters
                .Add("@id", MySqlDbType.Int32).Value = ID_UPDATE_SIC
                .Add("@resposta", MySqlDbType.VarChar).Value = resposta
            End With
            If conn.State = ConnectionState.Closed Then conn.Open()
            cmdInsert.ExecuteNonQuery()
            conn.Close()
            Return True
        Catch
            conn.Close()
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Recipients, subject, sender and credentials come from the form fields and the loaded
    ''' settings. From the parameters it uses only nome, mensagem, html, servidor and _ssl, plus the
    ''' ones passed again on retry.
    ''' </summary>
    Public Sub enviarEmail(ByVal nome As String, ByVal de As String, ByVal resposta As String, ByVal html As Boolean, ByVal assinatura As String, ByVal site As String, ByVal servidor As String, ByVal credenciais As System.Net.NetworkCredential, ByVal autenticacao As Boolean, ByVal _ssl As Boolean, ByVal para As String, ByVal copia As String, ByVal oculta As String, ByVal assunto As String, ByVal mensagem As String)
        Try
            Dim msg As New MailMessage()
            msg.From = New MailAddress(MAIL_SIC)
            msg.To.Add(New MailAddress(txtemail_destinatario.Text))
            ' Each of these fields goes to one MailAddress, so only one address fits per field.
            ' Text that does not parse as one address throws and falls through to the retry
            ' prompt.
            If txtBCC.Text IsNot Nothing And txtBCC.Text <> String.Empty Then msg.Bcc.Add(New MailAddress(txtBCC.Text))
            If txtCC.Text IsNot Nothing And txtCC.Text <> String.Empty Then msg.CC.Add(New MailAddress(txtCC.Text))

            'Anexar documentação
            For i As Integer = 0 To lstAnexos.Items.Count - 1
                ' Each list entry is a file path that is opened here. A path that has been moved
                ' or deleted since it was picked throws at this point.
                msg.Attachments.Add(New System.Net.Mail.Attachment(CStr(lstAnexos.Items(i))))
            Next

            ' The plain branch takes its body from the editor. The HTML branch takes it from the
            ' mensagem parameter and sets ISO-8859-1 for both the subject and the body.
            If html = False Then
                msg.IsBodyHtml = False
                msg.Body = richtxtMensagem.Text
            Else
                msg.IsBodyHtml = True
                msg.SubjectEncoding = System.Text.Encoding.GetEncoding("ISO-8859-1")
                msg.BodyEncoding = System.Text.Encoding.GetEncoding("ISO-8859-1")

                msg.Body = "<div style=""width: 100%; height: 100%; margin: 0; padding: 20px; background-color: #E5E5E5;"">"
                msg.Body &= "<div style=""padding: 10px; border: 5px solid #C5C5C5; font: normal 12px/16px Arial, Helvetica, sans-serif; color: #000; background-color: #FFF;"">"
                msg.Body &= "<p><strong>NOME:</strong> " & nome & "</p>"
                msg.Body &= "<p><strong>E-MAIL:</strong> " & MAIL_SIC & "</p>"
                msg.Body &= "<p><strong>ASSUNTO:</strong> " & txtAssunto.Text & "</p>"
                ' Line breaks become HTML breaks, so "a" & vbCrLf & "b" renders as a<br />b inside
                ' the paragraph.
                msg.Body &= "<p><strong>MENSAGEM:</strong> " & mensagem.Replace(Environment.NewLine, "<br />") & "</p>"
                msg.Body &= "</div></div><br /><br />"

            End If

            msg.Subject = txtAssunto.Text
            msg.Priority = MailPriority.High
            msg.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure

            Dim sc As New SmtpClient()
            sc.Host = servidor
            ' _PORT is the text read by LOAD_LOGIN_SIC. For example, "587" becomes 587, while an
            ' empty value throws here and goes to the retry prompt.
            sc.Port = CInt(_PORT)
            sc.EnableSsl = _ssl
            sc.DeliveryMethod = SmtpDeliveryMethod.Network
            sc.UseDefaultCredentials = False 'Disable the system default credentials
            sc.Credentials = New System.Net.NetworkCredential(MAIL_SIC, PASS_SIC)
            sc.Send(msg)

            ' By this point the mail has already gone out. If the save fails, the status update,
            ' the field clearing and the form closing are all skipped, and the form stays open.
            If Not GravarResposta(richtxtMensagem.Text) Then Exit Sub
            AlterarStatusEmAnalise()

            MessageBox.Show("Mensagem enviada com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtemail_destinatario.Clear()
            txtAssunto.Clear()
            richtxtMensagem.Clear()
            FrmMsgDetalhadaSIC.Close()
            Me.Close()

        Catch ex As Exception
            ' Retry calls this method again with the same arguments, so the whole message is
            ' rebuilt from the current fields. Each retry adds one level of nesting.
            If MessageBox.Show("ERRO AO ENVIAR O E-MAIL:" & vbNewLine & ex.Message, "ERRO", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Retry Then
                enviarEmail(nome, de, resposta, html, assinatura, site, servidor, credenciais, autenticacao, _ssl, para, copia, oculta, assunto, mensagem)
            Else
                Exit Sub
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Marks the row 'S' (answered) with the current time. AlterarStatusEmAnalise writes 'E' to the
    ''' same columns instead. Both use the adapter's SelectCommand only to carry the UPDATE, which
    ''' runs through ExecuteNonQuery.
    ''' </summary>
    Private Sub AlterarRespondido()
        Try
            Dim da As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'S', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", conn)
            da.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_UPDATE_SIC
            If conn.State = ConnectionState.Closed Then conn.Open()
            da.SelectCommand.ExecuteNonQuery()
            conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub AlterarStatusEmAnalise()
        Try
            Dim da As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'E', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", conn)
            da.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = ID_UPDATE_SIC
            If conn.State = ConnectionState.Closed Then conn.Open()
            da.SelectCommand.ExecuteNonQuery()
            conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Reads from conn_internet, not conn, keyed by WkCodEmp, and fills the shared sender address,
    ''' password, host, port and SSL flag. A failure partway through leaves any fields already
    ''' assigned in place.
    ''' </summary>
    Public Sub LOAD_LOGIN_SIC()
        Try
            Dim ds As New DataSet
            Dim da As New MySqlDataAdapter("SELECT nome, email_sic, senha_mailsic, smtp, email_port, email_ssl FROM tb_empresa WHERE codigo = ?codigo", conn_internet)
            da.SelectCommand.Parameters.Add("?codigo", MySqlDbType.Int64).Value = WkCodEmp
            da.Fill(ds)

            Dim data As DataRow = ds.Tables(0).Rows(0)
            _NOME_EMPRESA = data.Item("nome").ToString
            MAIL_SIC = data.Item("email_sic").ToString
            PASS_SIC = data.Item("senha_mailsic").ToString
            _SMTP = data.Item("smtp").ToString
            _PORT = data.Item("email_port").ToString
            ' An empty value, which includes a database NULL turned into text, means no SSL.
            ' Otherwise CBool parses the text: "True" or "1" gives True, "0" gives False, and
            ' other text throws into the catch.
            If data.Item("email_ssl").ToString = "" Then
                _SSL = False
            Else
                _SSL = CBool(data.Item("email_ssl").ToString)
            End If
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cancelarToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancelarToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The loop takes every selected name from the dialog. There is one name unless multiselect is
    ''' enabled on OFD. The same path can be added more than once.
    ''' </summary>
    Private Sub anexarButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anexarButton.Click
        Dim lngIndex As Integer

        OFD.CheckFileExists = True
        OFD.Title = "Selecione um arquivo para anexar"
        If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub

        For lngIndex = 0 To UBound(OFD.FileNames)
            lstAnexos.Items.Add(OFD.FileNames(lngIndex))
        Next
    End Sub

    Private Sub removerAnexoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removerAnexoButton.Click
        ' SelectedIndex is -1 when nothing is selected, so the click does nothing then. Only the
        ' one selected entry is removed.
        If lstAnexos.SelectedIndex > -1 Then lstAnexos.Items.RemoveAt(lstAnexos.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Differs from enviarEmail in three ways: it always sends plain text, it has no CC or BCC, and
    ''' it uses the loaded _SMTP and _SSL settings.
    ''' </summary>
    Protected Sub SendMaileSic()
        'Preenche o Objeto Msg com o assunto e Corpo do email
        Dim Msg As New Net.Mail.MailMessage
        ' A bad recipient, port or attachment fails inside the Try, with the retry prompt.
        Try
            Msg.Subject = txtAssunto.Text
            ' Adding the address as a string lets the recipient field hold several addresses
            ' separated by commas.
            Msg.To.Add(txtemail_destinatario.Text)
            Msg.From = New MailAddress(MAIL_SIC)
            Msg.Body = richtxtMensagem.Text

            Dim objSMTP As Net.Mail.SmtpClient

            'Anexar documentação
            For i As Integer = 0 To lstAnexos.Items.Count - 1
                Msg.Attachments.Add(New System.Net.Mail.Attachment(CStr(lstAnexos.Items(i))))
            Next

            objSMTP = New Net.Mail.SmtpClient(_SMTP)
            objSMTP.EnableSsl = _SSL
            objSMTP.Credentials = New System.Net.NetworkCredential(MAIL_SIC, PASS_SIC)
            objSMTP.Port = CInt(_PORT)

            objSMTP.Send(Msg)

            If Not GravarResposta(richtxtMensagem.Text) Then Exit Sub
            AlterarStatusEmAnalise()
            txtemail_destinatario.Clear()
            txtAssunto.Clear()
            richtxtMensagem.Clear()

            MsgBox("O e-mail foi enviado com sucesso", MsgBoxStyle.Information)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine)
            ' The raw exception text is shown first, then the retry prompt. A retry builds a new
            ' message in a nested call, and this call's Finally runs only after that nested call
            ' returns.
            If MessageBox.Show("ERRO AO ENVIAR O E-MAIL:" & vbNewLine & ex.Message, "ERRO", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Retry Then
                SendMaileSic()
            Else
                Exit Sub
            End If
        Finally
            ' Releases the attachment files.
            Msg.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Same behaviour as the toolbar send button.
    ''' </summary>
    Private Sub enviarPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles enviarPictureBox.Click
        Me.Cursor = Cursors.AppStarting
        Call SendMaileSic()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Duplicates anexarButton_Click, so a change to one should also be made to the other.
    ''' </summary>
    Private Sub addAnexoPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addAnexoPictureBox.Click
        Dim lngIndex As Integer

        OFD.CheckFileExists = True
        OFD.Title = "Selecione um arquivo para anexar"
        If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub

        For lngIndex = 0 To UBound(OFD.FileNames)
            lstAnexos.Items.Add(OFD.FileNames(lngIndex))
        Next
    End Sub

    ''' <summary>
    ''' Same single-selection removal as removerAnexoButton_Click.
    ''' </summary>
    Private Sub delAnexoPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delAnexoPictureBox.Click
        If lstAnexos.SelectedIndex > -1 Then lstAnexos.Items.RemoveAt(lstAnexos.SelectedIndex)
    End Sub
End Class
