Imports System.IO

''' <summary>
''' Drives the SIC request workflow from the main window. Each test inserts requests into the site's
''' tb_informacoes with a status in respondido and an answer channel, opens one from its list by
''' double-click, and answers it. E-mail answers are checked in the local SMTP server's mailbox
''' folder, which Abrir empties after logging in. Letter and phone answers are typed into the window
''' the next click opens, through a callback that Responder registers beforehand. Failures must
''' leave the status and stored answer unchanged, while successes move "P" to "E" and "E" to "A".
''' </summary>
Public Class SicTests

    ''' <summary>
    ''' New mail lands in the "new" subfolder of a Maildir-style folder; MAIL_DIR overrides the
    ''' default root.
    ''' </summary>
    Private Shared ReadOnly Correio As String = Path.Combine(If(Environment.GetEnvironmentVariable("MAIL_DIR"), "/var/tmp/administrativoweb/mail"), "new")

    ''' <summary>The messages the local SMTP server received since the mailbox was emptied.</summary>
    Private Shared Function Mensagens() As List(Of String)
        ' Each file is one whole message with its headers, so the tests search its text for the
        ' "To:" and "From:" lines.
        Return Directory.GetFiles(Correio).Select(Function(f) File.ReadAllText(f)).ToList()
    End Function

    ''' <summary>A request of the given status and answer channel, as the site inserts it.</summary>
    Private Shared Sub Solicitar(ByVal respondido As String, ByVal tipo As String, ByVal resposta As String, Optional ByVal nome As String = "Ana Souza", Optional ByVal email As String = "ana@example.org")
        ' The SQL uses the parameters out of order: @p0 tipo, @p1 respondido, @p2 resposta, @p3
        ' nome, @p4 email, following the position of each argument passed to Exec. For example,
        ' Solicitar("E", "telefone", "Segunda resposta.", "Bruno Lima") stores Bruno with status
        ' E, channel telefone and that answer.
        Exec(Site, "INSERT INTO tb_informacoes (data_hora_enviado, ip_host, assunto, nome, email, cidade, uf, telefones, duvidas, endereco, tiporesposta, respondido, resposta) " &
             "VALUES (NOW(), '10.0.0.7', 'Gastos com obras', @p3, @p4, 'Campinas', 'SP', '1999998888', 'Quanto foi gasto com obras?', 'Rua A, 1', @p0, @p1, @p2)", tipo, respondido, resposta, nome, email)
    End Sub

    ''' <summary>The main window's button that lists the requests of this status.</summary>
    Private Shared Function Lista(ByVal menu As FrmMenu, ByVal respondido As String) As ToolStripButton
        ' "E" maps to Em Análise, "A" to Atendidos, and any other status, "P" included, to
        ' Pendentes.
        Return If(respondido = "E", menu.emAnaliseToolStripButton, If(respondido = "A", menu.RespondidosToolStripButton, menu.PendentesToolStripButton))
    End Function

    ''' <summary>Logs in with one request of the given status and answer channel, and opens it from its list.</summary>
    Private Shared Function Abrir(ByVal respondido As String, ByVal tipo As String, Optional ByVal resposta As String = Nothing) As FrmMenu
        ' Entrar resets the databases, so the request inserted below is the only row and sits at
        ' row 0 of its list.
        Dim menu = Entrar()
        ' Emptied after login so that every later message count starts at zero.
        For Each f In Directory.GetFiles(Correio)
            File.Delete(f)
        Next
        Solicitar(respondido, tipo, resposta)
        Lista(menu, respondido).PerformClick()
        DuploClique(menu, 0)
        Return menu
    End Function

    Private Shared Function Situacao() As String
        ' Reads a status with no filter, so it is only meaningful while the table holds a single
        ' request; tests with two requests query by nome instead.
        Return CStr(Scalar(Site, "SELECT respondido FROM tb_informacoes"))
    End Function

    ''' <summary>Answers the letter or phone window that opens next with this text, and saves it.</summary>
    Private Shared Sub Responder(ByVal texto As String)
        ' Only registers the callback, which runs when the next click opens the letter or phone
        ' window. It fills the text, queues Yes as the answer to a confirmation, and then clicks
        ' GravarPictureBox.
        Ui.OnDialog = Sub(f)
                          f.Controls.Find("mensagemRichTextBox", True).Single().Text = texto
                          Ui.Answers.Enqueue(DialogResult.Yes)
                          Ui.Raise(f.Controls.Find("GravarPictureBox", True).Single(), "OnClick", EventArgs.Empty)
                      End Sub
    End Sub

    Private Shared Sub DuploClique(ByVal menu As FrmMenu, ByVal linha As Integer)
        ' Uses column 1 of the given row, the same cell every list double-click here uses.
        Ui.Raise(menu.DtGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, linha))
    End Sub

    <Fact>
    Public Sub Email_AnswerWithAttachmentIsDelivered_StoredAndMovedToEmAnalise()
        Ui.Run(Sub()
                   Dim menu = Abrir("P", "e-mail")
                   Dim pedido = Sessao.Forms.FrmMsgDetalhadaSIC
                   Assert.Equal("Ana Souza", pedido.txtNome.Text)
                   Assert.Equal("ana@example.org", pedido.txtEmail.Text)
                   Assert.Equal("Quanto foi gasto com obras?", pedido.txtDuvida.Text)
                   pedido.responderToolStripButton.PerformClick()
                   Dim resposta = Sessao.Forms.FrmRespostaMsgSIC
                   Assert.Equal("ana@example.org", resposta.txtemail_destinatario.Text)
                   ' The file is chosen before the attach click so that the attach button picks up
                   ' this path, which yields one list entry.
                   Ui.ChooseFile(Sessao.Arquivo("planilha-obras.pdf"))
                   resposta.anexarButton.PerformClick()
                   Assert.Equal(1, resposta.lstAnexos.Items.Count)
                   resposta.richtxtMensagem.Text = "Foram gastos R$ 100 mil."
                   resposta.enviarToolStripButton.PerformClick()
                   ' Delivery is confirmed both by the message and by the single mailbox file,
                   ' which must carry the recipient, the email_sic sender and the attachment name.
                   Assert.Equal("O e-mail foi enviado com sucesso", Ui.Messages.Last())
                   Dim enviadas = Mensagens()
                   Assert.Single(enviadas)
                   Assert.Contains("To: ana@example.org", enviadas(0))
                   Assert.Contains("From: sic@municipio.example", enviadas(0))
                   Assert.Contains("planilha-obras.pdf", enviadas(0))
                   Assert.Equal("Foram gastos R$ 100 mil.", Scalar(Site, "SELECT resposta FROM tb_informacoes"))
                   ' Sending by e-mail stores the answer and moves the request from "P" to "E",
                   ' after which the list button shows (1).
                   Assert.Equal("E", Situacao())
                   menu.emAnaliseToolStripButton.PerformClick()
                   Assert.Equal("(1) Em Análise", menu.emAnaliseToolStripButton.Text)
                   Assert.Equal(1, menu.DtGrid.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub Email_WithNoSmtpServerReachable_ReportsTheErrorAndChangesNothing()
        Ui.Run(Sub()
                   Abrir("P", "e-mail")
                   ' Empresa set port 2525 for the local server; changing it to 2599 after login
                   ' makes only the sending fail.
                   Exec(Admin, "UPDATE tb_empresa SET email_port = '2599'")
                   Sessao.Forms.FrmMsgDetalhadaSIC.responderToolStripButton.PerformClick()
                   Dim resposta = Sessao.Forms.FrmRespostaMsgSIC
                   resposta.richtxtMensagem.Text = "Resposta"
                   ' Two answers are queued, OK for the error box and Cancel for the retry prompt,
                   ' so the send is not tried again.
                   Ui.Answers.Enqueue(DialogResult.OK)
                   Ui.Answers.Enqueue(DialogResult.Cancel)
                   resposta.enviarToolStripButton.PerformClick()
                   Assert.StartsWith("ERRO AO ENVIAR O E-MAIL:", Ui.Messages.Last())
                   Assert.Empty(Mensagens())
                   ' A failed send leaves the request pending and its answer NULL.
                   Assert.Equal("P", Situacao())
                   Assert.IsType(Of DBNull)(Scalar(Site, "SELECT resposta FROM tb_informacoes"))
               End Sub)
    End Sub

    <Fact>
    Public Sub CartaETelefone_TheAnswerIsStoredAndTheRequestMovesToEmAnalise()
        ' Runs one full test per channel, and each Abrir starts from a fresh database.
        For Each canal In {"carta", "telefone"}
            Ui.Run(Sub()
                       Dim menu = Abrir("P", canal)
                       Dim pedido = Sessao.Forms.FrmMsgDetalhadaSIC
                       Dim botao = If(canal = "carta", pedido.cartaButton, pedido.telefoneButton)
                       ' A letter or phone request enables its own channel button and disables the
                       ' e-mail reply.
                       Assert.True(botao.Enabled)
                       Assert.False(pedido.responderToolStripButton.Enabled)
                       ' An answer the site's database refuses (a column too narrow for it) is
                       ' reported, and the request stays pending.
                       Exec(Site, "ALTER TABLE tb_informacoes MODIFY resposta VARCHAR(10)")
                       Responder("Uma resposta longa demais")
                       botao.PerformClick()
                       Assert.Equal("Houve um erro inesperado!", Ui.Messages.Last())
                       Assert.Equal("P", Situacao())
                       ' The column type is restored before the answer that must succeed.
                       Exec(Site, "ALTER TABLE tb_informacoes MODIFY resposta LONGTEXT")
                       Responder("Respondido por " & canal)
                       botao.PerformClick()
                       Assert.Equal("Respondido por " & canal, Scalar(Site, "SELECT resposta FROM tb_informacoes"))
                       Assert.Equal("E", Situacao())
                       Assert.Equal("(1) Em Análise", menu.emAnaliseToolStripButton.Text)
                       ' The grid now lists the requests under analysis: the request opens with its answer.
                       DuploClique(menu, 0)
                       Assert.True(Sessao.Forms.FrmExibirResposta.Visible)
                       Assert.False(Sessao.Forms.FrmMsgDetalhadaSIC.Visible)
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub EmAnalise_ShowsTheAnswer_SendsItAgain_FinalizarMovesItToAtendidos()
        Ui.Run(Sub()
                   ' A request under analysis with a stored answer opens in FrmExibirResposta, and
                   ' its reply window starts with that answer.
                   Dim menu = Abrir("E", "e-mail", "Resposta enviada antes.")
                   Dim pedido = Sessao.Forms.FrmExibirResposta
                   Assert.Equal("Ana Souza", pedido.txtNome.Text)
                   pedido.responderToolStripButton.PerformClick()
                   Dim reenvio = Sessao.Forms.FrmGerenciarResposta
                   Assert.Equal("Resposta enviada antes.", reenvio.richtxtMensagem.Text)
                   ' With no recipient the error is shown, with the retry prompt.
                   reenvio.txtemail_destinatario.Text = ""
                   ' Queued for the error box and the retry prompt; Cancel ends the attempt with
                   ' nothing sent.
                   Ui.Answers.Enqueue(DialogResult.OK)
                   Ui.Answers.Enqueue(DialogResult.Cancel)
                   reenvio.enviarToolStripButton.PerformClick()
                   Assert.StartsWith("ERRO AO ENVIAR O E-MAIL:", Ui.Messages.Last())
                   Assert.Empty(Mensagens())
                   ' Sent, but the answer cannot be stored (a column too narrow for it): reported, not claimed.
                   reenvio.txtemail_destinatario.Text = "ana@example.org"
                   ' The new text has 37 characters against a limit of 30, so the mail goes out
                   ' but the database update fails. The window therefore stays open and the stored
                   ' answer keeps its old text.
                   Exec(Site, "ALTER TABLE tb_informacoes MODIFY resposta VARCHAR(30)")
                   reenvio.richtxtMensagem.Text = "Uma resposta mais longa que a coluna."
                   reenvio.enviarToolStripButton.PerformClick()
                   Assert.Equal("Houve um erro inesperado!", Ui.Messages.Last())
                   Assert.True(reenvio.Visible)
                   Assert.Equal("Resposta enviada antes.", Scalar(Site, "SELECT resposta FROM tb_informacoes"))
                   Exec(Site, "ALTER TABLE tb_informacoes MODIFY resposta LONGTEXT")
                   reenvio.richtxtMensagem.Text = "Resposta enviada antes."
                   reenvio.enviarToolStripButton.PerformClick()
                   ' The mail count traces as 0 after the empty-recipient attempt, 1 after the
                   ' send whose storage failed, and 2 after this one.
                   Assert.Equal(2, Mensagens().Count)
                   Assert.All(Mensagens(), Sub(m) Assert.Contains("To: ana@example.org", m))
                   ' Yes answers the confirmation that Finalizar asks, and the request then moves
                   ' to "A".
                   Ui.Answers.Enqueue(DialogResult.Yes)
                   pedido.finalizarProtocoloButton.PerformClick()
                   Assert.Equal("A", Situacao())
                   Assert.Equal("(1) Atendidos", menu.RespondidosToolStripButton.Text)
                   ' With no request left under analysis, the button shows its bare title without
                   ' a count.
                   Assert.Equal("Em Análise", menu.emAnaliseToolStripButton.Text)
                   ' The grid now lists the answered requests: the request opens to be viewed.
                   DuploClique(menu, 0)
                   ' Row 0 of the answered list opens the detail window in view mode, without the
                   ' reply button.
                   Assert.True(Sessao.Forms.FrmMsgDetalhadaSIC.Visible)
                   Assert.False(Sessao.Forms.FrmMsgDetalhadaSIC.responderToolStripButton.Visible)
                   Assert.False(Sessao.Forms.FrmExibirResposta.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnotherRequestDoubleClicked_WhileOneIsOpen_IsShownAndItsAnswerSavedToIt()
        Ui.Run(Sub()
                   Dim menu = Abrir("E", "telefone", "Primeira resposta.")
                   ' Bruno is inserted after Ana, so in the under-analysis list Ana is expected at
                   ' row 0 and Bruno at row 1.
                   Solicitar("E", "telefone", "Segunda resposta.", "Bruno Lima")
                   menu.emAnaliseToolStripButton.PerformClick()
                   DuploClique(menu, 1)
                   Dim pedido = Sessao.Forms.FrmExibirResposta
                   Assert.Equal("Bruno Lima", pedido.txtNome.Text)
                   ' Registered before the phone click so that the window it opens for Bruno's
                   ' request is filled and saved.
                   Responder("Ligação feita ao Bruno.")
                   pedido.telefoneButton.PerformClick()
                   ' Ana's answer must stay as inserted, because the phone answer goes only to the
                   ' request on screen.
                   Assert.Equal("Primeira resposta.", Scalar(Site, "SELECT resposta FROM tb_informacoes WHERE nome = 'Ana Souza'"))
                   Assert.Equal("Ligação feita ao Bruno.", Scalar(Site, "SELECT resposta FROM tb_informacoes WHERE nome = 'Bruno Lima'"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AnswerWindowLeftOpen_AnotherRequestDoubleClicked_TheAnswerGoesToTheRequestOnScreen()
        ' Runs once for a pending request and once for one under analysis; each run uses its own
        ' respondido value.
        For Each respondido In {"P", "E"}
            Ui.Run(Sub()
                       Dim pendente = respondido = "P"
                       Dim menu = Abrir(respondido, "e-mail", If(pendente, Nothing, "Resposta a Ana."))
                       ' Pending requests are answered from FrmMsgDetalhadaSIC, and requests under
                       ' analysis from FrmExibirResposta.
                       Dim responder = Sub()
                                           If pendente Then Sessao.Forms.FrmMsgDetalhadaSIC.responderToolStripButton.PerformClick() Else Sessao.Forms.FrmExibirResposta.responderToolStripButton.PerformClick()
                                       End Sub
                       ' Opens the answer window for Ana and leaves it open while Davi's request
                       ' is opened.
                       responder()
                       Solicitar(respondido, "e-mail", If(pendente, Nothing, "Resposta anterior."), "Davi Rocha", "davi@example.org")
                       Lista(menu, respondido).PerformClick()
                       ' Davi was inserted second, so he is at row 1 of the refreshed list.
                       DuploClique(menu, 1)
                       ' Opening the reply again must retarget the still-open answer window to
                       ' Davi.
                       responder()
                       If pendente Then
                           Sessao.Forms.FrmRespostaMsgSIC.richtxtMensagem.Text = "Resposta ao Davi."
                           Sessao.Forms.FrmRespostaMsgSIC.enviarToolStripButton.PerformClick()
                       Else
                           Sessao.Forms.FrmGerenciarResposta.richtxtMensagem.Text = "Resposta ao Davi."
                           Sessao.Forms.FrmGerenciarResposta.enviarToolStripButton.PerformClick()
                       End If
                       ' Exactly one mail must be sent, addressed to Davi.
                       Assert.Contains("To: davi@example.org", Mensagens().Single())
                       Assert.Equal("Resposta ao Davi.", Scalar(Site, "SELECT resposta FROM tb_informacoes WHERE nome = 'Davi Rocha'"))
                       ' Ana's answer is untouched, NULL when pending and her earlier answer when
                       ' under analysis; her status is also left as it was.
                       Assert.Equal(If(pendente, DBNull.Value, CObj("Resposta a Ana.")), Scalar(Site, "SELECT resposta FROM tb_informacoes WHERE nome = 'Ana Souza'"))
                       Assert.Equal(respondido, Scalar(Site, "SELECT respondido FROM tb_informacoes WHERE nome = 'Ana Souza'"))
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub Atendido_OpensInViewModeAndShowsItsAnswer()
        Ui.Run(Sub()
                   Abrir("A", "e-mail", "Resposta final.")
                   Dim pedido = Sessao.Forms.FrmMsgDetalhadaSIC
                   ' An answered request opens in view mode, with the reply button hidden and the
                   ' show-answer button visible.
                   Assert.False(pedido.responderToolStripButton.Visible)
                   Assert.True(pedido.respostaButton.Visible)
                   Dim mostrada As String = Nothing
                   ' Both control names are searched and the texts found are joined with "|", so
                   ' the check passes whichever of the two the shown window uses.
                   Ui.OnDialog = Sub(f) mostrada = String.Join("|", f.Controls.Find("richtxtMensagem", True).Concat(f.Controls.Find("mensagemRichTextBox", True)).Select(Function(c) c.Text))
                   pedido.respostaButton.PerformClick()
                   Assert.Contains("Resposta final.", mostrada)
               End Sub)
    End Sub
End Class
