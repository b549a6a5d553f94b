' Keeps the company settings screen FrmEmpresa in step with two MySQL databases. On conn_internet,
' tb_empresa holds one row per codigo and exercicio_corrente. On conn, a tb_empresa row for the
' transparency portal is treated as a single record, and tb_mail holds a recipient. Navigation
' methods find a target exercicio_corrente and hand it to Carregar, which clears the form through
' LIMPAR and then refills it from both databases. Gravar writes to conn_internet first and then
' calls GravarEmpresaTransparencia and GravarEmailDestinatarioSic to mirror the values into conn,
' so a failure partway leaves the earlier writes in place.
Imports MySql.Data.MySqlClient


Public Class dbEmpresa
    Public _byte_img As Byte()
    ' Procedimentos de movimentação
    Public Sub MovePrimeiro()
        ' Loads the lowest exercicio_corrente, because ExecuteScalar returns the first column of
        ' the first row of the ascending query. For example, stored values 5, 7 and 9 give 5. Any
        ' error is swallowed by the empty Catch, so the caller gets no signal.
        Try
            Dim contador As Integer

            Dim tabela As New MySqlCommand("", conn_internet)

            tabela.CommandText = "Select count(*) from tb_empresa"

            tabela.Connection = conn_internet

            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

            ' The count guards the second query. With no rows, ExecuteScalar would return Nothing,
            ' which converts to 0 for Carregar's Integer parameter and would make it look up
            ' exercicio 0.
            contador = tabela.ExecuteScalar

            conn_internet.Close()

            If contador > 0 Then

                tabela.CommandText = "Select exercicio_corrente from tb_empresa" & " order by exercicio_corrente"

                tabela.Connection = conn_internet

                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

                Carregar(tabela.ExecuteScalar)

                conn_internet.Close()

            End If

        Catch f As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Moves to the nearest exercicio_corrente below the given one, because the descending order
    ''' makes the first scalar the largest smaller value. For example, stored 5, 7 and 9 with
    ''' exercicio 9 give 7. When nothing lies below, the count is 0 and the form keeps its current
    ''' record.
    ''' </summary>
    Public Sub MoveAnterior(ByVal exercicio As Integer)
        Try
            Dim contador As Integer

            Dim tabela As New MySqlCommand("", conn_internet)

            ' exercicio is an Integer, so concatenating it into the SQL text only ever adds a
            ' numeric literal.
            tabela.CommandText = "Select count(*) from tb_empresa where exercicio_corrente < " & exercicio

            tabela.Connection = conn_internet

            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

            contador = tabela.ExecuteScalar

            conn_internet.Close()

            If contador > 0 Then

                tabela.CommandText = "Select exercicio_corrente from tb_empresa where exercicio_corrente < " & exercicio & " order by exercicio_corrente desc"

                tabela.Connection = conn_internet

                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

                Carregar(tabela.ExecuteScalar)

                conn_internet.Close()

            End If

        Catch f As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Mirror of MoveAnterior. The ascending order over values greater than exercicio yields the
    ''' smallest larger one, so stored 5, 7 and 9 with exercicio 5 give 7, and exercicio 9 finds
    ''' nothing and changes nothing.
    ''' </summary>
    Public Sub MoveProximo(ByVal exercicio As Integer)
        Try
            Dim contador As Integer
            Dim tabela As New MySqlCommand("", conn_internet)

            tabela.CommandText = "Select count(*) from tb_empresa where exercicio_corrente > " & exercicio

            tabela.Connection = conn_internet

            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

            contador = tabela.ExecuteScalar

            conn_internet.Close()

            If contador > 0 Then

                tabela.CommandText = "Select exercicio_corrente from tb_empresa where exercicio_corrente > " & exercicio & " order by exercicio_corrente"

                tabela.Connection = conn_internet

                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

                Carregar(tabela.ExecuteScalar)

                conn_internet.Close()

            End If

        Catch f As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the highest exercicio_corrente through the descending query, for example 9 from 5, 7
    ''' and 9. Only an empty table skips the load.
    ''' </summary>
    Public Sub MoveUltimo()
        Try
            Dim contador As Integer

            Dim tabela As New MySqlCommand("", conn_internet)

            tabela.CommandText = "Select count(*) from tb_empresa"

            tabela.Connection = conn_internet

            If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

            contador = tabela.ExecuteScalar

            conn_internet.Close()

            If contador > 0 Then

                tabela.CommandText = "Select exercicio_corrente from tb_empresa Order By exercicio_corrente desc"

                tabela.Connection = conn_internet

                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

                Carregar(tabela.ExecuteScalar)

                conn_internet.Close()

            End If

        Catch f As Exception

        End Try
    End Sub
    ' Popular Combobox
    Public Sub AlimentaCidade(ByVal iUFID As Integer)
        ' Binds CmbCidade to the cities of state iUFID, ordered by name. The combo shows CidNome
        ' and returns CidadeId as SelectedValue, which is the id Carregar later reselects from
        ' tb_empresa.cidade. Fill opens and closes conn_internet itself. On any error the empty
        ' Catch leaves the combo with its previous list.
        Try
            Dim dataAdapter As New MySqlDataAdapter("select * from tb_cidades where estadoid = @EstadoID order by cidnome", conn_internet)
            dataAdapter.SelectCommand.Parameters.Add("@EstadoId", MySqlDbType.Int32).Value = iUFID
            Dim dataSet As New DataSet
            dataAdapter.Fill(dataSet)

            With FrmEmpresa.CmbCidade
                .DataSource = dataSet.Tables(0).DefaultView
                .DisplayMember = "CidNome"
                .ValueMember = "CidadeId"
            End With
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds CmbUf to every state ordered by abbreviation, then loads the cities of whichever state
    ''' the combo selects once bound, so both lists start consistent.
    ''' </summary>
    Public Sub AlimentaUF()
        Try
            Dim dataAdapter As New MySqlDataAdapter("select * from tb_estados order by EstadoSigla", conn_internet)
            Dim dataSet As New DataSet
            dataAdapter.Fill(dataSet)

            With FrmEmpresa.CmbUf
                .DataSource = dataSet.Tables(0).DefaultView
                .DisplayMember = "EstadoSigla"
                .ValueMember = "EstadoID"
            End With
            ' SelectedValue is read only after ValueMember is set, so it yields an EstadoID rather
            ' than a row object. If the state list is empty it is Nothing, which converts to 0 and
            ' queries cities for estadoid 0.
            AlimentaCidade(FrmEmpresa.CmbUf.SelectedValue)
        Catch ex As Exception

        End Try
    End Sub
    ' Verificar Chave
    Public Function VerificaChave(ByVal codigo As Integer)
        ' Returns how many conn_internet tb_empresa rows have this codigo across all exercicio
        ' values, so 0 means the code is free and any positive count means it exists. The function
        ' declares no return type, so callers receive the count as an Object. Errors are not
        ' caught here and reach the caller.
        Dim Contador As Integer = 0
        Dim tabela As New MySqlCommand("", conn_internet)

        tabela.CommandText = "Select count(*) from tb_empresa WHERE codigo = " & codigo

        tabela.Connection = conn_internet

        If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

        Contador = tabela.ExecuteScalar

        conn_internet.Close()

        Return Contador

    End Function

    ''' <summary>
    ''' Removes every row with this codigo from conn_internet's tb_empresa, whatever its
    ''' exercicio_corrente, then runs the same DELETE on conn's tb_empresa. Nothing is caught here,
    ''' so the second delete runs only if the first did not throw.
    ''' </summary>
    Public Sub DeletaRegistro(ByVal codigo As Integer)
        Dim tabela As New MySqlCommand("", conn_internet)

        tabela.CommandText = "delete from tb_empresa WHERE codigo = " & codigo

        tabela.Connection = conn_internet

        If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

        tabela.ExecuteNonQuery()

        conn_internet.Close()


        ' conn's tb_empresa gets its codigo only when GravarEmpresaTransparencia first inserts it,
        ' so this delete removes that row only when it carries the same code.
        Dim tabela2 As New MySqlCommand("", conn)

        tabela2.CommandText = "delete from tb_empresa WHERE codigo = " & codigo

        tabela2.Connection = conn

        If conn.State = ConnectionState.Closed Then conn.Open()

        tabela2.ExecuteNonQuery()

        conn.Close()
    End Sub
    ' Gravar registro
    Public Sub Gravar(ByVal codigo As Integer, _
                      ByVal novo_codigo As String, _
                      ByVal nome As String, _
                      ByVal endereco As String, _
                      ByVal numero As String, _
                      ByVal complemento As String, _
                      ByVal bairro As String, _
                      ByVal uf As Integer, _
                      ByVal cidade As Integer, _
                      ByVal cep As String, _
                      ByVal telefones As String, _
                      ByVal cnpj As String, _
                      ByVal inscricao As String, _
                      ByVal exercicio_corrente As Integer, _
                      ByVal prefeito As String, _
                      ByVal docto_prefeito As String, _
                      ByVal vice_prefeito As String, _
                      ByVal docto_vice As String, _
                      ByVal resp_setor As String, _
                      ByVal cargo_resp As String, _
                      ByVal resp_juridico As String, _
                      ByVal docto_juridico As String, _
                      ByVal resp_juridico1 As String, _
                      ByVal docto_juridico1 As String, _
                      ByVal email_sic As String, _
                      ByVal senha_mailsic As String, _
                      ByVal smtp As String, _
                      ByVal orgao As String, _
                      ByVal email_port As String, _
                      ByVal email_ssl As Boolean, _
                      ByVal sic_endereco As String, _
                      ByVal sic_setor As String, _
                      ByVal sic_telefone As String, _
                      ByVal sic_horario_funcionamento As String, _
                      ByVal _emailContato As String, _
                      ByVal _siteOrgao As String, _
                      ByVal _siteContato As String, _
                      ByVal _diasFuncionamento As String, _
                      ByVal _horariosFuncionamento As String, _
                      ByVal _data_cancelamento As String, _
                      ByVal _uf_description As String, _
                      ByVal _city_description As String, _
                      ByVal _prazo_medio_atendimento As String)
        ' Upserts the conn_internet row keyed by codigo plus exercicio_corrente. The count picks
        ' the INSERT or the UPDATE text on the same command, and both texts then share one
        ' parameter collection. The sic_ fields, contact and site values, cancellation date, city
        ' and state descriptions and prazo are not stored here; they only pass through to
        ' GravarEmpresaTransparencia.
        Dim tabela As New MySqlCommand("", conn_internet)

        tabela.CommandText = "SELECT COUNT(*) FROM tb_empresa WHERE codigo = " & codigo & " and exercicio_corrente = " & exercicio_corrente

        tabela.Connection = conn_internet

        If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

        Dim contador As Integer = tabela.ExecuteScalar

        conn_internet.Close()

        ' A new codigo and exercicio pair always inserts. For example, codigo 1 saved earlier for
        ' exercicio 7 and now saved with exercicio 8 creates a second row and leaves the first
        ' unchanged.
        If contador = 0 Then
            tabela.CommandText = "INSERT INTO tb_empresa (codigo, novo_codigo, nome, endereco, numero, complemento, bairro, uf, cidade, cep, telefones, cnpj, inscricao, exercicio_corrente, prefeito, docto_prefeito,vice_prefeito,docto_vice,resp_setor,cargo_resp,brasao,resp_juridico,docto_juridico,resp_juridico1,docto_juridico1, email_sic, senha_mailsic, smtp, orgao, email_port, email_ssl) VALUES (@codigo, @novo_codigo, @nome, @endereco, @numero, @complemento, @bairro, @uf, @cidade, @cep, @telefones, @cnpj, @inscricao, @exercicio_corrente, @prefeito, @docto_prefeito,@vice_prefeito,@docto_vice,@resp_setor,@cargo_resp,@brasao,@resp_juridico,@docto_juridico,@resp_juridico1,@docto_juridico1, @email_sic, @senha_mailsic, @smtp, @orgao, @email_port, @email_ssl)"

            ' @codigo is added only on INSERT. The UPDATE text puts codigo and exercicio_corrente
            ' in its WHERE clause, so an update never changes the key.
            tabela.Parameters.Add("@codigo", MySqlDbType.Int32).Value = codigo

        Else

            tabela.CommandText = "UPDATE tb_empresa SET novo_codigo=@novo_codigo, nome = @nome, endereco=@endereco, numero=@numero, complemento=@complemento, bairro=@bairro, uf=@uf, cidade=@cidade, cep=@cep, telefones=@telefones, cnpj=@cnpj, inscricao=@inscricao, exercicio_corrente=@exercicio_corrente, prefeito=@prefeito, docto_prefeito=@docto_prefeito,vice_prefeito=@vice_prefeito,docto_vice=@docto_vice,resp_setor=@resp_setor,cargo_resp=@cargo_resp,resp_juridico=@resp_juridico,docto_juridico=@docto_juridico,resp_juridico1=@resp_juridico1,docto_juridico1=@docto_juridico1, email_sic=@email_sic, senha_mailsic=@senha_mailsic, smtp=@smtp, orgao=@orgao, brasao = @brasao, email_port=@email_port, email_ssl=@email_ssl WHERE codigo = " & codigo & " and exercicio_corrente = " & exercicio_corrente

        End If

        ' Every placeholder except @codigo and @brasao appears in both the INSERT and the UPDATE
        ' text, so these are added once after the branch. The sizes given bound each VarChar
        ' parameter.
        tabela.Parameters.Add("@novo_codigo", MySqlDbType.VarChar, 30).Value = novo_codigo
        tabela.Parameters.Add("@nome", MySqlDbType.VarChar, 150).Value = nome
        tabela.Parameters.Add("@endereco", MySqlDbType.VarChar, 200).Value = endereco
        tabela.Parameters.Add("@numero", MySqlDbType.VarChar, 15).Value = numero
        tabela.Parameters.Add("@complemento", MySqlDbType.VarChar, 150).Value = complemento
        tabela.Parameters.Add("@bairro", MySqlDbType.VarChar, 150).Value = bairro
        tabela.Parameters.Add("@uf", MySqlDbType.Int32).Value = uf
        tabela.Parameters.Add("@cidade", MySqlDbType.Int32).Value = cidade
        tabela.Parameters.Add("@cep", MySqlDbType.VarChar, 10).Value = cep
        tabela.Parameters.Add("@telefones", MySqlDbType.VarChar, 50).Value = telefones
        tabela.Parameters.Add("@cnpj", MySqlDbType.VarChar, 14).Value = cnpj
        tabela.Parameters.Add("@inscricao", MySqlDbType.VarChar, 50).Value = inscricao
        tabela.Parameters.Add("@exercicio_corrente", MySqlDbType.Int32).Value = exercicio_corrente
        tabela.Parameters.Add("@prefeito", MySqlDbType.VarChar, 150).Value = prefeito
        tabela.Parameters.Add("@docto_prefeito", MySqlDbType.VarChar, 50).Value = docto_prefeito
        tabela.Parameters.Add("@vice_prefeito", MySqlDbType.VarChar, 150).Value = vice_prefeito
        tabela.Parameters.Add("@docto_vice", MySqlDbType.VarChar, 50).Value = docto_vice
        tabela.Parameters.Add("@resp_setor", MySqlDbType.VarChar, 150).Value = resp_setor
        tabela.Parameters.Add("@cargo_resp", MySqlDbType.VarChar, 150).Value = cargo_resp
        tabela.Parameters.Add("@resp_juridico", MySqlDbType.VarChar, 150).Value = resp_juridico
        tabela.Parameters.Add("@docto_juridico", MySqlDbType.VarChar, 50).Value = docto_juridico
        tabela.Parameters.Add("@resp_juridico1", MySqlDbType.VarChar, 150).Value = resp_juridico1
        tabela.Parameters.Add("@docto_juridico1", MySqlDbType.VarChar, 50).Value = docto_juridico1
        tabela.Parameters.Add("@email_sic", MySqlDbType.VarChar, 130).Value = email_sic
        tabela.Parameters.Add("@senha_mailsic", MySqlDbType.VarChar, 130).Value = senha_mailsic
        tabela.Parameters.Add("@smtp", MySqlDbType.VarChar, 130).Value = smtp
        tabela.Parameters.Add("@orgao", MySqlDbType.Int32).Value = orgao
        tabela.Parameters.Add("@email_port", MySqlDbType.VarChar, 10).Value = email_port
        tabela.Parameters.Add("@email_ssl", MySqlDbType.Bit).Value = email_ssl
        ' The PBrasao image is re-encoded as JPEG bytes on every save, even when it is unchanged,
        ' so the stored blob is the JPEG of whatever the PictureBox holds now. An empty PictureBox
        ' stores NULL.
        Try
            With FrmEmpresa
                If IsNothing(.PBrasao.Image) Then
                    tabela.Parameters.Add("@brasao", MySqlDbType.Blob).Value = DBNull.Value
                Else
                    Dim mstream As New System.IO.MemoryStream()
                    Dim arrImage() As Byte = Nothing
                    .PBrasao.Image.Save(mstream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    arrImage = mstream.ToArray()

                    mstream = Nothing

                    tabela.Parameters.Add("@brasao", MySqlDbType.Blob).Value = arrImage
                End If
            End With

        Catch ex As Exception

        End Try

        If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

        tabela.ExecuteNonQuery()

        conn_internet.Close()

        ' Runs only after the conn_internet write has completed. _data_cancelamento is converted
        ' from String to DateTime for this call, so text that cannot be read as a date throws
        ' here, and neither write on conn takes place.
        GravarEmpresaTransparencia(codigo,
                                   cnpj,
                                   nome,
                                   endereco,
                                   numero,
                                   bairro,
                                   cep,
                                   _city_description,
                                   _uf_description,
                                   telefones,
                                   _data_cancelamento,
                                   inscricao,
                                   _emailContato,
                                   _siteContato,
                                   _siteOrgao,
                                   _diasFuncionamento,
                                   _horariosFuncionamento,
                                   sic_endereco,
                                   sic_setor,
                                   sic_telefone,
                                   sic_horario_funcionamento,
                                   _prazo_medio_atendimento)

        ' email_sic, already saved on conn_internet, also becomes the tb_mail recipient on conn.
        GravarEmailDestinatarioSic(email_sic)

    End Sub

    ''' <summary>
    ''' Treats conn's tb_empresa as a single-row table. It counts all rows, inserts when there are
    ''' none and otherwise runs an UPDATE with no WHERE, which rewrites every existing row. codigo
    ''' is written only on that first insert. codigo and _prazo_medio_atendimento arrive as strings
    ''' but are bound to Int32 parameters.
    ''' </summary>
    Public Sub GravarEmpresaTransparencia(ByVal codigo As String,
                                          ByVal cnpj As String,
                                          ByVal nome As String,
                                          ByVal endereco As String,
                                          ByVal numero As String,
                                          ByVal bairro As String,
                                          ByVal cep As String,
                                          ByVal cidade As String,
                                          ByVal uf As String,
                                          ByVal telefones As String,
                                          ByVal data_cancelamento As DateTime,
                                          ByVal inscricao As String,
                                          ByVal _emailContato As String,
                                          ByVal _siteContato As String,
                                          ByVal _siteOrgao As String,
                                          ByVal _diasFuncionamento As String,
                                          ByVal _horariosFuncionamento As String,
                                          ByVal sic_endereco As String,
                                          ByVal sic_setor As String,
                                          ByVal sic_telefone As String,
                                          ByVal sic_horario_funcionamento As String,
                                          ByVal _prazo_medio_atendimento As String)
        ' #Region "Transparencia"

        Dim tabela As New MySqlCommand("", conn)
        tabela.CommandText = "SELECT COUNT(*) FROM tb_empresa"
        tabela.Connection = conn
        If conn.State = ConnectionState.Closed Then conn.Open()
        Dim contador As Integer = tabela.ExecuteScalar
        conn.Close()

        ' With one row already present, saving codigo 2 updates that row's other fields but keeps
        ' the codigo it was first inserted with.
        If contador = 0 Then
            tabela.CommandText = "INSERT INTO tb_empresa (codigo, cpfcnpj, razaosocial, endereco, numero, bairro, cep, cidade, estado, telefone, datacancelamento, inscricaoestadual, brasao, email, contato, site, atendimentoDia, atendimentoHorario, sic_endereco, sic_setor, sic_telefone, sic_horario_funcionamento, sic_prazo_medio_atendimento) VALUES (@codigo, @cpfcnpj, @razaosocial, @endereco, @numero, @bairro, @cep, @cidade, @estado, @telefone, @datacancelamento, @inscricaoestadual, @brasao, @email, @contato, @site, @atendimentoDia, @atendimentoHorario, @sic_endereco, @sic_setor, @sic_telefone, @sic_horario_funcionamento, @sic_prazo_medio_atendimento)"
            tabela.Parameters.Add("@codigo", MySqlDbType.Int32).Value = codigo
        Else
            tabela.CommandText = "UPDATE tb_empresa SET cpfcnpj=@cpfcnpj, razaosocial=@razaosocial, endereco=@endereco, numero=@numero, bairro=@bairro, cep=@cep, cidade=@cidade, estado=@estado, telefone=@telefone, datacancelamento=@datacancelamento, inscricaoestadual=@inscricaoestadual, brasao=@brasao, email=@email, contato=@contato, site=@site, atendimentoDia=@atendimentoDia, atendimentoHorario=@atendimentoHorario, sic_endereco=@sic_endereco, sic_setor=@sic_setor, sic_telefone=@sic_telefone, sic_horario_funcionamento=@sic_horario_funcionamento, sic_prazo_medio_atendimento=@sic_prazo_medio_atendimento"

        End If
        ' Unlike the conn_internet save, cidade and estado here receive the text descriptions
        ' rather than the numeric ids, and estado is declared with size 2.
        tabela.Parameters.Add("@cpfcnpj", MySqlDbType.VarChar, 20).Value = cnpj
        tabela.Parameters.Add("@razaosocial", MySqlDbType.VarChar, 255).Value = nome
        tabela.Parameters.Add("@endereco", MySqlDbType.VarChar, 255).Value = endereco
        tabela.Parameters.Add("@numero", MySqlDbType.VarChar, 10).Value = numero
        tabela.Parameters.Add("@bairro", MySqlDbType.VarChar, 100).Value = bairro
        tabela.Parameters.Add("@cep", MySqlDbType.VarChar, 10).Value = cep
        tabela.Parameters.Add("@cidade", MySqlDbType.VarChar, 150).Value = cidade
        tabela.Parameters.Add("@estado", MySqlDbType.VarChar, 2).Value = uf
        tabela.Parameters.Add("@telefone", MySqlDbType.VarChar, 20).Value = telefones
        tabela.Parameters.Add("@datacancelamento", MySqlDbType.Date).Value = data_cancelamento
        tabela.Parameters.Add("@inscricaoestadual", MySqlDbType.VarChar, 20).Value = inscricao

        ' Uses the same JPEG encoding as Gravar, read again from the form, so both databases get
        ' the image as it stands at save time.
        Try
            With FrmEmpresa
                If IsNothing(.PBrasao.Image) Then
                    tabela.Parameters.Add("@brasao", MySqlDbType.Blob).Value = DBNull.Value
                Else
                    Dim mstream As New System.IO.MemoryStream()
                    Dim arrImage() As Byte = Nothing
                    .PBrasao.Image.Save(mstream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    arrImage = mstream.ToArray()

                    mstream = Nothing

                    tabela.Parameters.Add("@brasao", MySqlDbType.Blob).Value = arrImage
                End If
            End With

        Catch ex As Exception

        End Try

        ' _siteContato fills contato and _siteOrgao fills site. Carregar reads them back into
        ' siteContatoTextBox and siteOrgaoTextBox in the same pairing.
        tabela.Parameters.Add("@email", MySqlDbType.VarChar, 150).Value = _emailContato
        tabela.Parameters.Add("@contato", MySqlDbType.VarChar, 255).Value = _siteContato
        tabela.Parameters.Add("@site", MySqlDbType.VarChar, 255).Value = _siteOrgao
        tabela.Parameters.Add("@atendimentoDia", MySqlDbType.VarChar, 150).Value = _diasFuncionamento
        tabela.Parameters.Add("@atendimentoHorario", MySqlDbType.VarChar, 150).Value = _horariosFuncionamento

        tabela.Parameters.Add("@sic_endereco", MySqlDbType.VarChar, 255).Value = sic_endereco
        tabela.Parameters.Add("@sic_setor", MySqlDbType.VarChar, 200).Value = sic_setor
        tabela.Parameters.Add("@sic_telefone", MySqlDbType.VarChar, 30).Value = sic_telefone
        tabela.Parameters.Add("@sic_horario_funcionamento", MySqlDbType.VarChar, 150).Value = sic_horario_funcionamento
        tabela.Parameters.Add("@sic_prazo_medio_atendimento", MySqlDbType.Int32).Value = _prazo_medio_atendimento

        If conn.State = ConnectionState.Closed Then conn.Open()

        tabela.ExecuteNonQuery()

        conn.Close()

        ' End Region

    End Sub

    ''' <summary>
    ''' The UPDATE has no WHERE, so every tb_mail row gets the same destinatario. If tb_mail is
    ''' empty, nothing is inserted and the address is stored nowhere on conn. Errors are not caught
    ''' and reach Gravar's caller.
    ''' </summary>
    Public Sub GravarEmailDestinatarioSic(ByVal _destinatario As String)

        ' Esta rotina é responsável por gravar o email que é destinatário das mensagens
        ' oriundas do portal da transparência

        Dim comando As New MySqlCommand("", conn)
        comando.CommandText = "UPDATE tb_mail SET destinatario=@destinatario"
        comando.Parameters.Add("@destinatario", MySqlDbType.VarChar, 100).Value = _destinatario

        If conn.State = ConnectionState.Closed Then conn.Open()
        comando.ExecuteNonQuery()
        conn.Close()


    End Sub

    ' Carregar registro para alterar
    Public Sub Carregar(ByVal exercicio_corrente As Integer)
        ' Fills FrmEmpresa from the conn_internet row with this exercicio_corrente, then from the
        ' single transparency row on conn. LIMPAR runs first, so no field keeps a value from the
        ' previous record. Only exercicio_corrente filters the first query, so if several codigo
        ' values share it, the first row returned is shown. A missing row makes Rows(0) throw
        ' after the form is already cleared.
        LIMPAR()
        Dim dataSet As New DataSet
        Dim dataAdapter As New MySqlDataAdapter("SELECT * FROM tb_empresa WHERE exercicio_corrente = @exercicio_corrente", conn_internet)
        dataAdapter.SelectCommand.Parameters.Add("@exercicio_corrente", MySqlDbType.Int32).Value = exercicio_corrente
        dataAdapter.Fill(dataSet)
        Dim dataRow As DataRow = dataSet.Tables(0).Rows(0)

        With FrmEmpresa
            .TxtCodigo.Text = dataRow.Item("codigo").ToString
            .txtNovoCodigo.Text = dataRow.Item("novo_codigo").ToString
            .TxtNome.Text = dataRow.Item("nome").ToString
            .txtEndereco.Text = dataRow.Item("endereco").ToString
            .TxtNumero.Text = dataRow.Item("numero").ToString
            .TxtComplemento.Text = dataRow.Item("complemento").ToString
            .TxtBairro.Text = dataRow.Item("bairro").ToString
            ' The stored ids are assigned as SelectedValue. CmbCidade can only select its id if
            ' its current list already holds that state's cities.
            .CmbUf.SelectedValue = dataRow.Item("uf").ToString
            .CmbCidade.SelectedValue = dataRow.Item("cidade").ToString
            .TxtCep.Text = dataRow.Item("cep").ToString
            .TxtTelefones.Text = dataRow.Item("telefones").ToString
            .TxtCnpj.Text = dataRow.Item("cnpj").ToString
            .TxtInscricao.Text = dataRow.Item("inscricao").ToString
            .TxtExercicio_Corrente.Text = dataRow.Item("exercicio_corrente").ToString
            .TxtPrefeito.Text = dataRow.Item("prefeito").ToString
            .TxtDocto_Prefeito.Text = dataRow.Item("Docto_Prefeito").ToString
            .TxtVice_Prefeito.Text = dataRow.Item("Vice_Prefeito").ToString
            .TxtDocto_Vice.Text = dataRow.Item("Docto_Vice").ToString
            .TxtResp_Setor.Text = dataRow.Item("resp_setor").ToString
            .TxtCargo_Resp.Text = dataRow.Item("Cargo_Resp").ToString
            .TxtResp_Juridico.Text = dataRow.Item("resp_juridico").ToString
            .TxtDocto_Juridico.Text = dataRow.Item("docto_juridico").ToString
            .TxtResp_Juridico1.Text = dataRow.Item("resp_juridico1").ToString
            .TxtDocto_Juridico1.Text = dataRow.Item("docto_juridico1").ToString
            .txtEmailSIC.Text = dataRow.Item("email_sic").ToString
            .txtSenhaSIC.Text = dataRow.Item("senha_mailsic").ToString
            .smtpTextBox.Text = dataRow.Item("smtp").ToString
            .emailPortTextBox.Text = dataRow.Item("email_port").ToString

            ' A NULL value means unchecked. Otherwise the value is converted through its text, so
            ' "1" or "True" checks the box and "0" or "False" clears it.
            If IsDBNull(dataRow.Item("email_ssl")) Then
                .emailSSLChecBox.Checked = False
            Else
                .emailSSLChecBox.Checked = CBool(dataRow.Item("email_ssl").ToString)
            End If

            'Tratamento para Orgao
            If dataRow.Item("orgao").ToString = 1 Then 'Prefeitura
                ' orgao 1 checks Prefeitura and 2 checks Câmara. Any other value leaves the radio
                ' buttons as LIMPAR set them, with Prefeitura checked.
                .prefeituraRadioButton.Checked = True
            ElseIf dataRow.Item("orgao").ToString = 2 Then 'Câmara
                .camaraRadioButton.Checked = True
            Else                            'Indefinido
            End If

            If IsDBNull(dataRow.Item("brasao")) Then
                .PBrasao.Image = Nothing
            Else
                Dim imagem As Byte() = CType(dataRow.Item("brasao"), Byte())
                ' The MemoryStream is left open because Image.FromStream needs its source stream
                ' for as long as the image lives. LIMPAR disposes the image on the next load.
                Dim Memstr As System.IO.MemoryStream
                Memstr = New System.IO.MemoryStream(imagem)
                Dim image As Image = Image.FromStream(Memstr)
                .PBrasao.SizeMode = PictureBoxSizeMode.StretchImage
                .PBrasao.Image = image
            End If
        End With


        ' #Region "Transparencia"

        Dim dataSet2 As New DataSet
        ' LIMIT 1 with no filter or order reads whichever transparency row conn returns,
        ' independent of the exercicio just loaded. If that table is empty, Rows(0) throws after
        ' the first half of the form is already filled.
        Dim dataAdapter2 As New MySqlDataAdapter("SELECT datacancelamento, email, contato, site, atendimentoDia, atendimentoHorario, sic_endereco, sic_setor, sic_telefone, sic_horario_funcionamento, sic_prazo_medio_atendimento FROM tb_empresa LIMIT 1", conn)
        dataAdapter2.Fill(dataSet2)
        Dim dataRow2 As DataRow = dataSet2.Tables(0).Rows(0)


        ' 22/10 - 2.0 - Tratar quando as informacoesm não estao preechidas
        With FrmEmpresa

            ' 2.0 - SIC
            If IsDBNull(dataRow2.Item("sic_endereco")) Then
                ' LIMPAR does not reset any of these transparency and SIC controls, so this block
                ' is what overwrites them; each one is cleared when its column is NULL.
                .txtEnderecoSIC.Clear()
            Else
                .txtEnderecoSIC.Text = dataRow2.Item("sic_endereco").ToString
            End If

            If IsDBNull(dataRow2.Item("sic_setor")) Then
                .txtSetorSIC.Clear()
            Else
                .txtSetorSIC.Text = dataRow2.Item("sic_setor").ToString
            End If

            If IsDBNull(dataRow2.Item("sic_telefone")) Then
                .txtTelefoneSIC.Clear()
            Else
                .txtTelefoneSIC.Text = dataRow2.Item("sic_telefone").ToString
            End If

            If IsDBNull(dataRow2.Item("sic_horario_funcionamento")) Then
                .txtHorarioSIC.Clear()
            Else
                .txtHorarioSIC.Text = dataRow2.Item("sic_horario_funcionamento").ToString
            End If

            If IsDBNull(dataRow2.Item("sic_prazo_medio_atendimento")) Then
                .prazoMedioAtendimentoTextBox.Clear()
            Else
                .prazoMedioAtendimentoTextBox.Text = dataRow2.Item("sic_prazo_medio_atendimento").ToString
            End If

            If IsDBNull(dataRow2.Item("email")) Then
                .emailContatoTextBox.Clear()
            Else
                .emailContatoTextBox.Text = dataRow2.Item("email").ToString
            End If

            If IsDBNull(dataRow2.Item("contato")) Then
                .siteContatoTextBox.Clear()
            Else
                .siteContatoTextBox.Text = dataRow2.Item("contato").ToString
            End If

            If IsDBNull(dataRow2.Item("site")) Then
                .siteOrgaoTextBox.Clear()
            Else
                .siteOrgaoTextBox.Text = dataRow2.Item("site").ToString
            End If

            If IsDBNull(dataRow2.Item("atendimentoDia")) Then
                .diasFuncionamentoTextBox.Clear()
            Else
                .diasFuncionamentoTextBox.Text = dataRow2.Item("atendimentoDia").ToString
            End If

            If IsDBNull(dataRow2.Item("atendimentoHorario")) Then
                .horariosFuncionamentoTextBox.Clear()
            Else
                .horariosFuncionamentoTextBox.Text = dataRow2.Item("atendimentoHorario").ToString
            End If

            If IsDBNull(dataRow2.Item("datacancelamento")) Then
                .dataCancelamentoTextBox.Clear()
            Else
                ' Only the date part is shown, using the dd/MM/yyyy pattern.
                .dataCancelamentoTextBox.Text = CDate(dataRow2.Item("datacancelamento")).ToString("dd/MM/yyyy")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Resets the controls backed by conn_internet to a blank record: text is cleared, both combos
    ''' are deselected, Prefeitura becomes the default orgao and SSL is unchecked. The transparency
    ''' and SIC controls are left as they are, because Carregar rewrites them.
    ''' </summary>
    Public Sub LIMPAR()
        With FrmEmpresa
            .TxtCodigo.Clear()
            .txtNovoCodigo.Clear()
            .TxtNome.Clear()
            .txtEndereco.Clear()
            .TxtNumero.Clear()
            .TxtComplemento.Clear()
            .TxtBairro.Clear()
            ' SelectedIndex -1 drops only the selection and leaves both combos' item lists bound.
            .CmbUf.SelectedIndex = -1
            .CmbCidade.SelectedIndex = -1
            .TxtCep.Clear()
            .TxtTelefones.Clear()
            .TxtCnpj.Clear()
            .TxtInscricao.Clear()
            .TxtExercicio_Corrente.Clear()
            .TxtPrefeito.Clear()
            .TxtDocto_Prefeito.Clear()
            .TxtVice_Prefeito.Clear()
            .TxtDocto_Vice.Clear()
            .TxtResp_Setor.Clear()
            .TxtCargo_Resp.Clear()
            .TxtResp_Juridico.Clear()
            .TxtDocto_Juridico.Clear()
            .TxtResp_Juridico1.Clear()
            .TxtDocto_Juridico1.Clear()
            .prefeituraRadioButton.Checked = True
            .txtEmailSIC.Clear()
            .txtSenhaSIC.Clear()
            .smtpTextBox.Clear()
            .emailPortTextBox.Clear()
            .emailSSLChecBox.Checked = False
        End With

        ' The PictureBox is emptied before the bitmap is disposed, so the control never holds a
        ' disposed image when it repaints.
        Dim brasao As Bitmap = FrmEmpresa.PBrasao.Image
        FrmEmpresa.PBrasao.Image = Nothing

        If Not brasao Is Nothing Then  'Libera a memória gastar pela imagem
            brasao.Dispose()
            brasao = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Fills grid with tb_empresa rows chosen by parametro. Empty text lists every row by codigo.
    ''' Otherwise parametro1 picks an exact codigo match or a name substring search; for example,
    ''' parametro "ab" with parametro1 "False" binds "%ab%". Load errors show a message box, and
    ''' binding errors are rethrown with an "ERRO: " prefix.
    ''' </summary>
    Public Sub AlimentaGrid(ByVal grid As DataGridView, ByVal parametro As String, ByVal parametro1 As String)
        Try

            Dim dataSet As New DataSet
            Dim sSql As String
            Dim comando As MySqlCommand

            'Definição da SQL de acordo com o parâmetro utilizado
            If parametro = "" Then
                sSql = "SELECT * FROM tb_empresa ORDER BY codigo"
            ElseIf parametro1 Then
                sSql = "SELECT * FROM tb_empresa WHERE codigo = @codigo ORDER BY codigo"
            Else
                sSql = "SELECT * FROM tb_empresa WHERE nome LIKE @nome ORDER BY nome"
            End If

            'Carregamento do comando Schema
            comando = New MySqlCommand(sSql, conn_internet)

            Try

                If conn_internet.State = ConnectionState.Closed Then conn_internet.Open()

                'Inclusão dos parâmetros para a execução da SQL
                If parametro <> "" Then
                    If parametro1 Then
                        ' parametro goes as text to an Int32 parameter, and the codigo match is
                        ' exact, unlike the wildcard nome branch.
                        comando.Parameters.Add("codigo", MySqlDbType.Int32).Value = parametro
                    Else
                        comando.Parameters.Add("nome", MySqlDbType.VarChar).Value = "%" & parametro & "%"
                    End If
                End If

                'Carregamento do dataadapter
                Dim dataAdapter As New MySqlDataAdapter(comando)
                dataSet.EnforceConstraints = False

                'Preenchimento do dataSet
                dataAdapter.Fill(dataSet)

            Catch oleError As OleDb.OleDbException
                Throw New System.Exception("Erro BD : " & oleError.Message)
            Catch ex As System.Exception
                MsgBox(ex.Message)
            Finally
                ' Finally closes the connection and disposes the command whether Fill succeeded or
                ' not. A failed Fill leaves dataSet without tables, so Tables(0) below throws and
                ' the outer Catch rethrows it.
                conn_internet.Close()
                comando.Dispose()
            End Try

            grid.DataSource = dataSet
            grid.DataMember = dataSet.Tables(0).ToString
            ' Columns are addressed by position because the query uses SELECT *, so their meaning
            ' follows tb_empresa's column order. A table with fewer than 20 columns makes the
            ' Columns(19) line throw.
            grid.Columns(0).Width = 50
            grid.Columns(1).Width = 50
            grid.Columns(2).Width = 470
            grid.Columns(19).Visible = False

        Catch ex As System.Exception
            Throw New System.Exception("ERRO: " & ex.Message)
        End Try
    End Sub

End Class
