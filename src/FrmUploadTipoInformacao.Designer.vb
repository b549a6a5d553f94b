<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUploadTipoInformacao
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUploadTipoInformacao))
        Me.txtDetalhe = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.cmbTipoInformacao = New System.Windows.Forms.ComboBox()
        Me.txtTipoInformacao = New System.Windows.Forms.TextBox()
        Me.lblTipoInformacao = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.lblDescricao = New System.Windows.Forms.Label()
        Me.lblArquivo = New System.Windows.Forms.Label()
        Me.txtCaminho = New System.Windows.Forms.TextBox()
        Me.btProcurar = New System.Windows.Forms.Button()
        Me.lblTipoDivulgacao = New System.Windows.Forms.Label()
        Me.rbDetalhe = New System.Windows.Forms.RadioButton()
        Me.rbArquivo = New System.Windows.Forms.RadioButton()
        Me.rbTodos = New System.Windows.Forms.RadioButton()
        Me.lblDetalhe = New System.Windows.Forms.Label()
        Me.cmbTipoDivulgacao = New System.Windows.Forms.ComboBox()
        Me.rbData = New System.Windows.Forms.RadioButton()
        Me.rbExercicio = New System.Windows.Forms.RadioButton()
        Me.txtDataFinal = New System.Windows.Forms.TextBox()
        Me.txtDataInicial = New System.Windows.Forms.TextBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.lbls2 = New System.Windows.Forms.Label()
        Me.txtExercicioFinal = New System.Windows.Forms.TextBox()
        Me.txtExercicioInicial = New System.Windows.Forms.TextBox()
        Me.lblExercicio = New System.Windows.Forms.Label()
        Me.lbls1 = New System.Windows.Forms.Label()
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimpar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolBotoes.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDetalhe
        '
        Me.txtDetalhe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDetalhe.Location = New System.Drawing.Point(209, 215)
        Me.txtDetalhe.MaxLength = 255
        Me.txtDetalhe.Multiline = True
        Me.txtDetalhe.Name = "txtDetalhe"
        Me.txtDetalhe.Size = New System.Drawing.Size(292, 136)
        Me.txtDetalhe.TabIndex = 14
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgressBar1.Location = New System.Drawing.Point(-6, 366)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(517, 13)
        Me.ProgressBar1.TabIndex = 60
        '
        'cmbTipoInformacao
        '
        Me.cmbTipoInformacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoInformacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoInformacao.FormattingEnabled = True
        Me.cmbTipoInformacao.Location = New System.Drawing.Point(102, 159)
        Me.cmbTipoInformacao.Name = "cmbTipoInformacao"
        Me.cmbTipoInformacao.Size = New System.Drawing.Size(263, 23)
        Me.cmbTipoInformacao.TabIndex = 6
        '
        'txtTipoInformacao
        '
        Me.txtTipoInformacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTipoInformacao.Location = New System.Drawing.Point(4, 159)
        Me.txtTipoInformacao.MaxLength = 3
        Me.txtTipoInformacao.Name = "txtTipoInformacao"
        Me.txtTipoInformacao.Size = New System.Drawing.Size(92, 23)
        Me.txtTipoInformacao.TabIndex = 5
        '
        'lblTipoInformacao
        '
        Me.lblTipoInformacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoInformacao.Location = New System.Drawing.Point(0, 141)
        Me.lblTipoInformacao.Name = "lblTipoInformacao"
        Me.lblTipoInformacao.Size = New System.Drawing.Size(155, 18)
        Me.lblTipoInformacao.TabIndex = 63
        Me.lblTipoInformacao.Text = "Tipo da Informação"
        Me.lblTipoInformacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(4, 115)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(497, 23)
        Me.txtDescricao.TabIndex = 4
        '
        'lblDescricao
        '
        Me.lblDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescricao.Location = New System.Drawing.Point(1, 97)
        Me.lblDescricao.Name = "lblDescricao"
        Me.lblDescricao.Size = New System.Drawing.Size(85, 18)
        Me.lblDescricao.TabIndex = 70
        Me.lblDescricao.Text = "Descrição"
        Me.lblDescricao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblArquivo
        '
        Me.lblArquivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArquivo.Location = New System.Drawing.Point(1, 53)
        Me.lblArquivo.Name = "lblArquivo"
        Me.lblArquivo.Size = New System.Drawing.Size(50, 18)
        Me.lblArquivo.TabIndex = 72
        Me.lblArquivo.Text = "Arquivo"
        Me.lblArquivo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtCaminho
        '
        Me.txtCaminho.BackColor = System.Drawing.SystemColors.Info
        Me.txtCaminho.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaminho.Location = New System.Drawing.Point(4, 71)
        Me.txtCaminho.MaxLength = 255
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.ReadOnly = True
        Me.txtCaminho.Size = New System.Drawing.Size(451, 23)
        Me.txtCaminho.TabIndex = 11
        '
        'btProcurar
        '
        Me.btProcurar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btProcurar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurar.Image = Global.AdministrativoWeb.My.Resources.Resources.search
        Me.btProcurar.Location = New System.Drawing.Point(459, 70)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(42, 25)
        Me.btProcurar.TabIndex = 3
        Me.btProcurar.UseVisualStyleBackColor = True
        '
        'lblTipoDivulgacao
        '
        Me.lblTipoDivulgacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDivulgacao.Location = New System.Drawing.Point(366, 141)
        Me.lblTipoDivulgacao.Name = "lblTipoDivulgacao"
        Me.lblTipoDivulgacao.Size = New System.Drawing.Size(138, 18)
        Me.lblTipoDivulgacao.TabIndex = 74
        Me.lblTipoDivulgacao.Text = "Tipo da Divulgação"
        Me.lblTipoDivulgacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbDetalhe
        '
        Me.rbDetalhe.AutoSize = True
        Me.rbDetalhe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDetalhe.Location = New System.Drawing.Point(127, 31)
        Me.rbDetalhe.Name = "rbDetalhe"
        Me.rbDetalhe.Size = New System.Drawing.Size(115, 19)
        Me.rbDetalhe.TabIndex = 2
        Me.rbDetalhe.TabStop = True
        Me.rbDetalhe.Text = "Somente Detalhe"
        Me.rbDetalhe.UseVisualStyleBackColor = True
        '
        'rbArquivo
        '
        Me.rbArquivo.AutoSize = True
        Me.rbArquivo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbArquivo.Location = New System.Drawing.Point(4, 31)
        Me.rbArquivo.Name = "rbArquivo"
        Me.rbArquivo.Size = New System.Drawing.Size(117, 19)
        Me.rbArquivo.TabIndex = 1
        Me.rbArquivo.TabStop = True
        Me.rbArquivo.Text = "Somente Arquivo"
        Me.rbArquivo.UseVisualStyleBackColor = True
        '
        'rbTodos
        '
        Me.rbTodos.AutoSize = True
        Me.rbTodos.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbTodos.Location = New System.Drawing.Point(248, 31)
        Me.rbTodos.Name = "rbTodos"
        Me.rbTodos.Size = New System.Drawing.Size(105, 19)
        Me.rbTodos.TabIndex = 0
        Me.rbTodos.TabStop = True
        Me.rbTodos.Text = "Habilitar Todos"
        Me.rbTodos.UseVisualStyleBackColor = True
        '
        'lblDetalhe
        '
        Me.lblDetalhe.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetalhe.Location = New System.Drawing.Point(200, 197)
        Me.lblDetalhe.Name = "lblDetalhe"
        Me.lblDetalhe.Size = New System.Drawing.Size(60, 18)
        Me.lblDetalhe.TabIndex = 76
        Me.lblDetalhe.Text = "Detalhe"
        Me.lblDetalhe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbTipoDivulgacao
        '
        Me.cmbTipoDivulgacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoDivulgacao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTipoDivulgacao.FormattingEnabled = True
        Me.cmbTipoDivulgacao.Items.AddRange(New Object() {"1 - Resumido", "2 - Detalhado"})
        Me.cmbTipoDivulgacao.Location = New System.Drawing.Point(371, 159)
        Me.cmbTipoDivulgacao.Name = "cmbTipoDivulgacao"
        Me.cmbTipoDivulgacao.Size = New System.Drawing.Size(130, 23)
        Me.cmbTipoDivulgacao.TabIndex = 7
        '
        'rbData
        '
        Me.rbData.AutoSize = True
        Me.rbData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbData.Location = New System.Drawing.Point(7, 89)
        Me.rbData.Name = "rbData"
        Me.rbData.Size = New System.Drawing.Size(49, 19)
        Me.rbData.TabIndex = 108
        Me.rbData.TabStop = True
        Me.rbData.Text = "Data"
        Me.rbData.UseVisualStyleBackColor = True
        '
        'rbExercicio
        '
        Me.rbExercicio.AutoSize = True
        Me.rbExercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExercicio.Location = New System.Drawing.Point(7, 19)
        Me.rbExercicio.Name = "rbExercicio"
        Me.rbExercicio.Size = New System.Drawing.Size(71, 19)
        Me.rbExercicio.TabIndex = 8
        Me.rbExercicio.TabStop = True
        Me.rbExercicio.Text = "Exercício"
        Me.rbExercicio.UseVisualStyleBackColor = True
        '
        'txtDataFinal
        '
        Me.txtDataFinal.Enabled = False
        Me.txtDataFinal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataFinal.ForeColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDataFinal.Location = New System.Drawing.Point(102, 128)
        Me.txtDataFinal.MaxLength = 10
        Me.txtDataFinal.Name = "txtDataFinal"
        Me.txtDataFinal.Size = New System.Drawing.Size(86, 23)
        Me.txtDataFinal.TabIndex = 13
        Me.txtDataFinal.Text = "Final"
        Me.txtDataFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDataInicial
        '
        Me.txtDataInicial.Enabled = False
        Me.txtDataInicial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataInicial.ForeColor = System.Drawing.SystemColors.ScrollBar
        Me.txtDataInicial.Location = New System.Drawing.Point(6, 128)
        Me.txtDataInicial.MaxLength = 10
        Me.txtDataInicial.Name = "txtDataInicial"
        Me.txtDataInicial.Size = New System.Drawing.Size(87, 23)
        Me.txtDataInicial.TabIndex = 12
        Me.txtDataInicial.Text = "Inicial"
        Me.txtDataInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblData
        '
        Me.lblData.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(4, 111)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(85, 18)
        Me.lblData.TabIndex = 11
        Me.lblData.Text = "Informe a Data"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbls2
        '
        Me.lbls2.AutoSize = True
        Me.lbls2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbls2.Location = New System.Drawing.Point(92, 131)
        Me.lbls2.Name = "lbls2"
        Me.lbls2.Size = New System.Drawing.Size(12, 15)
        Me.lbls2.TabIndex = 105
        Me.lbls2.Text = "-"
        Me.lbls2.Visible = False
        '
        'txtExercicioFinal
        '
        Me.txtExercicioFinal.Enabled = False
        Me.txtExercicioFinal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExercicioFinal.ForeColor = System.Drawing.SystemColors.ScrollBar
        Me.txtExercicioFinal.Location = New System.Drawing.Point(90, 58)
        Me.txtExercicioFinal.MaxLength = 4
        Me.txtExercicioFinal.Name = "txtExercicioFinal"
        Me.txtExercicioFinal.Size = New System.Drawing.Size(71, 23)
        Me.txtExercicioFinal.TabIndex = 10
        Me.txtExercicioFinal.Text = "Final"
        Me.txtExercicioFinal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtExercicioInicial
        '
        Me.txtExercicioInicial.Enabled = False
        Me.txtExercicioInicial.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExercicioInicial.ForeColor = System.Drawing.Color.LightGray
        Me.txtExercicioInicial.Location = New System.Drawing.Point(7, 58)
        Me.txtExercicioInicial.MaxLength = 4
        Me.txtExercicioInicial.Name = "txtExercicioInicial"
        Me.txtExercicioInicial.Size = New System.Drawing.Size(71, 23)
        Me.txtExercicioInicial.TabIndex = 9
        Me.txtExercicioInicial.Text = "Inicial"
        Me.txtExercicioInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblExercicio
        '
        Me.lblExercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExercicio.Location = New System.Drawing.Point(4, 40)
        Me.lblExercicio.Name = "lblExercicio"
        Me.lblExercicio.Size = New System.Drawing.Size(120, 18)
        Me.lblExercicio.TabIndex = 104
        Me.lblExercicio.Text = "Informe o Exercício"
        Me.lblExercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbls1
        '
        Me.lbls1.AutoSize = True
        Me.lbls1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbls1.Location = New System.Drawing.Point(78, 61)
        Me.lbls1.Name = "lbls1"
        Me.lbls1.Size = New System.Drawing.Size(12, 15)
        Me.lbls1.TabIndex = 103
        Me.lbls1.Text = "-"
        Me.lbls1.Visible = False
        '
        'ToolBotoes
        '
        Me.ToolBotoes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviar, Me.ToolStripSeparator1, Me.btnLimpar, Me.btnCancelar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(504, 25)
        Me.ToolBotoes.TabIndex = 15
        Me.ToolBotoes.Text = "ToolStrip1"
        '
        'btnEnviar
        '
        Me.btnEnviar.Image = Global.AdministrativoWeb.My.Resources.Resources._1418420633_21_Up_Arrow_16x16
        Me.btnEnviar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnviar.Name = "btnEnviar"
        Me.btnEnviar.Size = New System.Drawing.Size(59, 22)
        Me.btnEnviar.Text = "Enviar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnLimpar
        '
        Me.btnLimpar.Image = Global.AdministrativoWeb.My.Resources.Resources.clear__4_
        Me.btnLimpar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(64, 22)
        Me.btnLimpar.Text = "Limpar"
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = CType(resources.GetObject("btnCancelar.Image"), System.Drawing.Image)
        Me.btnCancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(73, 22)
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label1.Location = New System.Drawing.Point(-88, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(557, 13)
        Me.Label1.TabIndex = 259
        Me.Label1.Text = "______________________________________________________________________________________________________________"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbExercicio)
        Me.GroupBox1.Controls.Add(Me.txtDataFinal)
        Me.GroupBox1.Controls.Add(Me.lbls1)
        Me.GroupBox1.Controls.Add(Me.txtDataInicial)
        Me.GroupBox1.Controls.Add(Me.lblExercicio)
        Me.GroupBox1.Controls.Add(Me.rbData)
        Me.GroupBox1.Controls.Add(Me.txtExercicioInicial)
        Me.GroupBox1.Controls.Add(Me.lblData)
        Me.GroupBox1.Controls.Add(Me.txtExercicioFinal)
        Me.GroupBox1.Controls.Add(Me.lbls2)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 193)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(199, 158)
        Me.GroupBox1.TabIndex = 261
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Escolha o Tipo de Período"
        '
        'FrmUploadTipoInformacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 380)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.lblDetalhe)
        Me.Controls.Add(Me.ToolBotoes)
        Me.Controls.Add(Me.rbTodos)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.txtCaminho)
        Me.Controls.Add(Me.cmbTipoDivulgacao)
        Me.Controls.Add(Me.rbArquivo)
        Me.Controls.Add(Me.rbDetalhe)
        Me.Controls.Add(Me.lblArquivo)
        Me.Controls.Add(Me.lblTipoInformacao)
        Me.Controls.Add(Me.cmbTipoInformacao)
        Me.Controls.Add(Me.txtTipoInformacao)
        Me.Controls.Add(Me.lblTipoDivulgacao)
        Me.Controls.Add(Me.lblDescricao)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.txtDetalhe)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUploadTipoInformacao"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tipo da Informação"
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDetalhe As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents cmbTipoInformacao As System.Windows.Forms.ComboBox
    Friend WithEvents txtTipoInformacao As System.Windows.Forms.TextBox
    Friend WithEvents lblTipoInformacao As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents lblDescricao As System.Windows.Forms.Label
    Friend WithEvents lblArquivo As System.Windows.Forms.Label
    Friend WithEvents txtCaminho As System.Windows.Forms.TextBox
    Friend WithEvents btProcurar As System.Windows.Forms.Button
    Friend WithEvents lblTipoDivulgacao As System.Windows.Forms.Label
    Friend WithEvents rbDetalhe As System.Windows.Forms.RadioButton
    Friend WithEvents rbArquivo As System.Windows.Forms.RadioButton
    Friend WithEvents rbTodos As System.Windows.Forms.RadioButton
    Friend WithEvents rbData As System.Windows.Forms.RadioButton
    Friend WithEvents rbExercicio As System.Windows.Forms.RadioButton
    Friend WithEvents txtDataFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtDataInicial As System.Windows.Forms.TextBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents lbls2 As System.Windows.Forms.Label
    Friend WithEvents txtExercicioFinal As System.Windows.Forms.TextBox
    Friend WithEvents txtExercicioInicial As System.Windows.Forms.TextBox
    Friend WithEvents lblExercicio As System.Windows.Forms.Label
    Friend WithEvents lbls1 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDivulgacao As System.Windows.Forms.ComboBox
    Friend WithEvents lblDetalhe As System.Windows.Forms.Label
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents btnEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimpar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
