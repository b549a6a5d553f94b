<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenu
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SicToolStrip = New System.Windows.Forms.ToolStrip()
        Me.PendentesToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.emAnaliseToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.RespondidosToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DtGrid = New System.Windows.Forms.DataGridView()
        Me.ColImagem = New System.Windows.Forms.DataGridViewImageColumn()
        Me.ColDataHora = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColNome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColAssunto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColEmail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTelefones = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTipoResposta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColDuvidas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.orgaoToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.usuarioToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.versaoToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dataLiberacaoToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SicToolStrip.SuspendLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'SicToolStrip
        '
        Me.SicToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PendentesToolStripButton, Me.emAnaliseToolStripButton, Me.RespondidosToolStripButton})
        Me.SicToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.SicToolStrip.Name = "SicToolStrip"
        Me.SicToolStrip.Size = New System.Drawing.Size(1000, 25)
        Me.SicToolStrip.TabIndex = 1
        '
        'PendentesToolStripButton
        '
        Me.PendentesToolStripButton.Name = "PendentesToolStripButton"
        Me.PendentesToolStripButton.Text = "Pendentes"
        '
        'emAnaliseToolStripButton
        '
        Me.emAnaliseToolStripButton.Name = "emAnaliseToolStripButton"
        Me.emAnaliseToolStripButton.Text = "Em Análise"
        '
        'RespondidosToolStripButton
        '
        Me.RespondidosToolStripButton.Name = "RespondidosToolStripButton"
        Me.RespondidosToolStripButton.Text = "Atendidos"
        '
        'DtGrid
        '
        Me.DtGrid.AllowUserToAddRows = False
        Me.DtGrid.AllowUserToDeleteRows = False
        Me.DtGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColImagem, Me.ColDataHora, Me.ColNome, Me.ColAssunto, Me.ColEmail, Me.ColTelefones, Me.ColTipoResposta, Me.ColDuvidas, Me.ColId})
        Me.DtGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.ReadOnly = True
        Me.DtGrid.RowHeadersVisible = False
        Me.DtGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtGrid.Size = New System.Drawing.Size(1000, 220)
        Me.DtGrid.TabIndex = 2
        '
        'ColImagem
        '
        Me.ColImagem.HeaderText = ""
        Me.ColImagem.Name = "ColImagem"
        Me.ColImagem.Width = 24
        '
        'ColDataHora
        '
        Me.ColDataHora.HeaderText = "Data/Hora"
        Me.ColDataHora.Name = "ColDataHora"
        '
        'ColNome
        '
        Me.ColNome.HeaderText = "Nome"
        Me.ColNome.Name = "ColNome"
        '
        'ColAssunto
        '
        Me.ColAssunto.HeaderText = "Assunto"
        Me.ColAssunto.Name = "ColAssunto"
        '
        'ColEmail
        '
        Me.ColEmail.HeaderText = "E-mail"
        Me.ColEmail.Name = "ColEmail"
        '
        'ColTelefones
        '
        Me.ColTelefones.HeaderText = "Telefones"
        Me.ColTelefones.Name = "ColTelefones"
        '
        'ColTipoResposta
        '
        Me.ColTipoResposta.HeaderText = "Resposta por"
        Me.ColTipoResposta.Name = "ColTipoResposta"
        '
        'ColDuvidas
        '
        Me.ColDuvidas.HeaderText = "Dúvidas"
        Me.ColDuvidas.Name = "ColDuvidas"
        '
        'ColId
        '
        Me.ColId.HeaderText = "Id"
        Me.ColId.Name = "ColId"
        Me.ColId.Visible = False
        '
        'MenuStatusStrip
        '
        Me.MenuStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.orgaoToolStripLabel, Me.usuarioToolStripLabel, Me.versaoToolStripLabel, Me.dataLiberacaoToolStripLabel})
        Me.MenuStatusStrip.Name = "MenuStatusStrip"
        Me.MenuStatusStrip.Size = New System.Drawing.Size(1000, 22)
        Me.MenuStatusStrip.TabIndex = 3
        '
        'orgaoToolStripLabel
        '
        Me.orgaoToolStripLabel.Name = "orgaoToolStripLabel"
        Me.orgaoToolStripLabel.Spring = True
        '
        'usuarioToolStripLabel
        '
        Me.usuarioToolStripLabel.Name = "usuarioToolStripLabel"
        '
        'versaoToolStripLabel
        '
        Me.versaoToolStripLabel.Name = "versaoToolStripLabel"
        '
        'dataLiberacaoToolStripLabel
        '
        Me.dataLiberacaoToolStripLabel.Name = "dataLiberacaoToolStripLabel"
        '
        'FrmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 650)
        Me.Controls.Add(Me.DtGrid)
        Me.Controls.Add(Me.SicToolStrip)
        Me.Controls.Add(Me.MenuStatusStrip)
        Me.IsMdiContainer = True
        Me.Name = "FrmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Administrativo Web"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SicToolStrip.ResumeLayout(False)
        Me.SicToolStrip.PerformLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStatusStrip.ResumeLayout(False)
        Me.MenuStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SicToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents PendentesToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents emAnaliseToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RespondidosToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ColImagem As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents ColDataHora As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColNome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColAssunto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColEmail As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTelefones As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColTipoResposta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColDuvidas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents orgaoToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents usuarioToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents versaoToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dataLiberacaoToolStripLabel As System.Windows.Forms.ToolStripStatusLabel
End Class
