<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bienv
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.entrada = New System.Windows.Forms.PictureBox()
        Me.salida = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.cod = New System.Windows.Forms.Label()
        Me.nombre = New System.Windows.Forms.Label()
        Me.apellidos = New System.Windows.Forms.Label()
        Me.n_tarjeta = New System.Windows.Forms.Label()
        Me.telefono = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.Label()
        Me.falta = New System.Windows.Forms.Label()
        Me.cargo = New System.Windows.Forms.Label()
        Me.anacimiento = New System.Windows.Forms.Label()
        Me.infoextra = New System.Windows.Forms.Label()
        Me.ca = New System.Windows.Forms.Label()
        Me.ci = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'entrada
        '
        Me.entrada.Location = New System.Drawing.Point(12, 8)
        Me.entrada.Size = New System.Drawing.Size(200, 48)
        Me.entrada.Name = "entrada"
        '
        'salida
        '
        Me.salida.Location = New System.Drawing.Point(12, 62)
        Me.salida.Size = New System.Drawing.Size(200, 48)
        Me.salida.Name = "salida"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(12, 116)
        Me.PictureBox2.Size = New System.Drawing.Size(200, 48)
        Me.PictureBox2.Name = "PictureBox2"
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(12, 170)
        Me.cod.Size = New System.Drawing.Size(380, 22)
        Me.cod.Name = "cod"
        Me.cod.AutoSize = True
        '
        'nombre
        '
        Me.nombre.Location = New System.Drawing.Point(12, 198)
        Me.nombre.Size = New System.Drawing.Size(380, 22)
        Me.nombre.Name = "nombre"
        Me.nombre.AutoSize = True
        '
        'apellidos
        '
        Me.apellidos.Location = New System.Drawing.Point(12, 226)
        Me.apellidos.Size = New System.Drawing.Size(380, 22)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.AutoSize = True
        '
        'n_tarjeta
        '
        Me.n_tarjeta.Location = New System.Drawing.Point(12, 254)
        Me.n_tarjeta.Size = New System.Drawing.Size(380, 22)
        Me.n_tarjeta.Name = "n_tarjeta"
        Me.n_tarjeta.AutoSize = True
        '
        'telefono
        '
        Me.telefono.Location = New System.Drawing.Point(12, 282)
        Me.telefono.Size = New System.Drawing.Size(380, 22)
        Me.telefono.Name = "telefono"
        Me.telefono.AutoSize = True
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(12, 310)
        Me.email.Size = New System.Drawing.Size(380, 22)
        Me.email.Name = "email"
        Me.email.AutoSize = True
        '
        'falta
        '
        Me.falta.Location = New System.Drawing.Point(12, 338)
        Me.falta.Size = New System.Drawing.Size(380, 22)
        Me.falta.Name = "falta"
        Me.falta.AutoSize = True
        '
        'cargo
        '
        Me.cargo.Location = New System.Drawing.Point(12, 366)
        Me.cargo.Size = New System.Drawing.Size(380, 22)
        Me.cargo.Name = "cargo"
        Me.cargo.AutoSize = True
        '
        'anacimiento
        '
        Me.anacimiento.Location = New System.Drawing.Point(12, 394)
        Me.anacimiento.Size = New System.Drawing.Size(380, 22)
        Me.anacimiento.Name = "anacimiento"
        Me.anacimiento.AutoSize = True
        '
        'infoextra
        '
        Me.infoextra.Location = New System.Drawing.Point(12, 422)
        Me.infoextra.Size = New System.Drawing.Size(380, 22)
        Me.infoextra.Name = "infoextra"
        Me.infoextra.AutoSize = True
        '
        'ca
        '
        Me.ca.Location = New System.Drawing.Point(12, 450)
        Me.ca.Size = New System.Drawing.Size(380, 22)
        Me.ca.Name = "ca"
        Me.ca.AutoSize = True
        Me.ca.Text = "Activo"
        '
        'ci
        '
        Me.ci.Location = New System.Drawing.Point(12, 478)
        Me.ci.Size = New System.Drawing.Size(380, 22)
        Me.ci.Name = "ci"
        Me.ci.AutoSize = True
        Me.ci.Text = "Inactivo"
        '
        'Timer1
        '
        Me.Timer1.Interval = 3000
        Me.Controls.Add(Me.entrada)
        Me.Controls.Add(Me.salida)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.nombre)
        Me.Controls.Add(Me.apellidos)
        Me.Controls.Add(Me.n_tarjeta)
        Me.Controls.Add(Me.telefono)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.falta)
        Me.Controls.Add(Me.cargo)
        Me.Controls.Add(Me.anacimiento)
        Me.Controls.Add(Me.infoextra)
        Me.Controls.Add(Me.ca)
        Me.Controls.Add(Me.ci)
        '
        'bienv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 546)
        Me.Name = "bienv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bienvenido"
        Me.ca.ForeColor = System.Drawing.Color.Green
        Me.ci.ForeColor = System.Drawing.Color.Red
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents entrada As System.Windows.Forms.PictureBox
    Friend WithEvents salida As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cod As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.Label
    Friend WithEvents apellidos As System.Windows.Forms.Label
    Friend WithEvents n_tarjeta As System.Windows.Forms.Label
    Friend WithEvents telefono As System.Windows.Forms.Label
    Friend WithEvents email As System.Windows.Forms.Label
    Friend WithEvents falta As System.Windows.Forms.Label
    Friend WithEvents cargo As System.Windows.Forms.Label
    Friend WithEvents anacimiento As System.Windows.Forms.Label
    Friend WithEvents infoextra As System.Windows.Forms.Label
    Friend WithEvents ca As System.Windows.Forms.Label
    Friend WithEvents ci As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
