<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alta_tipo_de_codigo_de_Acceso_temporal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.puerta_2 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.año_az1 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Calendario_az1 = New System.Windows.Forms.ComboBox()
        Me.cod_Calendario_az1 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.hz1 = New System.Windows.Forms.ComboBox()
        Me.puerta_1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Precio = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.descripcion = New System.Windows.Forms.TextBox()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tipo_limitacion = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.valor_limitacion = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.valor_limitacion_Adicional = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.n_dig_cod = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.puerta_2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.hz1)
        Me.GroupBox1.Controls.Add(Me.puerta_1)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(12, 254)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(463, 102)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Acceso a:"
        '
        'puerta_2
        '
        Me.puerta_2.FormattingEnabled = True
        Me.puerta_2.Items.AddRange(New Object() {"Seleccione", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.puerta_2.Location = New System.Drawing.Point(215, 22)
        Me.puerta_2.Name = "puerta_2"
        Me.puerta_2.Size = New System.Drawing.Size(83, 21)
        Me.puerta_2.TabIndex = 63
        Me.puerta_2.Text = "Seleccione"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(304, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(153, 25)
        Me.Button3.TabIndex = 62
        Me.Button3.Text = "Calendarios"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.año_az1)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.Calendario_az1)
        Me.Panel1.Controls.Add(Me.cod_Calendario_az1)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Location = New System.Drawing.Point(110, 54)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 32)
        Me.Panel1.TabIndex = 60
        Me.Panel1.Visible = False
        '
        'año_az1
        '
        Me.año_az1.Enabled = False
        Me.año_az1.Location = New System.Drawing.Point(309, 7)
        Me.año_az1.MaxLength = 4
        Me.año_az1.Name = "año_az1"
        Me.año_az1.Size = New System.Drawing.Size(39, 20)
        Me.año_az1.TabIndex = 132
        Me.año_az1.Text = "0000"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(86, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 12)
        Me.Label32.TabIndex = 131
        Me.Label32.Text = "Nombre"
        '
        'Calendario_az1
        '
        Me.Calendario_az1.FormattingEnabled = True
        Me.Calendario_az1.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az1.Location = New System.Drawing.Point(133, 6)
        Me.Calendario_az1.Name = "Calendario_az1"
        Me.Calendario_az1.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az1.TabIndex = 130
        Me.Calendario_az1.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az1
        '
        Me.cod_Calendario_az1.Location = New System.Drawing.Point(44, 6)
        Me.cod_Calendario_az1.MaxLength = 4
        Me.cod_Calendario_az1.Name = "cod_Calendario_az1"
        Me.cod_Calendario_az1.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az1.TabIndex = 129
        Me.cod_Calendario_az1.Text = "0000"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(2, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(37, 12)
        Me.Label31.TabIndex = 128
        Me.Label31.Text = "Codigo:"
        '
        'hz1
        '
        Me.hz1.FormattingEnabled = True
        Me.hz1.Location = New System.Drawing.Point(120, 55)
        Me.hz1.Name = "hz1"
        Me.hz1.Size = New System.Drawing.Size(321, 21)
        Me.hz1.TabIndex = 29
        '
        'puerta_1
        '
        Me.puerta_1.FormattingEnabled = True
        Me.puerta_1.Items.AddRange(New Object() {"Seleccione", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.puerta_1.Location = New System.Drawing.Point(53, 24)
        Me.puerta_1.Name = "puerta_1"
        Me.puerta_1.Size = New System.Drawing.Size(83, 21)
        Me.puerta_1.TabIndex = 2
        Me.puerta_1.Text = "Seleccione"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Calendario / Horario:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Puerta:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(12, 200)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 65
        Me.Label7.Text = "Precio"
        '
        'Precio
        '
        Me.Precio.Location = New System.Drawing.Point(14, 219)
        Me.Precio.Name = "Precio"
        Me.Precio.Size = New System.Drawing.Size(100, 20)
        Me.Precio.TabIndex = 64
        Me.Precio.Text = "0 "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(9, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Descripción Tipo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(9, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Codigo Tipo"
        '
        'descripcion
        '
        Me.descripcion.Location = New System.Drawing.Point(12, 72)
        Me.descripcion.MaxLength = 60
        Me.descripcion.Name = "descripcion"
        Me.descripcion.Size = New System.Drawing.Size(235, 20)
        Me.descripcion.TabIndex = 61
        '
        'cod
        '
        Me.cod.Enabled = False
        Me.cod.Location = New System.Drawing.Point(12, 33)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(79, 20)
        Me.cod.TabIndex = 60
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Tipo de Limitacion"
        '
        'tipo_limitacion
        '
        Me.tipo_limitacion.FormattingEnabled = True
        Me.tipo_limitacion.Items.AddRange(New Object() {"Pases", "Dias", "Pases y Dias"})
        Me.tipo_limitacion.Location = New System.Drawing.Point(13, 120)
        Me.tipo_limitacion.Name = "tipo_limitacion"
        Me.tipo_limitacion.Size = New System.Drawing.Size(101, 21)
        Me.tipo_limitacion.TabIndex = 68
        Me.tipo_limitacion.Text = "Pases"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Valor de Limitacion"
        '
        'valor_limitacion
        '
        Me.valor_limitacion.Location = New System.Drawing.Point(14, 172)
        Me.valor_limitacion.Name = "valor_limitacion"
        Me.valor_limitacion.Size = New System.Drawing.Size(100, 20)
        Me.valor_limitacion.TabIndex = 69
        Me.valor_limitacion.Text = "1"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(12, 371)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 29)
        Me.Button1.TabIndex = 71
        Me.Button1.Text = "Guardar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(362, 371)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(111, 29)
        Me.Button2.TabIndex = 72
        Me.Button2.Text = "Cerrar"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(124, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(178, 13)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "Valor de Limitacion Adicional ( Dias )"
        '
        'valor_limitacion_Adicional
        '
        Me.valor_limitacion_Adicional.Enabled = False
        Me.valor_limitacion_Adicional.Location = New System.Drawing.Point(152, 172)
        Me.valor_limitacion_Adicional.Name = "valor_limitacion_Adicional"
        Me.valor_limitacion_Adicional.Size = New System.Drawing.Size(100, 20)
        Me.valor_limitacion_Adicional.TabIndex = 73
        Me.valor_limitacion_Adicional.Text = "1"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(152, 221)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(277, 17)
        Me.CheckBox1.TabIndex = 75
        Me.CheckBox1.Text = "No generar codigo, solicitar leerlo. ( p.e.: usar tarjeta )"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(280, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(138, 13)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Nº de digitos para el Codigo"
        '
        'n_dig_cod
        '
        Me.n_dig_cod.Location = New System.Drawing.Point(283, 121)
        Me.n_dig_cod.Name = "n_dig_cod"
        Me.n_dig_cod.Size = New System.Drawing.Size(42, 20)
        Me.n_dig_cod.TabIndex = 77
        Me.n_dig_cod.Text = "10"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(145, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Puerta aux.:"
        '
        'Alta_tipo_de_codigo_de_Acceso_temporal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(490, 421)
        Me.Controls.Add(Me.n_dig_cod)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.valor_limitacion_Adicional)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.valor_limitacion)
        Me.Controls.Add(Me.tipo_limitacion)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Precio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.descripcion)
        Me.Controls.Add(Me.cod)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Alta_tipo_de_codigo_de_Acceso_temporal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "     Alta tipo de codigo de acceso temporal"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents año_az1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az1 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents hz1 As System.Windows.Forms.ComboBox
    Friend WithEvents puerta_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Precio As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents descripcion As System.Windows.Forms.TextBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tipo_limitacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents valor_limitacion As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents valor_limitacion_Adicional As System.Windows.Forms.TextBox
    Friend WithEvents puerta_2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents n_dig_cod As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
