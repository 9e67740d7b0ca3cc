<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class alta_tipo_maquina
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.descripcion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.minutos = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 20)
        Me.Label2.Text = "Codigo Tipo"
        Me.Label2.AutoSize = False
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(210, 12)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(80, 20)
        Me.cod.Text = ""
        Me.cod.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 20)
        Me.Label3.Text = "Descripción tipo"
        Me.Label3.AutoSize = False
        '
        'descripcion
        '
        Me.descripcion.Location = New System.Drawing.Point(210, 42)
        Me.descripcion.Name = "descripcion"
        Me.descripcion.Size = New System.Drawing.Size(200, 20)
        Me.descripcion.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(10, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(190, 20)
        Me.Label4.Text = "Minutos duración de las reservas"
        Me.Label4.AutoSize = False
        '
        'minutos
        '
        Me.minutos.Location = New System.Drawing.Point(210, 72)
        Me.minutos.Name = "minutos"
        Me.minutos.Size = New System.Drawing.Size(80, 20)
        Me.minutos.Text = "30"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(10, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 40)
        Me.Button1.Text = "Guardar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(290, 140)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 40)
        Me.Button2.Text = "Cerrar"
        '
        'alta_tipo_maquina
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.minutos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.descripcion)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Label2)
        Me.Name = "alta_tipo_maquina"
        Me.Text = "Alta tipo maquina"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents descripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents minutos As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
