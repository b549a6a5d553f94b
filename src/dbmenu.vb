' Lists the enquiries in tb_informacoes on FrmMenu's grid, split by the respondido column into
' three lists: pending (any value but A or E, NULL included), A and E. It also keeps three toolbar
' counters in step with the database. Each loader reads the whole table through the shared
' connection conn, filters the rows in code and tags the grid with the list it now holds. It
' refreshes counters after its Try block, so they update even when loading fails. The rest of the
' class lays out FrmUpload, fills the status bar and opens the other forms, several as MDI
' children of FrmMenu.
Imports MySql.Data.MySqlClient
Public Class dbMenu
    Public objMenu As FrmMenu
    ''' <summary>
    ''' Holds "0" or "1" as text. Every loader resets it to "0", and only the pending loader sets
    ''' "1", once it finds a row to show.
    ''' </summary>
    Public _STATUS As String

    ''' <summary>
    ''' Fills the pending list. Rows whose respondido is A or E are skipped in the loop. Coalesce
    ''' turns NULL into an empty string, and that row is kept. For statuses A, E, '' and X, only ''
    ''' and X are listed. All three counters are refreshed afterwards, while the other two loaders
    ''' refresh only their own.
    ''' </summary>
    Sub SIC_AlimentaGrid(ByVal grid As System.Windows.Forms.DataGridView)
        Try
            _STATUS = 0
            grid.Rows.Clear()
            ' The grid keeps which list it shows, for FrmMenu's double-click.
            grid.Tag = "P"
            Dim Dados As New DataSet
            Dim da As New MySqlDataAdapter("SELECT data_hora_enviado, assunto, nome, email, telefones, tiporesposta, duvidas, coalesce(respondido,'') as respondido, id FROM tb_informacoes", conn)
            da.Fill(Dados)
            grid.Rows.Clear()
            For Each dr As DataRow In Dados.Tables(0).Rows
                If dr.Item("respondido").ToString <> "A" And dr.Item("respondido").ToString <> "E" Then
                    _STATUS = 1
                    ' Rows always go to FrmMenu.DtGrid, not to the grid argument, while the clears
                    ' and Tag above act on the argument. The two line up only when DtGrid is the
                    ' grid passed in.
                    SIC_AdicionarGrid(dr.Item("data_hora_enviado").ToString, dr.Item("nome").ToString, dr.Item("assunto").ToString, dr.Item("email").ToString, dr.Item("telefones").ToString, dr.Item("tiporesposta").ToString, dr.Item("duvidas").ToString, dr.Item("id").ToString)
                    ZebrarGrid(grid)
                End If
            Next dr
        Catch ex As Exception
            MessageBox.Show("ERRO AO ALIMENTAR O GRID!" + vbCrLf + vbCrLf + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' These calls sit outside the Try, so a failed load still refreshes the counters. Each
        ' counter runs its own query and shows its own message when it fails.
        VerificaPendentes()
        VerificaEmAnalise()
        VerificaAtendidos()
    End Sub

    ''' <summary>
    ''' Fills the A list. Here respondido is not coalesced, but a NULL reads back as DBNull, whose
    ''' ToString is empty, so those rows fail the = "A" test either way.
    ''' </summary>
    Sub SIC_AlimentaGridRespondido(ByVal grid As System.Windows.Forms.DataGridView)
        Try
            _STATUS = 0
            grid.Rows.Clear()
            grid.Tag = "A"
            Dim Dados As New DataSet
            Dim da As New MySqlDataAdapter("SELECT data_hora_enviado, assunto, nome, email, telefones, tiporesposta, duvidas, respondido, id FROM tb_informacoes", conn)
            da.Fill(Dados)
            grid.Rows.Clear()
            For Each dr As DataRow In Dados.Tables(0).Rows
                If dr.Item("respondido").ToString = "A" Then
                    SIC_AdicionarGrid(dr.Item("data_hora_enviado").ToString, dr.Item("nome").ToString, dr.Item("assunto").ToString, dr.Item("email").ToString, dr.Item("telefones").ToString, dr.Item("tiporesposta").ToString, dr.Item("duvidas").ToString, dr.Item("id").ToString)
                    ZebrarGrid(grid)
                End If
            Next dr
        Catch ex As Exception
            MessageBox.Show("ERROR!" + vbCrLf + vbCrLf + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        VerificaAtendidos()
    End Sub

    ''' <summary>
    ''' Same as the A loader, but it keeps rows with respondido E and refreshes only the E counter.
    ''' </summary>
    Sub SIC_AlimentaGridEmAnalise(ByVal grid As System.Windows.Forms.DataGridView)
        Try
            _STATUS = 0
            grid.Rows.Clear()
            grid.Tag = "E"
            Dim Dados As New DataSet
            Dim da As New MySqlDataAdapter("SELECT data_hora_enviado, assunto, nome, email, telefones, tiporesposta, duvidas, respondido, id FROM tb_informacoes", conn)
            da.Fill(Dados)
            grid.Rows.Clear()
            For Each dr As DataRow In Dados.Tables(0).Rows
                If dr.Item("respondido").ToString = "E" Then
                    SIC_AdicionarGrid(dr.Item("data_hora_enviado").ToString, dr.Item("nome").ToString, dr.Item("assunto").ToString, dr.Item("email").ToString, dr.Item("telefones").ToString, dr.Item("tiporesposta").ToString, dr.Item("duvidas").ToString, dr.Item("id").ToString)
                    ZebrarGrid(grid)
                End If
            Next dr
        Catch ex As Exception
            MessageBox.Show("ERROR!" + vbCrLf + vbCrLf + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        VerificaEmAnalise()
    End Sub

    ''' <summary>
    ''' Counts pending rows in SQL rather than from the grid, so the label is current whichever list
    ''' is shown. A count of 3 gives a red flag and "(3) Pendentes"; zero gives a blue flag and no
    ''' text.
    ''' </summary>
    Sub VerificaPendentes()
        Try
            ' Counts the rows the pending grid lists: every status but A and E, NULL included.
            Dim da As New MySqlDataAdapter("SELECT COUNT(*) FROM tb_informacoes WHERE coalesce(respondido,'') NOT IN ('A', 'E')", conn)
            ' The connection is opened only if it is closed, but the Close below runs either way.
            ' A connection that was open on entry is therefore closed on return.
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            ' The count is stored as text. The > 0 test converts it back to a number, and the
            ' label uses the text as it is.
            Dim total As String = da.SelectCommand.ExecuteScalar
            conn.Close()
            If total > 0 Then
                FrmMenu.PendentesToolStripButton.Image = My.Resources.flagred
                FrmMenu.PendentesToolStripButton.Text = "(" + total + ") Pendentes"
            Else
                FrmMenu.PendentesToolStripButton.Image = My.Resources.flagblue
                FrmMenu.PendentesToolStripButton.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("ERROR!" + vbCrLf + vbCrLf + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the pending counter for status E, but only the text changes and the image is
    ''' left as it is.
    ''' </summary>
    Sub VerificaEmAnalise()
        Try
            Dim da As New MySqlDataAdapter("SELECT COUNT(*) FROM tb_informacoes WHERE coalesce(respondido,'') = 'E'", conn)
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim total As String = da.SelectCommand.ExecuteScalar
            conn.Close()
            ' With a count of zero the button shows its plain text again.
            If total > 0 Then
                FrmMenu.emAnaliseToolStripButton.Text = "(" + total + ") Em Análise"
            Else
                FrmMenu.emAnaliseToolStripButton.Text = "Em Análise"
            End If
        Catch ex As Exception
            MessageBox.Show("ERROR!" + vbCrLf + vbCrLf + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Sub VerificaAtendidos()
        Try
            Dim da As New MySqlDataAdapter("SELECT COUNT(*) FROM tb_informacoes WHERE coalesce(respondido,'') = 'A'", conn)
            If conn.State = ConnectionState.Closed Then
                conn.Open()
            End If
            Dim total As String = da.SelectCommand.ExecuteScalar
            conn.Close()
            ' As with the analysis counter, a zero count puts back the plain text.
            If total > 0 Then
                FrmMenu.RespondidosToolStripButton.Text = "(" + total + ") Atendidos"
            Else
                FrmMenu.RespondidosToolStripButton.Text = "Atendidos"
            End If
        Catch ex As Exception
            MessageBox.Show("ERROR!" + vbCrLf + vbCrLf + ex.Message, "Administrativo Web", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one row by hand: an empty image cell, then eight text cells in the order
    ''' data_hora_enviado, nome, assunto, email, telefones, tiporesposta, duvidas, id. That order
    ''' must match DtGrid's columns, which puts id in the ninth cell.
    ''' </summary>
    Sub SIC_AdicionarGrid(ByVal data_hora_enviado As String, ByVal nome As String, ByVal assunto As String, ByVal email As String, ByVal telefones As String, ByVal tiporesposta As String, ByVal duvidas As String, ByVal id As String)
        Dim row As New DataGridViewRow
        Dim imgCol As New DataGridViewImageCell
        row.Cells.Add(imgCol)

        Dim chkCol1 As New DataGridViewTextBoxCell
        chkCol1.Value = data_hora_enviado
        row.Cells.Add(chkCol1)

        Dim chkCol2 As New DataGridViewTextBoxCell
        chkCol2.Value = nome
        row.Cells.Add(chkCol2)

        Dim chkCol3 As New DataGridViewTextBoxCell
        chkCol3.Value = assunto
        row.Cells.Add(chkCol3)

        Dim chkCol4 As New DataGridViewTextBoxCell
        chkCol4.Value = email
        row.Cells.Add(chkCol4)

        Dim chkCol5 As New DataGridViewTextBoxCell
        chkCol5.Value = telefones
        row.Cells.Add(chkCol5)

        Dim chkCol6 As New DataGridViewTextBoxCell
        chkCol6.Value = tiporesposta
        row.Cells.Add(chkCol6)

        Dim chkCol7 As New DataGridViewTextBoxCell
        chkCol7.Value = duvidas
        row.Cells.Add(chkCol7)

        Dim chkCol8 As New DataGridViewTextBoxCell
        chkCol8.Value = id
        row.Cells.Add(chkCol8)

        FrmMenu.DtGrid.Rows.Add(row)
        ' DoEvents lets the form handle pending messages after each row, so the grid repaints
        ' while a long list loads and other events can run in between.
        My.Application.DoEvents()
        row = Nothing
    End Sub

    ''' <summary>
    ''' Lays out FrmUpload for a non-monthly (mensal False) or monthly upload. Every path puts
    ''' txtExercicio at (5, 134), so TipoArquivo does not change the layout. The monthly path shows
    ''' cmbMensal and lbl and hides txtExercicio1. The other path hides only cmbMensal and leaves
    ''' those two as they are.
    ''' </summary>
    Sub Exercicio(ByVal mensal As Boolean)
        With FrmUpload
            If mensal = False Then
                .cmbMensal.Visible = False
                If TipoArquivo = "PPA" Then
                    .txtExercicio.Location = New Point(5, 134)
                Else
                    .txtExercicio.Location = New Point(5, 134)
                End If
            Else
                .cmbMensal.Visible = True
                .txtExercicio1.Visible = False
                .lbl.Visible = True
                .txtExercicio.Location = New Point(5, 134)
            End If
            .txtCaminho.Focus()
        End With
    End Sub

    Sub ATIVA_PREFEITURA()
        With FrmMenu

        End With
    End Sub

    Sub ATIVA_CAMARA()
        With FrmMenu

        End With
    End Sub

    Sub ATIVA_IPREM()
        With FrmMenu

        End With
    End Sub

    ''' <summary>
    ''' Copies WkEmpresa, WkUsuario and WkLiberado.Value, plus the running assembly's version, into
    ''' the status-bar labels.
    ''' </summary>
    Sub GerenciamentoMenuBottom()
        With FrmMenu
            .orgaoToolStripLabel.Text = WkEmpresa
            .usuarioToolStripLabel.Text = WkUsuario
            .versaoToolStripLabel.Text = My.Application.Info.Version.ToString
            .dataLiberacaoToolStripLabel.Text = WkLiberado.Value
        End With
    End Sub

    ''' <summary>
    ''' Setting MdiParent requires FrmMenu to be an MDI container. Show returns at once, and the
    ''' default form instance is reused on each call.
    ''' </summary>
    Sub AbreConsultaArquivos()
        FrmConsultaArquivos.MdiParent = FrmMenu
        FrmConsultaArquivos.StartPosition = FormStartPosition.CenterScreen
        FrmConsultaArquivos.Show()
    End Sub
    Sub AbreConsulta()
        FrmConsulta.MdiParent = FrmMenu
        FrmConsulta.StartPosition = FormStartPosition.CenterScreen
        FrmConsulta.Show()
    End Sub
    Sub AbreUpload()
        FrmUpload.MdiParent = FrmMenu
        FrmUpload.StartPosition = FormStartPosition.CenterScreen
        FrmUpload.Show()
    End Sub
    Sub AbrePessoal()
        FrmPessoal.MdiParent = FrmMenu
        FrmPessoal.StartPosition = FormStartPosition.CenterScreen
        FrmPessoal.Show()
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the form closes. IsMdiContainer makes the form a container for its
    ''' own children instead of a child of FrmMenu, and the next three openers follow the same
    ''' pattern.
    ''' </summary>
    Sub AbreFileUpload()
        FrmFileUpload.IsMdiContainer = True
        FrmFileUpload.StartPosition = FormStartPosition.CenterScreen
        FrmFileUpload.ShowDialog()
    End Sub
    Sub AbreCadastroTipoArquivo()
        FrmCadastroTipoArquivo.IsMdiContainer = True
        FrmCadastroTipoArquivo.StartPosition = FormStartPosition.CenterParent
        FrmCadastroTipoArquivo.ShowDialog()
    End Sub
    Sub AbreArquivos()
        FrmArquivos.IsMdiContainer = True
        FrmArquivos.StartPosition = FormStartPosition.CenterParent
        FrmArquivos.ShowDialog()
    End Sub
    Sub AbreExecucaoOrcamentaria()
        FrmConsultarExecucaoOrcamentaria.IsMdiContainer = True
        FrmConsultarExecucaoOrcamentaria.StartPosition = FormStartPosition.CenterParent
        FrmConsultarExecucaoOrcamentaria.ShowDialog()
    End Sub
    ''' <summary>
    ''' Made an MDI container like the modal forms above, but opened with Show, so the call returns
    ''' while the form stays open.
    ''' </summary>
    Sub AbreConsultaAnexo()
        FrmConsultaAnexo.IsMdiContainer = True
        FrmConsultaAnexo.StartPosition = FormStartPosition.CenterScreen
        FrmConsultaAnexo.Show()
    End Sub
    Sub AbreConsultaPessoal()
        FrmConsultaPessoal.MdiParent = FrmMenu
        FrmConsultaPessoal.StartPosition = FormStartPosition.CenterScreen
        FrmConsultaPessoal.Show()
    End Sub
    ''' <summary>
    ''' Shown as a plain top-level form, neither an MDI child nor modal, as are the three below.
    ''' </summary>
    Sub AbreConfigWeb()
        FrmConfiguracaoWeb.StartPosition = FormStartPosition.CenterScreen
        FrmConfiguracaoWeb.Show()
    End Sub
    Sub AbreEmpresa()
        FrmEmpresa.StartPosition = FormStartPosition.CenterScreen
        FrmEmpresa.Show()
    End Sub
    Sub AbreCadUser()
        FrmCadUser.StartPosition = FormStartPosition.CenterScreen
        FrmCadUser.Show()
    End Sub
    Sub AbreChave()
        FrmLiberacaoChave.StartPosition = FormStartPosition.CenterScreen
        FrmLiberacaoChave.Show()
    End Sub
End Class
