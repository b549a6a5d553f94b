<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCadastroTipoArquivo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCadastroTipoArquivo))
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimpar = New System.Windows.Forms.ToolStripButton()
        Me.principalPanel = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.criteriosPesquisaGroupBox = New System.Windows.Forms.GroupBox()
        Me.descricaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.numeroCheckBox = New System.Windows.Forms.CheckBox()
        Me.mesCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataFinalCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataInicialCheckBox = New System.Windows.Forms.CheckBox()
        Me.dataCheckBox = New System.Windows.Forms.CheckBox()
        Me.exercicioFinalCheckBox = New System.Windows.Forms.CheckBox()
        Me.exercicioInicialCheckBox = New System.Windows.Forms.CheckBox()
        Me.exercicioCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.siglaLabel = New System.Windows.Forms.Label()
        Me.descricaoSubMenuLabel = New System.Windows.Forms.Label()
        Me.descricaoSubMenuTextBox = New System.Windows.Forms.TextBox()
        Me.nomeSubMenuLabel = New System.Windows.Forms.Label()
        Me.nomeSubMenuTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoLabel = New System.Windows.Forms.Label()
        Me.codigoTextBox = New System.Windows.Forms.TextBox()
        Me.descricaoComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fecharButton = New System.Windows.Forms.Button()
        Me.cadastrarButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolBotoes.SuspendLayout()
        Me.principalPanel.SuspendLayout()
        Me.criteriosPesquisaGroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBotoes
        '
        Me.ToolBotoes.BackColor = System.Drawing.SystemColors.Control
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviar, Me.btnCancelar, Me.ToolStripSeparator1, Me.btnLimpar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(427, 25)
        Me.ToolBotoes.TabIndex = 16
        Me.ToolBotoes.Text = "ToolStrip1"
        Me.ToolBotoes.Visible = False
        '
        'btnEnviar
        '
        Me.btnEnviar.Image = CType(resources.GetObject("btnEnviar.Image"), System.Drawing.Image)
        Me.btnEnviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(77, 22)
        Me.btnEnviar.Text = "Cadastrar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "Cancelar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnLimpar
        '
        Me.btnLimpar.Image = My.Resources.Resources.clear__4_
        Me.btnLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(64, 22)
        Me.btnLimpar.Text = "Limpar"
        '
        'principalPanel
        '
        Me.principalPanel.Controls.Add(Me.Label3)
        Me.principalPanel.Controls.Add(Me.criteriosPesquisaGroupBox)
        Me.principalPanel.Controls.Add(Me.GroupBox1)
        Me.principalPanel.Controls.Add(Me.Label2)
        Me.principalPanel.Controls.Add(Me.fecharButton)
        Me.principalPanel.Controls.Add(Me.cadastrarButton)
        Me.principalPanel.Controls.Add(Me.Label1)
        Me.principalPanel.Location = New System.Drawing.Point(0, 0)
        Me.principalPanel.Name = "principalPanel"
        Me.principalPanel.Size = New System.Drawing.Size(732, 330)
        Me.principalPanel.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(426, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(287, 18)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Critérios de Pesquisa Para Diversos"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'criteriosPesquisaGroupBox
        '
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.descricaoCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.numeroCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.mesCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.dataFinalCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.dataInicialCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.dataCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.exercicioFinalCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.exercicioInicialCheckBox)
        Me.criteriosPesquisaGroupBox.Controls.Add(Me.exercicioCheckBox)
        Me.criteriosPesquisaGroupBox.Enabled = False
        Me.criteriosPesquisaGroupBox.Location = New System.Drawing.Point(419, 73)
        Me.criteriosPesquisaGroupBox.Name = "criteriosPesquisaGroupBox"
        Me.criteriosPesquisaGroupBox.Size = New System.Drawing.Size(300, 205)
        Me.criteriosPesquisaGroupBox.TabIndex = 33
        Me.criteriosPesquisaGroupBox.TabStop = False
        '
        'descricaoCheckBox
        '
        Me.descricaoCheckBox.AutoSize = True
        Me.descricaoCheckBox.Location = New System.Drawing.Point(176, 105)
        Me.descricaoCheckBox.Name = "descricaoCheckBox"
        Me.descricaoCheckBox.Size = New System.Drawing.Size(79, 18)
        Me.descricaoCheckBox.TabIndex = 43
        Me.descricaoCheckBox.Text = "Descrição"
        Me.descricaoCheckBox.UseVisualStyleBackColor = True
        '
        'numeroCheckBox
        '
        Me.numeroCheckBox.AutoSize = True
        Me.numeroCheckBox.Location = New System.Drawing.Point(176, 81)
        Me.numeroCheckBox.Name = "numeroCheckBox"
        Me.numeroCheckBox.Size = New System.Drawing.Size(69, 18)
        Me.numeroCheckBox.TabIndex = 42
        Me.numeroCheckBox.Text = "Número"
        Me.numeroCheckBox.UseVisualStyleBackColor = True
        '
        'mesCheckBox
        '
        Me.mesCheckBox.AutoSize = True
        Me.mesCheckBox.Location = New System.Drawing.Point(176, 57)
        Me.mesCheckBox.Name = "mesCheckBox"
        Me.mesCheckBox.Size = New System.Drawing.Size(49, 18)
        Me.mesCheckBox.TabIndex = 41
        Me.mesCheckBox.Text = "Mês"
        Me.mesCheckBox.UseVisualStyleBackColor = True
        '
        'dataFinalCheckBox
        '
        Me.dataFinalCheckBox.AutoSize = True
        Me.dataFinalCheckBox.Location = New System.Drawing.Point(54, 177)
        Me.dataFinalCheckBox.Name = "dataFinalCheckBox"
        Me.dataFinalCheckBox.Size = New System.Drawing.Size(83, 18)
        Me.dataFinalCheckBox.TabIndex = 39
        Me.dataFinalCheckBox.Text = "Data Final"
        Me.dataFinalCheckBox.UseVisualStyleBackColor = True
        '
        'dataInicialCheckBox
        '
        Me.dataInicialCheckBox.AutoSize = True
        Me.dataInicialCheckBox.Location = New System.Drawing.Point(54, 153)
        Me.dataInicialCheckBox.Name = "dataInicialCheckBox"
        Me.dataInicialCheckBox.Size = New System.Drawing.Size(90, 18)
        Me.dataInicialCheckBox.TabIndex = 38
        Me.dataInicialCheckBox.Text = "Data Inicial"
        Me.dataInicialCheckBox.UseVisualStyleBackColor = True
        '
        'dataCheckBox
        '
        Me.dataCheckBox.AutoSize = True
        Me.dataCheckBox.Location = New System.Drawing.Point(54, 129)
        Me.dataCheckBox.Name = "dataCheckBox"
        Me.dataCheckBox.Size = New System.Drawing.Size(52, 18)
        Me.dataCheckBox.TabIndex = 37
        Me.dataCheckBox.Text = "Data"
        Me.dataCheckBox.UseVisualStyleBackColor = True
        '
        'exercicioFinalCheckBox
        '
        Me.exercicioFinalCheckBox.AutoSize = True
        Me.exercicioFinalCheckBox.Location = New System.Drawing.Point(54, 105)
        Me.exercicioFinalCheckBox.Name = "exercicioFinalCheckBox"
        Me.exercicioFinalCheckBox.Size = New System.Drawing.Size(103, 18)
        Me.exercicioFinalCheckBox.TabIndex = 36
        Me.exercicioFinalCheckBox.Text = "Exercício Final"
        Me.exercicioFinalCheckBox.UseVisualStyleBackColor = True
        '
        'exercicioInicialCheckBox
        '
        Me.exercicioInicialCheckBox.AutoSize = True
        Me.exercicioInicialCheckBox.Location = New System.Drawing.Point(54, 81)
        Me.exercicioInicialCheckBox.Name = "exercicioInicialCheckBox"
        Me.exercicioInicialCheckBox.Size = New System.Drawing.Size(110, 18)
        Me.exercicioInicialCheckBox.TabIndex = 35
        Me.exercicioInicialCheckBox.Text = "Exercício Inicial"
        Me.exercicioInicialCheckBox.UseVisualStyleBackColor = True
        '
        'exercicioCheckBox
        '
        Me.exercicioCheckBox.AutoSize = True
        Me.exercicioCheckBox.Location = New System.Drawing.Point(54, 57)
        Me.exercicioCheckBox.Name = "exercicioCheckBox"
        Me.exercicioCheckBox.Size = New System.Drawing.Size(72, 18)
        Me.exercicioCheckBox.TabIndex = 0
        Me.exercicioCheckBox.Text = "Exercício"
        Me.exercicioCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.siglaLabel)
        Me.GroupBox1.Controls.Add(Me.descricaoSubMenuLabel)
        Me.GroupBox1.Controls.Add(Me.descricaoSubMenuTextBox)
        Me.GroupBox1.Controls.Add(Me.nomeSubMenuLabel)
        Me.GroupBox1.Controls.Add(Me.nomeSubMenuTextBox)
        Me.GroupBox1.Controls.Add(Me.descricaoLabel)
        Me.GroupBox1.Controls.Add(Me.codigoTextBox)
        Me.GroupBox1.Controls.Add(Me.descricaoComboBox)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 73)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(413, 205)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        '
        'siglaLabel
        '
        Me.siglaLabel.AutoSize = True
        Me.siglaLabel.Location = New System.Drawing.Point(248, 61)
        Me.siglaLabel.Name = "siglaLabel"
        Me.siglaLabel.Size = New System.Drawing.Size(76, 14)
        Me.siglaLabel.TabIndex = 36
        Me.siglaLabel.Text = "Identificação"
        '
        'descricaoSubMenuLabel
        '
        Me.descricaoSubMenuLabel.AutoSize = True
        Me.descricaoSubMenuLabel.Location = New System.Drawing.Point(9, 109)
        Me.descricaoSubMenuLabel.Name = "descricaoSubMenuLabel"
        Me.descricaoSubMenuLabel.Size = New System.Drawing.Size(131, 14)
        Me.descricaoSubMenuLabel.TabIndex = 35
        Me.descricaoSubMenuLabel.Text = "Descrição do SubMenu"
        '
        'descricaoSubMenuTextBox
        '
        Me.descricaoSubMenuTextBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoSubMenuTextBox.Location = New System.Drawing.Point(11, 126)
        Me.descricaoSubMenuTextBox.MaxLength = 255
        Me.descricaoSubMenuTextBox.Multiline = True
        Me.descricaoSubMenuTextBox.Name = "descricaoSubMenuTextBox"
        Me.descricaoSubMenuTextBox.Size = New System.Drawing.Size(389, 65)
        Me.descricaoSubMenuTextBox.TabIndex = 31
        '
        'nomeSubMenuLabel
        '
        Me.nomeSubMenuLabel.AutoSize = True
        Me.nomeSubMenuLabel.Location = New System.Drawing.Point(9, 61)
        Me.nomeSubMenuLabel.Name = "nomeSubMenuLabel"
        Me.nomeSubMenuLabel.Size = New System.Drawing.Size(110, 14)
        Me.nomeSubMenuLabel.TabIndex = 34
        Me.nomeSubMenuLabel.Text = "Nome do SubMenu"
        '
        'nomeSubMenuTextBox
        '
        Me.nomeSubMenuTextBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomeSubMenuTextBox.Location = New System.Drawing.Point(11, 79)
        Me.nomeSubMenuTextBox.MaxLength = 100
        Me.nomeSubMenuTextBox.Name = "nomeSubMenuTextBox"
        Me.nomeSubMenuTextBox.Size = New System.Drawing.Size(235, 26)
        Me.nomeSubMenuTextBox.TabIndex = 30
        '
        'descricaoLabel
        '
        Me.descricaoLabel.AutoSize = True
        Me.descricaoLabel.Location = New System.Drawing.Point(9, 27)
        Me.descricaoLabel.Name = "descricaoLabel"
        Me.descricaoLabel.Size = New System.Drawing.Size(109, 14)
        Me.descricaoLabel.TabIndex = 33
        Me.descricaoLabel.Text = "Escolha um Menu: "
        '
        'codigoTextBox
        '
        Me.codigoTextBox.BackColor = System.Drawing.SystemColors.Info
        Me.codigoTextBox.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.codigoTextBox.Location = New System.Drawing.Point(250, 79)
        Me.codigoTextBox.MaxLength = 10
        Me.codigoTextBox.Name = "codigoTextBox"
        Me.codigoTextBox.ReadOnly = True
        Me.codigoTextBox.Size = New System.Drawing.Size(150, 26)
        Me.codigoTextBox.TabIndex = 32
        Me.codigoTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descricaoComboBox
        '
        Me.descricaoComboBox.BackColor = System.Drawing.Color.White
        Me.descricaoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.descricaoComboBox.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descricaoComboBox.FormattingEnabled = True
        Me.descricaoComboBox.Location = New System.Drawing.Point(118, 21)
        Me.descricaoComboBox.Name = "descricaoComboBox"
        Me.descricaoComboBox.Size = New System.Drawing.Size(282, 26)
        Me.descricaoComboBox.TabIndex = 29
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(729, 18)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Tipo do Arquivo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fecharButton
        '
        Me.fecharButton.BackColor = System.Drawing.Color.Crimson
        Me.fecharButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.fecharButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fecharButton.ForeColor = System.Drawing.Color.White
        Me.fecharButton.Location = New System.Drawing.Point(385, 288)
        Me.fecharButton.Name = "fecharButton"
        Me.fecharButton.Size = New System.Drawing.Size(74, 30)
        Me.fecharButton.TabIndex = 30
        Me.fecharButton.Text = "Fechar"
        Me.fecharButton.UseVisualStyleBackColor = False
        '
        'cadastrarButton
        '
        Me.cadastrarButton.BackColor = System.Drawing.Color.ForestGreen
        Me.cadastrarButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cadastrarButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cadastrarButton.ForeColor = System.Drawing.Color.White
        Me.cadastrarButton.Location = New System.Drawing.Point(304, 288)
        Me.cadastrarButton.Name = "cadastrarButton"
        Me.cadastrarButton.Size = New System.Drawing.Size(75, 30)
        Me.cadastrarButton.TabIndex = 29
        Me.cadastrarButton.Text = "Cadastrar"
        Me.cadastrarButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(732, 25)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Adicionar Sub-Menu Web"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmCadastroTipoArquivo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(731, 330)
        Me.Controls.Add(Me.principalPanel)
        Me.Controls.Add(Me.ToolBotoes)
        Me.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmCadastroTipoArquivo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro Tipo do Arquivo"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        Me.principalPanel.ResumeLayout(False)
        Me.criteriosPesquisaGroupBox.ResumeLayout(False)
        Me.criteriosPesquisaGroupBox.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents btnEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimpar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents principalPanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fecharButton As System.Windows.Forms.Button
    Friend WithEvents cadastrarButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents siglaLabel As System.Windows.Forms.Label
    Friend WithEvents descricaoSubMenuLabel As System.Windows.Forms.Label
    Friend WithEvents descricaoSubMenuTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nomeSubMenuLabel As System.Windows.Forms.Label
    Friend WithEvents nomeSubMenuTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoLabel As System.Windows.Forms.Label
    Friend WithEvents codigoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents descricaoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents criteriosPesquisaGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents exercicioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataFinalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataInicialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dataCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents exercicioFinalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents exercicioInicialCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents descricaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents numeroCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents mesCheckBox As System.Windows.Forms.CheckBox
End Class
