<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConsultaArquivos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConsultaArquivos))
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.btConsultar = New System.Windows.Forms.ToolStripButton()
        Me.btImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btCancelar = New System.Windows.Forms.ToolStripButton()
        Me.tipoFiltroLabel = New System.Windows.Forms.Label()
        Me.nomeSubMenuComboBox = New System.Windows.Forms.ComboBox()
        Me.descricaoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLabel = New System.Windows.Forms.Label()
        Me.nomeSubMenuLabel = New System.Windows.Forms.Label()
        Me.tipoFiltroTextBox = New System.Windows.Forms.TextBox()
        Me.DtGrid = New System.Windows.Forms.DataGridView()
        Me.Excluir = New System.Windows.Forms.DataGridViewImageColumn()
        Me.menuDropDownList = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.codigoMenuTextBox = New System.Windows.Forms.TextBox()
        Me.ToolBotoes.SuspendLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBotoes
        '
        Me.ToolBotoes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btConsultar, Me.btImprimir, Me.ToolStripSeparator1, Me.btCancelar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(653, 25)
        Me.ToolBotoes.TabIndex = 263
        Me.ToolBotoes.Text = "ToolStrip1"
        '
        'btConsultar
        '
        Me.btConsultar.Image = My.Resources.Resources.button_ok
        Me.btConsultar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btConsultar.Name = "btConsultar"
        Me.btConsultar.Size = New System.Drawing.Size(77, 22)
        Me.btConsultar.Text = "Pesquisar"
        '
        'btImprimir
        '
        Me.btImprimir.Image = My.Resources.Resources.imprimir
        Me.btImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btImprimir.Name = "btImprimir"
        Me.btImprimir.Size = New System.Drawing.Size(73, 22)
        Me.btImprimir.Text = "Imprimir"
        Me.btImprimir.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btCancelar
        '
        Me.btCancelar.Image = My.Resources.Resources.clear__4_
        Me.btCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btCancelar.Name = "btCancelar"
        Me.btCancelar.Size = New System.Drawing.Size(64, 22)
        Me.btCancelar.Text = "Limpar"
        '
        'tipoFiltroLabel
        '
        Me.tipoFiltroLabel.AutoSize = True
        Me.tipoFiltroLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoFiltroLabel.Location = New System.Drawing.Point(9, 88)
        Me.tipoFiltroLabel.Name = "tipoFiltroLabel"
        Me.tipoFiltroLabel.Size = New System.Drawing.Size(31, 15)
        Me.tipoFiltroLabel.TabIndex = 261
        Me.tipoFiltroLabel.Text = "Tipo"
        '
        'nomeSubMenuComboBox
        '
        Me.nomeSubMenuComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.nomeSubMenuComboBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeSubMenuComboBox.FormattingEnabled = True
        Me.nomeSubMenuComboBox.Location = New System.Drawing.Point(329, 61)
        Me.nomeSubMenuComboBox.Name = "nomeSubMenuComboBox"
        Me.nomeSubMenuComboBox.Size = New System.Drawing.Size(311, 23)
        Me.nomeSubMenuComboBox.TabIndex = 260
        '
        'descricaoTextBox
        '
        Me.descricaoTextBox.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoTextBox.Location = New System.Drawing.Point(89, 104)
        Me.descricaoTextBox.Name = "descricaoTextBox"
        Me.descricaoTextBox.Size = New System.Drawing.Size(551, 23)
        Me.descricaoTextBox.TabIndex = 264
        '
        'descricaoLabel
        '
        Me.descricaoLabel.AutoSize = True
        Me.descricaoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoLabel.Location = New System.Drawing.Point(86, 88)
        Me.descricaoLabel.Name = "descricaoLabel"
        Me.descricaoLabel.Size = New System.Drawing.Size(58, 15)
        Me.descricaoLabel.TabIndex = 265
        Me.descricaoLabel.Text = "Descrição"
        '
        'nomeSubMenuLabel
        '
        Me.nomeSubMenuLabel.AutoSize = True
        Me.nomeSubMenuLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeSubMenuLabel.Location = New System.Drawing.Point(326, 43)
        Me.nomeSubMenuLabel.Name = "nomeSubMenuLabel"
        Me.nomeSubMenuLabel.Size = New System.Drawing.Size(58, 15)
        Me.nomeSubMenuLabel.TabIndex = 267
        Me.nomeSubMenuLabel.Text = "SubMenu"
        '
        'tipoFiltroTextBox
        '
        Me.tipoFiltroTextBox.Enabled = False
        Me.tipoFiltroTextBox.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tipoFiltroTextBox.Location = New System.Drawing.Point(12, 104)
        Me.tipoFiltroTextBox.Name = "tipoFiltroTextBox"
        Me.tipoFiltroTextBox.Size = New System.Drawing.Size(71, 23)
        Me.tipoFiltroTextBox.TabIndex = 266
        '
        'DtGrid
        '
        Me.DtGrid.AllowUserToAddRows = False
        Me.DtGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DtGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Excluir})
        Me.DtGrid.Location = New System.Drawing.Point(0, 143)
        Me.DtGrid.Name = "DtGrid"
        Me.DtGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DtGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DtGrid.Size = New System.Drawing.Size(653, 201)
        Me.DtGrid.TabIndex = 268
        '
        'Excluir
        '
        Me.Excluir.HeaderText = ""
        Me.Excluir.Image = My.Resources.Resources.trash
        Me.Excluir.Name = "Excluir"
        Me.Excluir.Width = 25
        '
        'menuDropDownList
        '
        Me.menuDropDownList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.menuDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menuDropDownList.FormattingEnabled = True
        Me.menuDropDownList.Location = New System.Drawing.Point(12, 61)
        Me.menuDropDownList.Name = "menuDropDownList"
        Me.menuDropDownList.Size = New System.Drawing.Size(311, 23)
        Me.menuDropDownList.TabIndex = 269
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 15)
        Me.Label1.TabIndex = 270
        Me.Label1.Text = "Menu"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(653, 110)
        Me.GroupBox1.TabIndex = 271
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Parâmetros de Consulta (opcional)"
        '
        'codigoMenuTextBox
        '
        Me.codigoMenuTextBox.Enabled = False
        Me.codigoMenuTextBox.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoMenuTextBox.Location = New System.Drawing.Point(0, 321)
        Me.codigoMenuTextBox.Name = "codigoMenuTextBox"
        Me.codigoMenuTextBox.Size = New System.Drawing.Size(71, 23)
        Me.codigoMenuTextBox.TabIndex = 272
        Me.codigoMenuTextBox.Visible = False
        '
        'FrmConsultaArquivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 343)
        Me.Controls.Add(Me.codigoMenuTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.menuDropDownList)
        Me.Controls.Add(Me.DtGrid)
        Me.Controls.Add(Me.nomeSubMenuLabel)
        Me.Controls.Add(Me.tipoFiltroTextBox)
        Me.Controls.Add(Me.descricaoLabel)
        Me.Controls.Add(Me.descricaoTextBox)
        Me.Controls.Add(Me.ToolBotoes)
        Me.Controls.Add(Me.tipoFiltroLabel)
        Me.Controls.Add(Me.nomeSubMenuComboBox)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConsultaArquivos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consultar Arquivos"
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        CType(Me.DtGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents btConsultar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents tipoFiltroLabel As System.Windows.Forms.Label
    Friend WithEvents nomeSubMenuComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents descricaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoLabel As System.Windows.Forms.Label
    Friend WithEvents nomeSubMenuLabel As System.Windows.Forms.Label
    Friend WithEvents tipoFiltroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DtGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Excluir As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents menuDropDownList As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents codigoMenuTextBox As System.Windows.Forms.TextBox
End Class
