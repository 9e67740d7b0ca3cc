<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Apuntase_a_curso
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.que = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.DataGrid1 = New System.Windows.Forms.DataGridView()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nombre = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.apellidos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.telefono = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CURSO = New System.Windows.Forms.ComboBox()
        Me.id_Curso = New System.Windows.Forms.Label()
        Me.desc_curso = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.dias = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fechalistados1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fechalistados2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pc1 = New System.Windows.Forms.TextBox()
        Me.RENOVAR = New System.Windows.Forms.CheckBox()
        Me.PAGADO = New System.Windows.Forms.CheckBox()
        Me.MC1 = New System.Windows.Forms.MonthCalendar()
        Me.pagad = New System.Windows.Forms.MonthCalendar()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.N_puerta = New System.Windows.Forms.Label()
        Me.N_puerta_2 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cod_Cal_hor = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(10, 13)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 20)
        Me.Label12.Text = "Buscar por:"
        Me.Label12.AutoSize = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(85, 10)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(130, 20)
        Me.RadioButton1.Text = "Nombre o Apellido"
        Me.RadioButton1.Checked = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(220, 10)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(70, 20)
        Me.RadioButton2.Text = "Codigo"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(295, 10)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(70, 20)
        Me.RadioButton3.Text = "Tarjeta"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(370, 10)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(110, 20)
        Me.RadioButton4.Text = "DNI / CIF / NIF"
        '
        'que
        '
        Me.que.Location = New System.Drawing.Point(485, 10)
        Me.que.Name = "que"
        Me.que.Size = New System.Drawing.Size(140, 20)
        Me.que.Text = ""
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(630, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 25)
        Me.Button4.Text = "Buscar Cliente"
        '
        'DataGrid1
        '
        Me.DataGrid1.Location = New System.Drawing.Point(10, 40)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(740, 150)
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(10, 203)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 20)
        Me.Label11.Text = "Código"
        Me.Label11.AutoSize = False
        '
        'cod
        '
        Me.cod.Location = New System.Drawing.Point(85, 200)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(60, 20)
        Me.cod.Text = ""
        Me.cod.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(150, 203)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.Text = "Nombre"
        Me.Label3.AutoSize = False
        '
        'nombre
        '
        Me.nombre.Location = New System.Drawing.Point(210, 200)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(150, 20)
        Me.nombre.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(365, 203)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.Text = "Apellidos"
        Me.Label4.AutoSize = False
        '
        'apellidos
        '
        Me.apellidos.Location = New System.Drawing.Point(425, 200)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.Size = New System.Drawing.Size(150, 20)
        Me.apellidos.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(580, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 20)
        Me.Label5.Text = "Telefono"
        Me.Label5.AutoSize = False
        '
        'telefono
        '
        Me.telefono.Location = New System.Drawing.Point(640, 200)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(110, 20)
        Me.telefono.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(10, 238)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 20)
        Me.Label8.Text = "Curso"
        Me.Label8.AutoSize = False
        '
        'CURSO
        '
        Me.CURSO.Location = New System.Drawing.Point(85, 235)
        Me.CURSO.Name = "CURSO"
        Me.CURSO.Size = New System.Drawing.Size(300, 21)
        Me.CURSO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'id_Curso
        '
        Me.id_Curso.Location = New System.Drawing.Point(390, 238)
        Me.id_Curso.Name = "id_Curso"
        Me.id_Curso.Size = New System.Drawing.Size(40, 20)
        Me.id_Curso.Text = "-"
        Me.id_Curso.AutoSize = False
        '
        'desc_curso
        '
        Me.desc_curso.Location = New System.Drawing.Point(435, 238)
        Me.desc_curso.Name = "desc_curso"
        Me.desc_curso.Size = New System.Drawing.Size(250, 20)
        Me.desc_curso.Text = "-"
        Me.desc_curso.AutoSize = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 268)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 20)
        Me.Label6.Text = "Dias"
        Me.Label6.AutoSize = False
        '
        'dias
        '
        Me.dias.Location = New System.Drawing.Point(85, 265)
        Me.dias.Name = "dias"
        Me.dias.Size = New System.Drawing.Size(60, 20)
        Me.dias.Text = "0"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(150, 268)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.Text = "Desde dia"
        Me.Label2.AutoSize = False
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(210, 265)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(90, 20)
        Me.fechalistados1.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(305, 268)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.Text = "Hasta dia"
        Me.Label1.AutoSize = False
        '
        'fechalistados2
        '
        Me.fechalistados2.Location = New System.Drawing.Point(365, 265)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Size = New System.Drawing.Size(90, 20)
        Me.fechalistados2.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(460, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 20)
        Me.Label10.Text = "Precio"
        Me.Label10.AutoSize = False
        '
        'pc1
        '
        Me.pc1.Location = New System.Drawing.Point(510, 265)
        Me.pc1.Name = "pc1"
        Me.pc1.Size = New System.Drawing.Size(80, 20)
        Me.pc1.Text = "0"
        '
        'RENOVAR
        '
        Me.RENOVAR.Location = New System.Drawing.Point(85, 295)
        Me.RENOVAR.Name = "RENOVAR"
        Me.RENOVAR.Size = New System.Drawing.Size(90, 20)
        Me.RENOVAR.Text = "Renovar"
        '
        'PAGADO
        '
        Me.PAGADO.Location = New System.Drawing.Point(180, 295)
        Me.PAGADO.Name = "PAGADO"
        Me.PAGADO.Size = New System.Drawing.Size(90, 20)
        Me.PAGADO.Text = "Pagado"
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(210, 290)
        Me.MC1.Name = "MC1"
        Me.MC1.Visible = False
        '
        'pagad
        '
        Me.pagad.Location = New System.Drawing.Point(365, 290)
        Me.pagad.Name = "pagad"
        Me.pagad.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.N_puerta)
        Me.GroupBox1.Controls.Add(Me.N_puerta_2)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.cod_Cal_hor)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 325)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(450, 80)
        Me.GroupBox1.Text = "Activa Permiso Automaticamente a:"
        Me.GroupBox1.Visible = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 20)
        Me.Label7.Text = "Puerta:"
        Me.Label7.AutoSize = False
        '
        'N_puerta
        '
        Me.N_puerta.Location = New System.Drawing.Point(75, 25)
        Me.N_puerta.Name = "N_puerta"
        Me.N_puerta.Size = New System.Drawing.Size(40, 20)
        Me.N_puerta.Text = "0"
        Me.N_puerta.AutoSize = False
        '
        'N_puerta_2
        '
        Me.N_puerta_2.Location = New System.Drawing.Point(120, 25)
        Me.N_puerta_2.Name = "N_puerta_2"
        Me.N_puerta_2.Size = New System.Drawing.Size(40, 20)
        Me.N_puerta_2.Text = "0"
        Me.N_puerta_2.AutoSize = False
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(10, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(170, 20)
        Me.Label14.Text = "Codigo Calendario / Horario:"
        Me.Label14.AutoSize = False
        '
        'cod_Cal_hor
        '
        Me.cod_Cal_hor.Location = New System.Drawing.Point(185, 50)
        Me.cod_Cal_hor.Name = "cod_Cal_hor"
        Me.cod_Cal_hor.Size = New System.Drawing.Size(60, 20)
        Me.cod_Cal_hor.Text = "0"
        Me.cod_Cal_hor.AutoSize = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(10, 500)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(180, 40)
        Me.Button3.Text = "Crear Nuevo Tipo de Curso"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(430, 500)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(180, 40)
        Me.Button1.Text = "Apuntar a Curso y Cobrar"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(630, 500)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 40)
        Me.Button2.Text = "Cerrar"
        '
        'Apuntase_a_curso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 560)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pagad)
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.PAGADO)
        Me.Controls.Add(Me.RENOVAR)
        Me.Controls.Add(Me.pc1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.fechalistados2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.fechalistados1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dias)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.desc_curso)
        Me.Controls.Add(Me.id_Curso)
        Me.Controls.Add(Me.CURSO)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.telefono)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.apellidos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.nombre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.que)
        Me.Controls.Add(Me.RadioButton4)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.Label12)
        Me.Name = "Apuntase_a_curso"
        Me.Text = "Apuntarse a Curso ó Comprar Abono"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents que As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CURSO As System.Windows.Forms.ComboBox
    Friend WithEvents id_Curso As System.Windows.Forms.Label
    Friend WithEvents desc_curso As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dias As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents fechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents fechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pc1 As System.Windows.Forms.TextBox
    Friend WithEvents RENOVAR As System.Windows.Forms.CheckBox
    Friend WithEvents PAGADO As System.Windows.Forms.CheckBox
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents pagad As System.Windows.Forms.MonthCalendar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents N_puerta As System.Windows.Forms.Label
    Friend WithEvents N_puerta_2 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cod_Cal_hor As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
