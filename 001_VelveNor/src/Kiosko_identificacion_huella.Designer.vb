<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kiosko_identificacion_huella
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.resp = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(100, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(600, 40)
        Me.Label1.Text = "Pulse Identificar y ponga el dedo en el lector"
        Me.Label1.AutoSize = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(200, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(400, 90)
        Me.Button1.Text = "Identificar"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.resp)
        Me.Panel1.Location = New System.Drawing.Point(100, 260)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 80)
        Me.Panel1.Visible = False
        '
        'resp
        '
        Me.resp.Location = New System.Drawing.Point(10, 20)
        Me.resp.Name = "resp"
        Me.resp.Size = New System.Drawing.Size(580, 40)
        Me.resp.Text = ""
        Me.resp.AutoSize = False
        Me.resp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.resp.ForeColor = System.Drawing.Color.DarkRed
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(200, 380)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(400, 90)
        Me.Button2.Text = "Atras"
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Kiosko_identificacion_huella
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Kiosko_identificacion_huella"
        Me.Text = "Identificacion por huella"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents resp As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
