<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kiosko_Navegador
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.WebBrowser1 = New VelveNor.NavegadorPasarela()
        Me.NOP = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(800, 500)
        '
        'NOP
        '
        Me.NOP.Location = New System.Drawing.Point(10, 520)
        Me.NOP.Name = "NOP"
        Me.NOP.Size = New System.Drawing.Size(200, 30)
        Me.NOP.Text = "0"
        Me.NOP.AutoSize = False
        Me.NOP.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(560, 510)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(220, 70)
        Me.Button1.Text = "Cancelar"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'Kiosko_Navegador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.NOP)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Name = "Kiosko_Navegador"
        Me.Text = "Pago"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As VelveNor.NavegadorPasarela
    Friend WithEvents NOP As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
