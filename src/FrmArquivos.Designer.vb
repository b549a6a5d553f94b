<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArquivos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmArquivos))
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimpar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.filtroSubMenuTextBox = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.outrosGroupBox = New System.Windows.Forms.GroupBox()
        Me.mesComboBox = New System.Windows.Forms.ComboBox()
        Me.numeroTextBox = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dataGroupBox = New System.Windows.Forms.GroupBox()
        Me.dataFinalTextBox = New System.Windows.Forms.TextBox()
        Me.dataInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dataTextBox = New System.Windows.Forms.TextBox()
        Me.exercicioGroupBox = New System.Windows.Forms.GroupBox()
        Me.exercicioFinalTextBox = New System.Windows.Forms.TextBox()
        Me.exercicioInicialTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.exercicioLabel = New System.Windows.Forms.Label()
        Me.exercicioTextBox = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btProcurar = New System.Windows.Forms.Button()
        Me.txtCaminho = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nameSubMenuComboBox = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.enviandoLabel = New System.Windows.Forms.Label()
        Me.ToolBotoes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.outrosGroupBox.SuspendLayout()
        Me.dataGroupBox.SuspendLayout()
        Me.exercicioGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBotoes
        '
        Me.ToolBotoes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviar, Me.ToolStripSeparator1, Me.btnLimpar, Me.btnCancelar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(456, 25)
        Me.ToolBotoes.TabIndex = 0
        Me.ToolBotoes.Text = "ToolStrip1"
        '
        'btnEnviar
        '
        Me.btnEnviar.Image = My.Resources.Resources._1418420633_21_Up_Arrow_16x16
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
        Me.btnLimpar.Image = My.Resources.Resources.clear__4_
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.enviandoLabel)
        Me.Panel1.Controls.Add(Me.filtroSubMenuTextBox)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.outrosGroupBox)
        Me.Panel1.Controls.Add(Me.dataGroupBox)
        Me.Panel1.Controls.Add(Me.exercicioGroupBox)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.txtDescricao)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.btProcurar)
        Me.Panel1.Controls.Add(Me.txtCaminho)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.nameSubMenuComboBox)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 330)
        Me.Panel1.TabIndex = 287
        '
        'filtroSubMenuTextBox
        '
        Me.filtroSubMenuTextBox.Enabled = False
        Me.filtroSubMenuTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filtroSubMenuTextBox.Location = New System.Drawing.Point(335, 37)
        Me.filtroSubMenuTextBox.Name = "filtroSubMenuTextBox"
        Me.filtroSubMenuTextBox.Size = New System.Drawing.Size(110, 21)
        Me.filtroSubMenuTextBox.TabIndex = 1
        Me.filtroSubMenuTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(332, 15)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 20)
        Me.Label15.TabIndex = 307
        Me.Label15.Text = "Tipo"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(67, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(9, 12)
        Me.Label11.TabIndex = 306
        Me.Label11.Text = "*"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 21)
        Me.Label14.TabIndex = 305
        Me.Label14.Text = "SubMenu"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'outrosGroupBox
        '
        Me.outrosGroupBox.Controls.Add(Me.mesComboBox)
        Me.outrosGroupBox.Controls.Add(Me.numeroTextBox)
        Me.outrosGroupBox.Controls.Add(Me.Label12)
        Me.outrosGroupBox.Controls.Add(Me.Label13)
        Me.outrosGroupBox.Location = New System.Drawing.Point(279, 152)
        Me.outrosGroupBox.Name = "outrosGroupBox"
        Me.outrosGroupBox.Size = New System.Drawing.Size(166, 69)
        Me.outrosGroupBox.TabIndex = 304
        Me.outrosGroupBox.TabStop = False
        Me.outrosGroupBox.Text = "Outros"
        '
        'mesComboBox
        '
        Me.mesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mesComboBox.Enabled = False
        Me.mesComboBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mesComboBox.FormattingEnabled = True
        Me.mesComboBox.Items.AddRange(New Object() {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"})
        Me.mesComboBox.Location = New System.Drawing.Point(9, 40)
        Me.mesComboBox.Name = "mesComboBox"
        Me.mesComboBox.Size = New System.Drawing.Size(84, 23)
        Me.mesComboBox.TabIndex = 0
        '
        'numeroTextBox
        '
        Me.numeroTextBox.Enabled = False
        Me.numeroTextBox.Location = New System.Drawing.Point(102, 40)
        Me.numeroTextBox.Name = "numeroTextBox"
        Me.numeroTextBox.Size = New System.Drawing.Size(55, 20)
        Me.numeroTextBox.TabIndex = 1
        Me.numeroTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(99, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 20)
        Me.Label12.TabIndex = 300
        Me.Label12.Text = "Número"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 20)
        Me.Label13.TabIndex = 298
        Me.Label13.Text = "Mês"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dataGroupBox
        '
        Me.dataGroupBox.Controls.Add(Me.dataFinalTextBox)
        Me.dataGroupBox.Controls.Add(Me.dataInicialTextBox)
        Me.dataGroupBox.Controls.Add(Me.Label8)
        Me.dataGroupBox.Controls.Add(Me.Label9)
        Me.dataGroupBox.Controls.Add(Me.Label10)
        Me.dataGroupBox.Controls.Add(Me.dataTextBox)
        Me.dataGroupBox.Location = New System.Drawing.Point(15, 227)
        Me.dataGroupBox.Name = "dataGroupBox"
        Me.dataGroupBox.Size = New System.Drawing.Size(258, 68)
        Me.dataGroupBox.TabIndex = 303
        Me.dataGroupBox.TabStop = False
        Me.dataGroupBox.Text = "Por Data"
        '
        'dataFinalTextBox
        '
        Me.dataFinalTextBox.Enabled = False
        Me.dataFinalTextBox.Location = New System.Drawing.Point(175, 39)
        Me.dataFinalTextBox.Name = "dataFinalTextBox"
        Me.dataFinalTextBox.Size = New System.Drawing.Size(77, 20)
        Me.dataFinalTextBox.TabIndex = 2
        Me.dataFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dataInicialTextBox
        '
        Me.dataInicialTextBox.Enabled = False
        Me.dataInicialTextBox.Location = New System.Drawing.Point(92, 39)
        Me.dataInicialTextBox.Name = "dataInicialTextBox"
        Me.dataInicialTextBox.Size = New System.Drawing.Size(77, 20)
        Me.dataInicialTextBox.TabIndex = 1
        Me.dataInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(172, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 18)
        Me.Label8.TabIndex = 302
        Me.Label8.Text = "Data Final"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(90, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 18)
        Me.Label9.TabIndex = 300
        Me.Label9.Text = "Data Inicial"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(6, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.TabIndex = 298
        Me.Label10.Text = "Data"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dataTextBox
        '
        Me.dataTextBox.Enabled = False
        Me.dataTextBox.Location = New System.Drawing.Point(9, 39)
        Me.dataTextBox.Name = "dataTextBox"
        Me.dataTextBox.Size = New System.Drawing.Size(77, 20)
        Me.dataTextBox.TabIndex = 0
        Me.dataTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'exercicioGroupBox
        '
        Me.exercicioGroupBox.Controls.Add(Me.exercicioFinalTextBox)
        Me.exercicioGroupBox.Controls.Add(Me.exercicioInicialTextBox)
        Me.exercicioGroupBox.Controls.Add(Me.Label7)
        Me.exercicioGroupBox.Controls.Add(Me.Label1)
        Me.exercicioGroupBox.Controls.Add(Me.exercicioLabel)
        Me.exercicioGroupBox.Controls.Add(Me.exercicioTextBox)
        Me.exercicioGroupBox.Location = New System.Drawing.Point(15, 152)
        Me.exercicioGroupBox.Name = "exercicioGroupBox"
        Me.exercicioGroupBox.Size = New System.Drawing.Size(258, 69)
        Me.exercicioGroupBox.TabIndex = 288
        Me.exercicioGroupBox.TabStop = False
        Me.exercicioGroupBox.Text = "Por Exercício"
        '
        'exercicioFinalTextBox
        '
        Me.exercicioFinalTextBox.Enabled = False
        Me.exercicioFinalTextBox.Location = New System.Drawing.Point(164, 40)
        Me.exercicioFinalTextBox.Name = "exercicioFinalTextBox"
        Me.exercicioFinalTextBox.Size = New System.Drawing.Size(83, 20)
        Me.exercicioFinalTextBox.TabIndex = 2
        Me.exercicioFinalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'exercicioInicialTextBox
        '
        Me.exercicioInicialTextBox.Enabled = False
        Me.exercicioInicialTextBox.Location = New System.Drawing.Point(70, 40)
        Me.exercicioInicialTextBox.Name = "exercicioInicialTextBox"
        Me.exercicioInicialTextBox.Size = New System.Drawing.Size(85, 20)
        Me.exercicioInicialTextBox.TabIndex = 1
        Me.exercicioInicialTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(161, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 21)
        Me.Label7.TabIndex = 302
        Me.Label7.Text = "Exercício Final"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(67, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 21)
        Me.Label1.TabIndex = 300
        Me.Label1.Text = "Exercício Inicial"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'exercicioLabel
        '
        Me.exercicioLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.exercicioLabel.Location = New System.Drawing.Point(6, 16)
        Me.exercicioLabel.Name = "exercicioLabel"
        Me.exercicioLabel.Size = New System.Drawing.Size(58, 21)
        Me.exercicioLabel.TabIndex = 298
        Me.exercicioLabel.Text = "Exercício"
        Me.exercicioLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'exercicioTextBox
        '
        Me.exercicioTextBox.Enabled = False
        Me.exercicioTextBox.Location = New System.Drawing.Point(9, 40)
        Me.exercicioTextBox.Name = "exercicioTextBox"
        Me.exercicioTextBox.Size = New System.Drawing.Size(55, 20)
        Me.exercicioTextBox.TabIndex = 0
        Me.exercicioTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(365, 300)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 12)
        Me.Label38.TabIndex = 301
        Me.Label38.Text = "Campos Obrigatórios"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label6.Location = New System.Drawing.Point(-15, 301)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(667, 13)
        Me.Label6.TabIndex = 300
        Me.Label6.Text = "______________________________________________________________________________________________________________"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgressBar1.Location = New System.Drawing.Point(-1, 316)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(536, 15)
        Me.ProgressBar1.TabIndex = 299
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(15, 124)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(430, 22)
        Me.txtDescricao.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(66, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(9, 12)
        Me.Label4.TabIndex = 298
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 105)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 21)
        Me.Label3.TabIndex = 297
        Me.Label3.Text = "Descrição"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(58, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 12)
        Me.Label5.TabIndex = 295
        Me.Label5.Text = "*"
        '
        'btProcurar
        '
        Me.btProcurar.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btProcurar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btProcurar.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurar.Image = My.Resources.Resources.search
        Me.btProcurar.Location = New System.Drawing.Point(404, 79)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(41, 25)
        Me.btProcurar.TabIndex = 3
        Me.btProcurar.UseVisualStyleBackColor = False
        '
        'txtCaminho
        '
        Me.txtCaminho.BackColor = System.Drawing.SystemColors.Info
        Me.txtCaminho.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaminho.Location = New System.Drawing.Point(15, 80)
        Me.txtCaminho.MaxLength = 255
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.ReadOnly = True
        Me.txtCaminho.Size = New System.Drawing.Size(383, 22)
        Me.txtCaminho.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 21)
        Me.Label2.TabIndex = 294
        Me.Label2.Text = "Arquivo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'nameSubMenuComboBox
        '
        Me.nameSubMenuComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.nameSubMenuComboBox.FormattingEnabled = True
        Me.nameSubMenuComboBox.Location = New System.Drawing.Point(15, 37)
        Me.nameSubMenuComboBox.Name = "nameSubMenuComboBox"
        Me.nameSubMenuComboBox.Size = New System.Drawing.Size(314, 21)
        Me.nameSubMenuComboBox.TabIndex = 0
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(357, 293)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 15)
        Me.Label37.TabIndex = 302
        Me.Label37.Text = "*"
        '
        'enviandoLabel
        '
        Me.enviandoLabel.AutoSize = True
        Me.enviandoLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enviandoLabel.Location = New System.Drawing.Point(132, 3)
        Me.enviandoLabel.Name = "enviandoLabel"
        Me.enviandoLabel.Size = New System.Drawing.Size(194, 25)
        Me.enviandoLabel.TabIndex = 308
        Me.enviandoLabel.Text = "Enviando, aguarde..."
        Me.enviandoLabel.Visible = False
        '
        'FrmArquivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 358)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBotoes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmArquivos"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload de Arquivos"
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.outrosGroupBox.ResumeLayout(False)
        Me.outrosGroupBox.PerformLayout()
        Me.dataGroupBox.ResumeLayout(False)
        Me.dataGroupBox.PerformLayout()
        Me.exercicioGroupBox.ResumeLayout(False)
        Me.exercicioGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents btnEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimpar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents exercicioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents nameSubMenuComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btProcurar As System.Windows.Forms.Button
    Friend WithEvents txtCaminho As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents exercicioGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents exercicioLabel As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents exercicioFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents exercicioInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dataTextBox As System.Windows.Forms.TextBox
    Friend WithEvents outrosGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents numeroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dataFinalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dataInicialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents filtroSubMenuTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents mesComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents enviandoLabel As System.Windows.Forms.Label
End Class
