<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLiberacaoChave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLiberacaoChave))
        Me.TxtInicio = New System.Windows.Forms.TextBox()
        Me.TxtLiberado_Ate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtChave = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtCod_Empresa = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btGrava = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'TxtInicio
        '
        Me.TxtInicio.Enabled = False
        Me.TxtInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInicio.Location = New System.Drawing.Point(69, 88)
        Me.TxtInicio.Name = "TxtInicio"
        Me.TxtInicio.Size = New System.Drawing.Size(34, 24)
        Me.TxtInicio.TabIndex = 64
        Me.TxtInicio.Visible = False
        '
        'TxtLiberado_Ate
        '
        Me.TxtLiberado_Ate.Enabled = False
        Me.TxtLiberado_Ate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLiberado_Ate.Location = New System.Drawing.Point(325, 30)
        Me.TxtLiberado_Ate.MaxLength = 10
        Me.TxtLiberado_Ate.Name = "TxtLiberado_Ate"
        Me.TxtLiberado_Ate.Size = New System.Drawing.Size(146, 23)
        Me.TxtLiberado_Ate.TabIndex = 62
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(321, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 15)
        Me.Label5.TabIndex = 61
        Me.Label5.Text = "Liberado Até"
        '
        'TxtChave
        '
        Me.TxtChave.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtChave.Location = New System.Drawing.Point(161, 30)
        Me.TxtChave.MaxLength = 20
        Me.TxtChave.Name = "TxtChave"
        Me.TxtChave.Size = New System.Drawing.Size(160, 23)
        Me.TxtChave.TabIndex = 57
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(158, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Chave de Acesso"
        '
        'TxtCod_Empresa
        '
        Me.TxtCod_Empresa.Enabled = False
        Me.TxtCod_Empresa.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCod_Empresa.Location = New System.Drawing.Point(11, 30)
        Me.TxtCod_Empresa.MaxLength = 2
        Me.TxtCod_Empresa.Name = "TxtCod_Empresa"
        Me.TxtCod_Empresa.Size = New System.Drawing.Size(146, 23)
        Me.TxtCod_Empresa.TabIndex = 59
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Código da Empresa"
        '
        'btGrava
        '
        Me.btGrava.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGrava.Image = My.Resources.Resources.save_32x32
        Me.btGrava.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btGrava.Location = New System.Drawing.Point(477, 28)
        Me.btGrava.Name = "btGrava"
        Me.btGrava.Size = New System.Drawing.Size(81, 26)
        Me.btGrava.TabIndex = 63
        Me.btGrava.Text = "          Gravar"
        Me.btGrava.UseVisualStyleBackColor = True
        '
        'FrmLiberacaoChave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 63)
        Me.Controls.Add(Me.TxtInicio)
        Me.Controls.Add(Me.btGrava)
        Me.Controls.Add(Me.TxtLiberado_Ate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TxtChave)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtCod_Empresa)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmLiberacaoChave"
        Me.Text = "Liberação de Chave"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtInicio As System.Windows.Forms.TextBox
    Friend WithEvents btGrava As System.Windows.Forms.Button
    Friend WithEvents TxtLiberado_Ate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtChave As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCod_Empresa As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
