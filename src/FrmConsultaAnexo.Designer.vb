<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsultaAnexo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConsultaAnexo))
        Me.btCancelar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.btConsultar = New System.Windows.Forms.ToolStripButton()
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.txtExercicio = New System.Windows.Forms.TextBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.lblExercicio = New System.Windows.Forms.Label()
        Me.DtGrid = New System.Windows.Forms.DataGridView()
        Me.Imagem = New System.Windows.Forms.DataGridViewImageColumn()
        Me.exercicio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.data = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numero = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descricao = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tipo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.link_arquivo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTipo = New System.Windows.Forms.Label()
        Me.cmbTipo = New System.Windows.Forms.ComboBox()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.txtNumero = New System.Windows.Forms.TextBox()
        Me.lblNumero = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolBotoes.SuspendLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btCancelar
        '
        Me.btCancelar.Image = My.Resources.Resources.clear__4_
        Me.btCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(64, 22)
        Me.btCancelar.Text = "Limpar"
        '
        'btImprimir
        '
        Me.btImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btImprimir.Image = My.Resources.Resources.imprimir
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(23, 22)
        Me.btImprimir.Text = "btImprime"
        Me.btImprimir.Visible = False
        '
        'btConsultar
        '
        Me.btConsultar.Image = My.Resources.Resources.button_ok
        Me.btConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConsultar.Name = "btConsultar"
        Me.btConsultar.Size = New System.Drawing.Size(77, 22)
        Me.btConsultar.Text = "Pesquisar"
        '
        'ToolBotoes
        '
        Me.ToolBotoes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConsultar, Me.btImprimir, Me.ToolStripSeparator1, Me.btCancelar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(723, 25)
        Me.ToolBotoes.TabIndex = 266
        Me.ToolBotoes.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = ""
        Me.DataGridViewImageColumn1.Image = My.Resources.Resources.trash
        Me.DataGridViewImageColumn1.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.Width = 25
        '
        'txtExercicio
        '
        Me.txtExercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExercicio.Location = New System.Drawing.Point(449, 28)
        Me.txtExercicio.MaxLength = 4
        Me.txtExercicio.Name = "txtExercicio"
        Me.txtExercicio.Size = New System.Drawing.Size(65, 23)
        Me.txtExercicio.TabIndex = 265
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(517, 13)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(31, 15)
        Me.lblData.TabIndex = 264
        Me.lblData.Text = "Data"
        '
        'lblExercicio
        '
        Me.lblExercicio.AutoSize = True
        Me.lblExercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExercicio.Location = New System.Drawing.Point(445, 13)
        Me.lblExercicio.Name = "lblExercicio"
        Me.lblExercicio.Size = New System.Drawing.Size(53, 15)
        Me.lblExercicio.TabIndex = 262
        Me.lblExercicio.Text = "Exercício"
        '
        'DtGrid
        '
        Me.DtGrid.AllowUserToAddRows = False
        Me.DtGrid.AllowUserToDeleteRows = False
        Me.DtGrid.AllowUserToResizeColumns = False
        Me.DtGrid.AllowUserToResizeRows = False
        Me.DtGrid.BackgroundColor = System.Drawing.Color.White
        Me.DtGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DtGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Imagem, Me.exercicio, Me.data, Me.numero, Me.descricao, Me.tipo, Me.link_arquivo})
        Me.DtGrid.GridColor = System.Drawing.Color.White
        Me.DtGrid.Location = New System.Drawing.Point(11, 57)
        Me.DtGrid.MultiSelect = False
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DtGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DtGrid.RowHeadersVisible = False
        Me.DtGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.GradientInactiveCaption
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.DtGrid.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DtGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtGrid.Size = New System.Drawing.Size(701, 217)
        Me.DtGrid.TabIndex = 261
        '
        'Imagem
        '
        Me.Imagem.HeaderText = ""
        Me.Imagem.Image = My.Resources.Resources.trash
        Me.Imagem.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Stretch
        Me.Imagem.Name = "Imagem"
        Me.Imagem.ReadOnly = True
        Me.Imagem.Width = 25
        '
        'exercicio
        '
        Me.exercicio.HeaderText = "Exercício"
        Me.exercicio.Name = "exercicio"
        Me.exercicio.ReadOnly = True
        Me.exercicio.Width = 80
        '
        'data
        '
        Me.data.HeaderText = "Data"
        Me.data.MaxInputLength = 10
        Me.data.Name = "data"
        Me.data.ReadOnly = True
        Me.data.Width = 75
        '
        'numero
        '
        Me.numero.HeaderText = "Número"
        Me.numero.MaxInputLength = 255
        Me.numero.Name = "numero"
        Me.numero.ReadOnly = True
        '
        'descricao
        '
        Me.descricao.HeaderText = "Descrição"
        Me.descricao.Name = "descricao"
        Me.descricao.ReadOnly = True
        Me.descricao.Width = 250
        '
        'tipo
        '
        Me.tipo.HeaderText = "Tipo"
        Me.tipo.Name = "tipo"
        Me.tipo.ReadOnly = True
        Me.tipo.Width = 200
        '
        'link_arquivo
        '
        Me.link_arquivo.HeaderText = "Link do Arquivo"
        Me.link_arquivo.Name = "link_arquivo"
        Me.link_arquivo.ReadOnly = True
        Me.link_arquivo.Width = 500
        '
        'lblTipo
        '
        Me.lblTipo.AutoSize = True
        Me.lblTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipo.Location = New System.Drawing.Point(8, 12)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 15)
        Me.lblTipo.TabIndex = 260
        Me.lblTipo.Text = "Tipo"
        '
        'cmbTipo
        '
        Me.cmbTipo.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipo.FormattingEnabled = True
        Me.cmbTipo.Items.AddRange(New Object() {"PTR - Portarias", "LEI - Leis", "DCT - Decretos", "LCT - Licitações", "CTT - Contratos", "CVN - Convênios"})
        Me.cmbTipo.Location = New System.Drawing.Point(11, 28)
        Me.cmbTipo.Name = "cmbTipo"
        Me.cmbTipo.Size = New System.Drawing.Size(431, 23)
        Me.cmbTipo.TabIndex = 259
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(520, 28)
        Me.txtData.MaxLength = 10
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(83, 23)
        Me.txtData.TabIndex = 267
        '
        'txtNumero
        '
        Me.txtNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumero.Location = New System.Drawing.Point(609, 28)
        Me.txtNumero.MaxLength = 30
        Me.txtNumero.Name = "txtNumero"
        Me.txtNumero.Size = New System.Drawing.Size(103, 23)
        Me.txtNumero.TabIndex = 268
        '
        'lblNumero
        '
        Me.lblNumero.AutoSize = True
        Me.lblNumero.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumero.Location = New System.Drawing.Point(606, 12)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(51, 15)
        Me.lblNumero.TabIndex = 269
        Me.lblNumero.Text = "Número"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTipo)
        Me.Panel1.Controls.Add(Me.lblNumero)
        Me.Panel1.Controls.Add(Me.cmbTipo)
        Me.Panel1.Controls.Add(Me.txtNumero)
        Me.Panel1.Controls.Add(Me.DtGrid)
        Me.Panel1.Controls.Add(Me.txtData)
        Me.Panel1.Controls.Add(Me.lblExercicio)
        Me.Panel1.Controls.Add(Me.lblData)
        Me.Panel1.Controls.Add(Me.txtExercicio)
        Me.Panel1.Location = New System.Drawing.Point(0, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(724, 284)
        Me.Panel1.TabIndex = 270
        '
        'FrmConsultaAnexo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 307)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBotoes)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmConsultaAnexo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta Anexo"
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents btConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents txtExercicio As System.Windows.Forms.TextBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents lblExercicio As System.Windows.Forms.Label
    Friend WithEvents DtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents lblTipo As System.Windows.Forms.Label
    Friend WithEvents cmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents txtNumero As System.Windows.Forms.TextBox
    Friend WithEvents lblNumero As System.Windows.Forms.Label
    Friend WithEvents Imagem As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents exercicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents numero As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descricao As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents link_arquivo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
