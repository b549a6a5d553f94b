<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUpload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUpload))
        Me.txtExercicio = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescricao = New System.Windows.Forms.TextBox()
        Me.cmbMensal = New System.Windows.Forms.ComboBox()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtExercicio1 = New System.Windows.Forms.TextBox()
        Me.btProcurar = New System.Windows.Forms.Button()
        Me.txtCaminho = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToolBotoes = New System.Windows.Forms.ToolStrip()
        Me.btnEnviar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnLimpar = New System.Windows.Forms.ToolStripButton()
        Me.btnCancelar = New System.Windows.Forms.ToolStripButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.enviandoLabel = New System.Windows.Forms.Label()
        Me.ToolBotoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtExercicio
        '
        Me.txtExercicio.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExercicio.Location = New System.Drawing.Point(5, 134)
        Me.txtExercicio.MaxLength = 4
        Me.txtExercicio.Name = "txtExercicio"
        Me.txtExercicio.Size = New System.Drawing.Size(60, 23)
        Me.txtExercicio.TabIndex = 16
        Me.txtExercicio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgressBar1.Location = New System.Drawing.Point(-6, 172)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(525, 13)
        Me.ProgressBar1.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 18)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Exercício"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Descrição"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescricao
        '
        Me.txtDescricao.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescricao.Location = New System.Drawing.Point(4, 93)
        Me.txtDescricao.MaxLength = 255
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.Size = New System.Drawing.Size(497, 23)
        Me.txtDescricao.TabIndex = 15
        '
        'cmbMensal
        '
        Me.cmbMensal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMensal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMensal.FormattingEnabled = True
        Me.cmbMensal.Items.AddRange(New Object() {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"})
        Me.cmbMensal.Location = New System.Drawing.Point(78, 134)
        Me.cmbMensal.Name = "cmbMensal"
        Me.cmbMensal.Size = New System.Drawing.Size(84, 23)
        Me.cmbMensal.TabIndex = 17
        Me.cmbMensal.Visible = False
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.Location = New System.Drawing.Point(66, 135)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(13, 18)
        Me.lbl.TabIndex = 22
        Me.lbl.Text = "-"
        Me.lbl.Visible = False
        '
        'txtExercicio1
        '
        Me.txtExercicio1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExercicio1.Location = New System.Drawing.Point(79, 134)
        Me.txtExercicio1.MaxLength = 4
        Me.txtExercicio1.Name = "txtExercicio1"
        Me.txtExercicio1.Size = New System.Drawing.Size(60, 23)
        Me.txtExercicio1.TabIndex = 18
        Me.txtExercicio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtExercicio1.Visible = False
        '
        'btProcurar
        '
        Me.btProcurar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btProcurar.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurar.Image = My.Resources.Resources.search
        Me.btProcurar.Location = New System.Drawing.Point(459, 50)
        Me.btProcurar.Name = "btProcurar"
        Me.btProcurar.Size = New System.Drawing.Size(42, 26)
        Me.btProcurar.TabIndex = 21
        Me.btProcurar.UseVisualStyleBackColor = True
        '
        'txtCaminho
        '
        Me.txtCaminho.BackColor = System.Drawing.SystemColors.Info
        Me.txtCaminho.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaminho.Location = New System.Drawing.Point(4, 51)
        Me.txtCaminho.MaxLength = 255
        Me.txtCaminho.Name = "txtCaminho"
        Me.txtCaminho.ReadOnly = True
        Me.txtCaminho.Size = New System.Drawing.Size(451, 23)
        Me.txtCaminho.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(1, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 18)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Arquivo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolBotoes
        '
        Me.ToolBotoes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ToolBotoes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEnviar, Me.ToolStripSeparator1, Me.btnLimpar, Me.btnCancelar})
        Me.ToolBotoes.Location = New System.Drawing.Point(0, 0)
        Me.ToolBotoes.Name = "ToolBotoes"
        Me.ToolBotoes.Size = New System.Drawing.Size(505, 25)
        Me.ToolBotoes.TabIndex = 258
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label4.Location = New System.Drawing.Point(-21, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(557, 13)
        Me.Label4.TabIndex = 259
        Me.Label4.Text = "______________________________________________________________________________________________________________"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(46, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(9, 12)
        Me.Label5.TabIndex = 260
        Me.Label5.Text = "*"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(59, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(9, 12)
        Me.Label6.TabIndex = 261
        Me.Label6.Text = "*"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(55, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(9, 12)
        Me.Label7.TabIndex = 262
        Me.Label7.Text = "*"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Red
        Me.Label37.Location = New System.Drawing.Point(407, 155)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 15)
        Me.Label37.TabIndex = 282
        Me.Label37.Text = "*"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(417, 157)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(89, 12)
        Me.Label38.TabIndex = 281
        Me.Label38.Text = "Campos Obrigatórios"
        '
        'enviandoLabel
        '
        Me.enviandoLabel.AutoSize = True
        Me.enviandoLabel.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.enviandoLabel.Location = New System.Drawing.Point(161, 23)
        Me.enviandoLabel.Name = "enviandoLabel"
        Me.enviandoLabel.Size = New System.Drawing.Size(194, 25)
        Me.enviandoLabel.TabIndex = 283
        Me.enviandoLabel.Text = "Enviando, aguarde..."
        Me.enviandoLabel.Visible = False
        '
        'FrmUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 186)
        Me.Controls.Add(Me.enviandoLabel)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolBotoes)
        Me.Controls.Add(Me.txtExercicio)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDescricao)
        Me.Controls.Add(Me.cmbMensal)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.txtExercicio1)
        Me.Controls.Add(Me.btProcurar)
        Me.Controls.Add(Me.txtCaminho)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUpload"
        Me.Opacity = 0.9R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload de Arquivos"
        Me.ToolBotoes.ResumeLayout(False)
        Me.ToolBotoes.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtExercicio As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescricao As System.Windows.Forms.TextBox
    Friend WithEvents cmbMensal As System.Windows.Forms.ComboBox
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtExercicio1 As System.Windows.Forms.TextBox
    Friend WithEvents btProcurar As System.Windows.Forms.Button
    Friend WithEvents txtCaminho As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolBotoes As System.Windows.Forms.ToolStrip
    Friend WithEvents btnEnviar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnLimpar As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents enviandoLabel As System.Windows.Forms.Label
End Class
