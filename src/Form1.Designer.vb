<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCapturar = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.picTela = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnLimpar = New System.Windows.Forms.Button()
        Me.chkContador = New System.Windows.Forms.CheckBox()
        Me.nupContador = New System.Windows.Forms.NumericUpDown()
        CType(Me.picTela, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nupContador, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCapturar
        '
        Me.btnCapturar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCapturar.Location = New System.Drawing.Point(12, 12)
        Me.btnCapturar.Name = "btnCapturar"
        Me.btnCapturar.Size = New System.Drawing.Size(93, 37)
        Me.btnCapturar.TabIndex = 0
        Me.btnCapturar.Text = "Capturar"
        Me.btnCapturar.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Enabled = False
        Me.btnSalvar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvar.Location = New System.Drawing.Point(111, 12)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(93, 37)
        Me.btnSalvar.TabIndex = 1
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'picTela
        '
        Me.picTela.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.picTela.Location = New System.Drawing.Point(0, 59)
        Me.picTela.Name = "picTela"
        Me.picTela.Size = New System.Drawing.Size(713, 548)
        Me.picTela.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTela.TabIndex = 2
        Me.picTela.TabStop = False
        '
        'btnLimpar
        '
        Me.btnLimpar.Enabled = False
        Me.btnLimpar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLimpar.Location = New System.Drawing.Point(210, 12)
        Me.btnLimpar.Name = "btnLimpar"
        Me.btnLimpar.Size = New System.Drawing.Size(93, 37)
        Me.btnLimpar.TabIndex = 3
        Me.btnLimpar.Text = "Limpar"
        Me.btnLimpar.UseVisualStyleBackColor = True
        '
        'chkContador
        '
        Me.chkContador.AutoSize = True
        Me.chkContador.Location = New System.Drawing.Point(309, 18)
        Me.chkContador.Name = "chkContador"
        Me.chkContador.Size = New System.Drawing.Size(72, 17)
        Me.chkContador.TabIndex = 4
        Me.chkContador.Text = "Contador:"
        Me.chkContador.UseVisualStyleBackColor = True
        '
        'nupContador
        '
        Me.nupContador.Enabled = False
        Me.nupContador.Location = New System.Drawing.Point(398, 17)
        Me.nupContador.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nupContador.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nupContador.Name = "nupContador"
        Me.nupContador.ReadOnly = True
        Me.nupContador.Size = New System.Drawing.Size(38, 20)
        Me.nupContador.TabIndex = 5
        Me.nupContador.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(713, 607)
        Me.Controls.Add(Me.nupContador)
        Me.Controls.Add(Me.chkContador)
        Me.Controls.Add(Me.btnLimpar)
        Me.Controls.Add(Me.picTela)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnCapturar)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Capturar Telas"
        CType(Me.picTela, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nupContador, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCapturar As System.Windows.Forms.Button
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents picTela As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnLimpar As System.Windows.Forms.Button
    Friend WithEvents chkContador As System.Windows.Forms.CheckBox
    Friend WithEvents nupContador As System.Windows.Forms.NumericUpDown

End Class
