Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Public Class FrmRespostaMsgSIC
    Protected objMenu As New dbMenu
    Dim Attachment As System.Net.Mail.Attachment

    ''' <summary>
    ''' LOAD_LOGIN_SIC must run before any send, because SendMaileSic reads the account, password,
    ''' host, port and SSL flag it stores in cadsis.
    ''' </summary>
    Private Sub FrmResposta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LOAD_LOGIN_SIC()
        ' Recipient and subject are copied from the default instance of FrmMsgDetalhadaSIC, which
        ' is expected to hold the request being answered.
        txtemail_destinatario.Text = FrmMsgDetalhadaSIC.txtEmail.Text
        txtAssunto.Text = FrmMsgDetalhadaSIC.txtAssunto.Text
        richtxtMensagem.Select()
    End Sub
   
    ''' <summary>
    ''' The send is synchronous, so the form does not respond until it and any retries finish.
    ''' </summary>
    Private Sub enviarToolStripButton_Click(sender As Object, e As EventArgs) Handles enviarToolStripButton.Click
        Me.Cursor = Cursors.AppStarting
        SendMaileSic()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Saves the reply text for request cadsis.ID_UPDATE_SIC. It opens the shared connection only
    ''' when closed and closes it afterwards. A failure is shown and gives False.
    ''' </summary>
    Public Function GravarResposta(ByVal resposta As String)
        'SOLUÇÃO PARA O ERRO DE "RESPOSTA INVÁLIDA"
        Try
            Dim com As New MySqlCommand("", cadsis.conn)
            com.CommandText = "UPDATE tb_informacoes SET resposta=@resposta WHERE id=@id"
            With com.Parameters
                .Add("@id", MySqlDbType.Int32).Value = cadsis.ID_UPDATE_SIC
                .Add("@resposta", MySqlDbType.VarChar).Value = resposta
            End With
            If cadsis.conn.State = ConnectionState.Closed Then
                cadsis.conn.Open()
            End If
            com.ExecuteNonQuery()
            cadsis.conn.Close()
            Return True
        Catch ex As Exception
            cadsis.conn.Close()
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Recipients and subject come from the form fields. Sender and credentials come from cadsis.
    ''' </summary>
    Public Sub enviarEmail(ByVal nome As String, ByVal de As String, ByVal resposta As String, ByVal html As Boolean, ByVal assinatura As String, ByVal site As String, _
                            ByVal servidor As String, ByVal credenciais As Net.NetworkCredential, ByVal autenticacao As Boolean, ByVal _ssl As Boolean, ByVal para As String, _
                            ByVal copia As String, ByVal oculta As String, ByVal assunto As String, ByVal mensagem As String)
        Try
            ' instanciamos a classe de disparo '
            Dim email As New System.Net.Mail.MailMessage()
            email.From = New System.Net.Mail.MailAddress(cadsis.MAIL_SIC)
            ' Destino: aceita arrays '
            email.To.Add(New System.Net.Mail.MailAddress(txtemail_destinatario.Text))

            ' Each of CC and BCC takes a single address. A list or bad format makes MailAddress
            ' throw, which leads to the retry prompt.
            If txtBCC.Text IsNot Nothing And txtBCC.Text <> String.Empty Then
                email.Bcc.Add(New System.Net.Mail.MailAddress(txtBCC.Text))
            End If
            If txtCC.Text IsNot Nothing And txtCC.Text <> String.Empty Then
                email.CC.Add(New System.Net.Mail.MailAddress(txtCC.Text))
            End If

            ' prepara anexos para serem adicionados à mensagem '
            For c As Integer = 0 To lstAnexos.Items.Count - 1
                ' The file is opened here, so a file moved or deleted after it was picked fails
                ' the send.
                email.Attachments.Add(New System.Net.Mail.Attachment(CStr(lstAnexos.Items(c))))
            Next

            ' se não for html, o body recebe a mensagem sem formatação '
            If html = False Then
                ' body com a mensagem em texto puro '
                email.IsBodyHtml = False
                email.Body = richtxtMensagem.Text
            Else
                ' se for html, formata a mensagem e envia com tags html '
                email.IsBodyHtml = True
                ' ISO-8859-1 is set only for HTML mail; plain-text mail keeps the default
                ' encodings.
                email.SubjectEncoding = System.Text.Encoding.GetEncoding("ISO-8859-1")
                email.BodyEncoding = System.Text.Encoding.GetEncoding("ISO-8859-1")

                ' formatando o stilo do body '
                email.Body = "<div style=""width: 100%; height: 100%; margin: 0; padding: 20px; background-color: #E5E5E5;"">"
                email.Body &= "<div style=""padding: 10px; border: 5px solid #C5C5C5; font: normal 12px/16px Arial, Helvetica, sans-serif; color: #000; background-color: #FFF;"">"
                email.Body &= "<p><strong>NOME:</strong> " & nome & "</p>"
                email.Body &= "<p><strong>E-MAIL:</strong> " & cadsis.MAIL_SIC & "</p>"
                email.Body &= "<p><strong>ASSUNTO:</strong> " & txtAssunto.Text & "</p>"
                ' Only line breaks are converted to HTML. All other text is inserted as typed.
                email.Body &= "<p><strong>MENSAGEM:</strong> " & mensagem.Replace(Environment.NewLine, "<br />") & "</p>"
                email.Body &= "</div></div><br /><br />"
            End If

            'Assunto 
            email.Subject = txtAssunto.Text
            'Email options 
            email.Priority = MailPriority.High
            email.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure

            'Gera um disparador de SMTP '
            Dim disparador As New SmtpClient
            disparador.Host = servidor
            disparador.Port = CInt(cadsis._PORT)
            disparador.EnableSsl = _ssl
            disparador.DeliveryMethod = SmtpDeliveryMethod.Network
            disparador.Credentials = New Net.NetworkCredential(cadsis.MAIL_SIC, cadsis.PASS_SIC)
            disparador.UseDefaultCredentials = False

            ' enviando a mensagem '
            disparador.Send(email)
            ' These database writes run only after Send succeeds. If they fail, the e-mail has
            ' still gone out. A reply that could not be saved leaves the status as it was.
            If Not GravarResposta(richtxtMensagem.Text) Then Return
            AlterarStatusEmAnalise()
            MessageBox.Show("Mensagem enviada com sucesso!", "MILELOR Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtemail_destinatario.Clear()
            txtAssunto.Clear()
            richtxtMensagem.Clear()
            FrmMsgDetalhadaSIC.Close()
            Me.Close()
        Catch ex As Exception ' erro ao enviar '
            ' verifica se o usuário deseja tentar enviar novamente '
            If MessageBox.Show("ERRO AO ENVIAR O E-MAIL:" & vbCrLf & ex.Message, "ERRO", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Retry Then
                ' tentou enviar novamente '
                enviarEmail(nome, de, resposta, html, assinatura, site, servidor, credenciais, autenticacao, _ssl, para, copia, oculta, assunto, mensagem)
            Else
                ' não quis tentar enviar novamente '
                Return
            End If
        End Try
    End Sub
    ''' <summary>
    ''' 'S' marks the request as answered, with the current time as the answer date.
    ''' </summary>
    Private Sub AlterarRespondido()
        Try
            ' The adapter is used only for its SelectCommand, to run the UPDATE.
            Dim CMD As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'S', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", cadsis.conn)
            CMD.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = cadsis.ID_UPDATE_SIC
            If cadsis.conn.State = ConnectionState.Closed Then cadsis.conn.Open()
            CMD.SelectCommand.ExecuteNonQuery()
            cadsis.conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' 'E' marks the request as under analysis. data_resposta is stamped here as well, at send
    ''' time.
    ''' </summary>
    Private Sub AlterarStatusEmAnalise()
        Try
            Dim CMD As New MySqlDataAdapter("UPDATE tb_informacoes SET respondido = 'E', data_resposta = CURRENT_TIMESTAMP() WHERE id = ?id", cadsis.conn)
            CMD.SelectCommand.Parameters.Add("?id", MySqlDbType.Int64).Value = cadsis.ID_UPDATE_SIC
            If cadsis.conn.State = ConnectionState.Closed Then cadsis.conn.Open()
            CMD.SelectCommand.ExecuteNonQuery()
            cadsis.conn.Close()
        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub LOAD_LOGIN_SIC()
        Try
            Dim DS As New DataSet
            Dim CMD As New MySqlDataAdapter("SELECT nome, email_sic, senha_mailsic, smtp, email_port, email_ssl FROM tb_empresa WHERE codigo = ?codigo",
                                            cadsis.conn_internet)
            CMD.SelectCommand.Parameters.Add("?codigo", MySql.Data.MySqlClient.MySqlDbType.Int64).Value = cadsis.WkCodEmp
            CMD.Fill(DS)
            ' Only the first matching tb_empresa row is used; with no row, Rows(0) throws and the
            ' generic error message is shown.
            With DS.Tables(0).Rows(0)
                cadsis._NOME_EMPRESA = .Item("nome").ToString
                cadsis.MAIL_SIC = .Item("email_sic").ToString
                cadsis.PASS_SIC = .Item("senha_mailsic").ToString
                cadsis._SMTP = .Item("smtp").ToString
                cadsis._PORT = .Item("email_port").ToString
                ' An empty email_ssl means SSL off; otherwise CBool parses the text, so "True" or
                ' "1" turn it on and anything unparsable jumps to the error message. _SSL is
                ' assigned last, so the earlier fields are already set when that happens.
                If .Item("email_ssl").ToString = "" Then
                    cadsis._SSL = False
                Else
                    cadsis._SSL = CBool(.Item("email_ssl").ToString)
                End If

            End With

        Catch
            MessageBox.Show("Houve um erro inesperado!", "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub cancelarToolStripButton3_Click(sender As Object, e As EventArgs) Handles cancelarToolStripButton3.Click
        Me.Close()
    End Sub
    Private Sub anexarButton_Click(sender As Object, e As EventArgs) Handles anexarButton.Click
        ' exibe a tela de pesquisa e permnite selecionar apenas arquivos existentes '
        OFD.CheckFileExists = True
        OFD.Title = "Selecione um arquivo para anexar"
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim contador As Integer
        Dim qtd As Integer

        ' definindo a quantidade de arquivos a ser adicionados '
        qtd = UBound(OFD.FileNames)

        ' zera o contador '
        contador = 0

        ' adiciona item a list-box até quando a qtd de arquivos selecionados seja atingida '
        Do While contador <= qtd
            lstAnexos.Items.Add(OFD.FileNames(contador))
            contador += 1
        Loop
    End Sub
    Private Sub removerAnexoButton_Click(sender As Object, e As EventArgs) Handles removerAnexoButton.Click
        ' SelectedIndex is -1 when nothing is selected.
        If lstAnexos.SelectedIndex > -1 Then
            lstAnexos.Items.RemoveAt(lstAnexos.SelectedIndex)
        End If
    End Sub
    '----FUNÇÃO ENVIO DE EMAIL COM ANEXO
    Protected Sub SendMaileSic()
        ' Sends a plain-text body with attachments and no CC or BCC, using the account loaded at
        ' form start.
        Dim mails As New Net.Mail.MailMessage
        ' Choosing Retry calls SendMaileSic again, which rebuilds the message from the current
        ' form contents. Each further failure nests one more call. A bad recipient, port or
        ' attachment fails inside the Try as well.
        Try
            mails.Subject = txtAssunto.Text
            ' To.Add with a string accepts a comma-separated list of addresses.
            mails.To.Add(txtemail_destinatario.Text)
            mails.From = New System.Net.Mail.MailAddress(cadsis.MAIL_SIC)
            mails.Body = richtxtMensagem.Text

            For c As Integer = 0 To lstAnexos.Items.Count - 1
                mails.Attachments.Add(New System.Net.Mail.Attachment(CStr(lstAnexos.Items(c))))
            Next c
            Dim sendmail As New SmtpClient(cadsis._SMTP)
            sendmail.EnableSsl = cadsis._SSL
            sendmail.Credentials = New Net.NetworkCredential(cadsis.MAIL_SIC, cadsis.PASS_SIC)

            sendmail.Port = CInt(cadsis._PORT)

            sendmail.Send(mails)
            If Not GravarResposta(richtxtMensagem.Text) Then Return
            AlterarStatusEmAnalise()

            ' Fields are cleared before closing so a later reopen of the same instance starts
            ' empty.
            txtemail_destinatario.Clear()
            txtAssunto.Clear()
            richtxtMensagem.Clear()
            MsgBox("O e-mail foi enviado com sucesso", MsgBoxStyle.Information)
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message & vbNewLine)
            ' verifica se o usuário deseja tentar enviar novamente '
            If MessageBox.Show("ERRO AO ENVIAR O E-MAIL:" & vbCrLf & ex.Message, "ERRO", MessageBoxButtons.RetryCancel, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Retry Then
                ' tentou enviar novamente '
                Call SendMaileSic()
            Else
                ' não quis tentar enviar novamente '
                Return
            End If
        Finally
            ' Releases the attachment files.
            mails.Dispose()
        End Try
    End Sub
    Private Sub enviarPictureBox_Click(sender As Object, e As EventArgs) Handles enviarPictureBox.Click
        Me.Cursor = Cursors.AppStarting
        SendMaileSic()
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub addAnexoPictureBox_Click(sender As Object, e As EventArgs) Handles addAnexoPictureBox.Click
        ' exibe a tela de pesquisa e permnite selecionar apenas arquivos existentes '
        OFD.CheckFileExists = True
        OFD.Title = "Selecione um arquivo para anexar"
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        Dim contador As Integer
        Dim qtd As Integer

        'definindo a quantidade de arquivos a ser adicionados '
        qtd = UBound(OFD.FileNames)

        'zera o contador '
        contador = 0

        ' adiciona item a list-box até quando a qtd de arquivos selecionados seja atingida '
        Do While contador <= qtd
            lstAnexos.Items.Add(OFD.FileNames(contador))
            contador += 1
        Loop
    End Sub

    Private Sub delAnexoPictureBox_Click(sender As Object, e As EventArgs) Handles delAnexoPictureBox.Click
        If lstAnexos.SelectedIndex > -1 Then
            lstAnexos.Items.RemoveAt(lstAnexos.SelectedIndex)
        End If
    End Sub
End Class
