<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kiosko_reserva_maquina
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.n_pag_maquina = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.cod = New System.Windows.Forms.Label()
        Me.min_reserva = New System.Windows.Forms.Label()
        Me.dia = New System.Windows.Forms.Label()
        Me.mes = New System.Windows.Forms.Label()
        Me.ano = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.hora = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.minuto = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.aviso = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(20, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(360, 180)
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.Text = "0"
        Me.Label2.AutoSize = False
        Me.Label2.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(20, 210)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(360, 40)
        Me.Button5.Text = "Mas tipos"
        '
        'ListBox2
        '
        Me.ListBox2.Location = New System.Drawing.Point(20, 260)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(360, 180)
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'n_pag_maquina
        '
        Me.n_pag_maquina.Location = New System.Drawing.Point(20, 445)
        Me.n_pag_maquina.Name = "n_pag_maquina"
        Me.n_pag_maquina.Size = New System.Drawing.Size(60, 20)
        Me.n_pag_maquina.Text = "0"
        Me.n_pag_maquina.AutoSize = False
        Me.n_pag_maquina.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(20, 450)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(360, 40)
        Me.Button6.Text = "Mas maquinas"
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(400, 20)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(60, 25)
        Me.cod.Text = "-"
        Me.cod.AutoSize = False
        Me.cod.Visible = False
        '
        'min_reserva
        '
        Me.min_reserva.Location = New System.Drawing.Point(470, 20)
        Me.min_reserva.Name = "min_reserva"
        Me.min_reserva.Size = New System.Drawing.Size(60, 25)
        Me.min_reserva.Text = "0"
        Me.min_reserva.AutoSize = False
        Me.min_reserva.Visible = False
        '
        'dia
        '
        Me.dia.Location = New System.Drawing.Point(400, 60)
        Me.dia.Name = "dia"
        Me.dia.Size = New System.Drawing.Size(50, 30)
        Me.dia.Text = ""
        Me.dia.AutoSize = False
        Me.dia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'mes
        '
        Me.mes.Location = New System.Drawing.Point(460, 60)
        Me.mes.Name = "mes"
        Me.mes.Size = New System.Drawing.Size(50, 30)
        Me.mes.Text = ""
        Me.mes.AutoSize = False
        Me.mes.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'ano
        '
        Me.ano.Location = New System.Drawing.Point(520, 60)
        Me.ano.Name = "ano"
        Me.ano.Size = New System.Drawing.Size(80, 30)
        Me.ano.Text = ""
        Me.ano.AutoSize = False
        Me.ano.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(400, 110)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 50)
        Me.Button12.Text = "+"
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'hora
        '
        Me.hora.Location = New System.Drawing.Point(400, 165)
        Me.hora.Name = "hora"
        Me.hora.Size = New System.Drawing.Size(60, 30)
        Me.hora.Text = ""
        Me.hora.AutoSize = False
        Me.hora.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(400, 200)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 50)
        Me.Button15.Text = "-"
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Button15.Enabled = False
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(480, 110)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 50)
        Me.Button14.Text = "+"
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'minuto
        '
        Me.minuto.Location = New System.Drawing.Point(480, 165)
        Me.minuto.Name = "minuto"
        Me.minuto.Size = New System.Drawing.Size(60, 30)
        Me.minuto.Text = ""
        Me.minuto.AutoSize = False
        Me.minuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(480, 200)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(60, 50)
        Me.Button13.Text = "-"
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.Button13.Enabled = False
        '
        'aviso
        '
        Me.aviso.Location = New System.Drawing.Point(400, 270)
        Me.aviso.Name = "aviso"
        Me.aviso.Size = New System.Drawing.Size(380, 60)
        Me.aviso.Text = ""
        Me.aviso.AutoSize = False
        Me.aviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.aviso.ForeColor = System.Drawing.Color.DarkRed
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(400, 440)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(180, 80)
        Me.Button1.Text = "Reservar"
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(600, 440)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(180, 80)
        Me.Button3.Text = "Atras"
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        '
        'kiosko_reserva_maquina
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.aviso)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.minuto)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.hora)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.ano)
        Me.Controls.Add(Me.mes)
        Me.Controls.Add(Me.dia)
        Me.Controls.Add(Me.min_reserva)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.n_pag_maquina)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "kiosko_reserva_maquina"
        Me.Text = "Reservar Maquina"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents n_pag_maquina As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents cod As System.Windows.Forms.Label
    Friend WithEvents min_reserva As System.Windows.Forms.Label
    Friend WithEvents dia As System.Windows.Forms.Label
    Friend WithEvents mes As System.Windows.Forms.Label
    Friend WithEvents ano As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents hora As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents minuto As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents aviso As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
