<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Modificar_tipo_de_codigo_de_Acceso_temporal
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
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.descripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.precio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.puerta = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Calendario_az1 = New System.Windows.Forms.ComboBox()
        Me.cod_Calendario_az1 = New System.Windows.Forms.TextBox()
        Me.año_az1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.hz1 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tipo_limitacion = New System.Windows.Forms.ComboBox()
        Me.valor_limite = New System.Windows.Forms.TextBox()
        Me.valor_adicional = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelCod = New System.Windows.Forms.Label()
        Me.LabelValor = New System.Windows.Forms.Label()
        Me.LabelValorAd = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.puerta_2 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.n_dig_cod = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.LabelValorAd.AutoSize = True
        Me.LabelValorAd.Location = New System.Drawing.Point(12, 245)
        Me.LabelValorAd.Name = "LabelValorAd"
        Me.LabelValorAd.Text = "Valor de Limitación Adicional Dias"
        Me.Controls.Add(Me.LabelValorAd)
        Me.LabelValor.AutoSize = True
        Me.LabelValor.Location = New System.Drawing.Point(12, 217)
        Me.LabelValor.Name = "LabelValor"
        Me.LabelValor.Text = "Valor de Limitación"
        Me.Controls.Add(Me.LabelValor)
        Me.LabelCod.AutoSize = True
        Me.LabelCod.Location = New System.Drawing.Point(12, 11)
        Me.LabelCod.Name = "LabelCod"
        Me.LabelCod.Text = "Codigo:"
        Me.Controls.Add(Me.LabelCod)
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(210, 8)
        Me.cod.Size = New System.Drawing.Size(200, 22)
        Me.cod.Name = "cod"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Text = "Descripción"
        '
        'descripcion
        '
        Me.descripcion.Location = New System.Drawing.Point(210, 36)
        Me.descripcion.Size = New System.Drawing.Size(200, 22)
        Me.descripcion.Name = "descripcion"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Text = "Precio"
        '
        'precio
        '
        Me.precio.Location = New System.Drawing.Point(210, 64)
        Me.precio.Size = New System.Drawing.Size(200, 22)
        Me.precio.Name = "precio"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Size = New System.Drawing.Size(380, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Text = "Puerta"
        '
        'puerta
        '
        Me.puerta.Location = New System.Drawing.Point(210, 92)
        Me.puerta.Size = New System.Drawing.Size(80, 22)
        Me.puerta.Name = "puerta"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 120)
        Me.Panel1.Size = New System.Drawing.Size(200, 60)
        Me.Panel1.Name = "Panel1"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 3)
        Me.Label4.Size = New System.Drawing.Size(380, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Text = "Calendario"
        '
        'Calendario_az1
        '
        Me.Calendario_az1.Location = New System.Drawing.Point(198, 0)
        Me.Calendario_az1.Size = New System.Drawing.Size(200, 22)
        Me.Calendario_az1.Name = "Calendario_az1"
        Me.Calendario_az1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cod_Calendario_az1
        '
        Me.cod_Calendario_az1.Location = New System.Drawing.Point(198, 28)
        Me.cod_Calendario_az1.Size = New System.Drawing.Size(60, 22)
        Me.cod_Calendario_az1.Name = "cod_Calendario_az1"
        '
        'año_az1
        '
        Me.año_az1.Location = New System.Drawing.Point(263, 28)
        Me.año_az1.Size = New System.Drawing.Size(60, 22)
        Me.año_az1.Name = "año_az1"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 123)
        Me.Label5.Size = New System.Drawing.Size(380, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Text = "Horario"
        '
        'hz1
        '
        Me.hz1.Location = New System.Drawing.Point(210, 120)
        Me.hz1.Size = New System.Drawing.Size(200, 22)
        Me.hz1.Name = "hz1"
        Me.hz1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 189)
        Me.Label6.Size = New System.Drawing.Size(380, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Text = "Tipo de limitación"
        '
        'tipo_limitacion
        '
        Me.tipo_limitacion.Location = New System.Drawing.Point(210, 186)
        Me.tipo_limitacion.Size = New System.Drawing.Size(200, 22)
        Me.tipo_limitacion.Name = "tipo_limitacion"
        Me.tipo_limitacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'valor_limite
        '
        Me.valor_limite.Location = New System.Drawing.Point(210, 214)
        Me.valor_limite.Size = New System.Drawing.Size(200, 22)
        Me.valor_limite.Name = "valor_limite"
        '
        'valor_adicional
        '
        Me.valor_adicional.Location = New System.Drawing.Point(210, 242)
        Me.valor_adicional.Size = New System.Drawing.Size(200, 22)
        Me.valor_adicional.Name = "valor_adicional"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 326)
        Me.Button1.Size = New System.Drawing.Size(150, 24)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Guardar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(300, 326)
        Me.Button2.Size = New System.Drawing.Size(150, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Cerrar"
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(300, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Text = "Puerta 2"
        '
        'puerta_2
        '
        Me.puerta_2.Location = New System.Drawing.Point(355, 92)
        Me.puerta_2.Size = New System.Drawing.Size(83, 22)
        Me.puerta_2.Name = "puerta_2"
        Me.puerta_2.Items.AddRange(New Object() {"Seleccione", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.puerta_2.Text = "Seleccione"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 273)
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Text = "Maximos digitos del codigo"
        '
        'n_dig_cod
        '
        Me.n_dig_cod.Location = New System.Drawing.Point(210, 270)
        Me.n_dig_cod.Size = New System.Drawing.Size(42, 22)
        Me.n_dig_cod.Name = "n_dig_cod"
        Me.n_dig_cod.Text = "10"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(12, 296)
        Me.CheckBox1.Size = New System.Drawing.Size(430, 22)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "No generar codigo, solicitar leerlo. ( p.e.: usar tarjeta )"
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.descripcion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.precio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.puerta)
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Calendario_az1)
        Me.Panel1.Controls.Add(Me.cod_Calendario_az1)
        Me.Panel1.Controls.Add(Me.año_az1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.hz1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tipo_limitacion)
        Me.Controls.Add(Me.valor_limite)
        Me.Controls.Add(Me.valor_adicional)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.puerta_2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.n_dig_cod)
        Me.Controls.Add(Me.CheckBox1)
        '
        'Modificar_tipo_de_codigo_de_Acceso_temporal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(460, 360)
        Me.Name = "Modificar_tipo_de_codigo_de_Acceso_temporal"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modificar tipo de codigo de acceso temporal"
        Me.cod.Enabled = False
        Me.Panel1.Size = New System.Drawing.Size(400, 60)
        Me.Calendario_az1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.tipo_limitacion.Items.AddRange(New Object() {"Pases", "Dias", "Pases y Dias"})
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents descripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents precio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents puerta As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az1 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az1 As System.Windows.Forms.TextBox
    Friend WithEvents año_az1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents hz1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tipo_limitacion As System.Windows.Forms.ComboBox
    Friend WithEvents valor_limite As System.Windows.Forms.TextBox
    Friend WithEvents valor_adicional As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents LabelCod As System.Windows.Forms.Label
    Friend WithEvents LabelValor As System.Windows.Forms.Label
    Friend WithEvents LabelValorAd As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents puerta_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents n_dig_cod As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
