<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class contador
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
        Me.components = New System.ComponentModel.Container()
        Me.lblContador = New System.Windows.Forms.Label()
        Me.tmrContador = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblContador
        '
        Me.lblContador.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblContador.Font = New System.Drawing.Font("Microsoft Sans Serif", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContador.Location = New System.Drawing.Point(0, 0)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(134, 111)
        Me.lblContador.TabIndex = 0
        Me.lblContador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrContador
        '
        Me.tmrContador.Interval = 1000
        '
        'contador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(134, 111)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblContador)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "contador"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contador"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblContador As System.Windows.Forms.Label
    Friend WithEvents tmrContador As System.Windows.Forms.Timer

End Class
