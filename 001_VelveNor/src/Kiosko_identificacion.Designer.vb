<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kiosko_identificacion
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
        Me.ID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.password = New System.Windows.Forms.TextBox()
        Me.resp = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(150, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 30)
        Me.Label1.Text = "Codigo de usuario"
        Me.Label1.AutoSize = False
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'ID
        '
        Me.ID.Location = New System.Drawing.Point(360, 80)
        Me.ID.Name = "ID"
        Me.ID.Size = New System.Drawing.Size(250, 30)
        Me.ID.Text = ""
        Me.ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(150, 140)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 30)
        Me.Label2.Text = "Password"
        Me.Label2.AutoSize = False
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(360, 140)
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(250, 30)
        Me.password.Text = ""
        Me.password.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.password.PasswordChar = "*"c
        '
        'resp
        '
        Me.resp.Location = New System.Drawing.Point(150, 200)
        Me.resp.Name = "resp"
        Me.resp.Size = New System.Drawing.Size(460, 30)
        Me.resp.Text = ""
        Me.resp.AutoSize = False
        Me.resp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.resp.ForeColor = System.Drawing.Color.DarkRed
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(150, 260)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(460, 70)
        Me.Button1.Text = "Entrar"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(150, 350)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(460, 70)
        Me.Button2.Text = "Identificarse por Huella Dactilar"
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(150, 440)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(460, 70)
        Me.Button3.Text = "Atras"
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Kiosko_identificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.resp)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ID)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Kiosko_identificacion"
        Me.Text = "Identificacion"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents password As System.Windows.Forms.TextBox
    Friend WithEvents resp As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
