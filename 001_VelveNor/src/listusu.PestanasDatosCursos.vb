Partial Class listusu
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.administrador.TabIndex = 130
        Me.administrador.Text = "Administrador"
        Me.administrador.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(3, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1012, 565)
        Me.TabControl1.TabIndex = 131
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Activo)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.seccion)
        Me.TabPage1.Controls.Add(Me.departamento)
        Me.TabPage1.Controls.Add(Me.INFOEXTRA)
        Me.TabPage1.Controls.Add(Me.CARGO)
        Me.TabPage1.Controls.Add(Me.ANACIMIENTO)
        Me.TabPage1.Controls.Add(Me.email)
        Me.TabPage1.Controls.Add(Me.falta)
        Me.TabPage1.Controls.Add(Me.telefono)
        Me.TabPage1.Controls.Add(Me.apellidos)
        Me.TabPage1.Controls.Add(Me.nombre)
        Me.TabPage1.Controls.Add(Me.cod)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Ntarjeta)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.fecha_hasta)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.poblacion)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.direccion)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.n_socio)
        Me.TabPage1.Controls.Add(Me.nom2)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.ntarjeta2)
        Me.TabPage1.Controls.Add(Me.MC2)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.n_pases)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.dni)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Text1)
        Me.TabPage1.Controls.Add(Me.Panel1_Calendario)
        Me.TabPage1.Controls.Add(Me.Panel2_horario)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.phn)
        Me.TabPage1.Controls.Add(Me.phe)
        Me.TabPage1.Controls.Add(Me.administrador)
        Me.TabPage1.Controls.Add(Me.imagenred)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.Label65)
        Me.TabPage1.Controls.Add(Me.max_Acc_dia)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.n_sanc_mes)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.max_Acc_mes)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.Label72)
        Me.TabPage1.Controls.Add(Me.Label71)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.Label69)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.desc_banco)
        Me.TabPage1.Controls.Add(Me.entidad)
        Me.TabPage1.Controls.Add(Me.oficina)
        Me.TabPage1.Controls.Add(Me.dc)
        Me.TabPage1.Controls.Add(Me.ncuenta)
        Me.TabPage1.Controls.Add(Me.img_t2)
        Me.TabPage1.Controls.Add(Me.img_t1)
        Me.TabPage1.Controls.Add(Me.img_huella)
        Me.TabPage1.Controls.Add(Me.Button11)
        Me.TabPage1.Controls.Add(Me.Label87)
        Me.TabPage1.Controls.Add(Me.max_Acc_sema)
        Me.TabPage1.Controls.Add(Me.Label88)
        Me.TabPage1.Controls.Add(Me.clase)
        Me.TabPage1.Controls.Add(Me.Label86)
        Me.TabPage1.Controls.Add(Me.iban)
        Me.TabPage1.Controls.Add(Me.Label85)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.PictureBox4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Datos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'imagenred
        '
        Me.imagenred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagenred.Location = New System.Drawing.Point(691, 385)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Size = New System.Drawing.Size(100, 100)
        Me.imagenred.TabIndex = 200
        Me.imagenred.TabStop = False
        Me.imagenred.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.Location = New System.Drawing.Point(691, 385)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox2.TabIndex = 201
        Me.PictureBox2.TabStop = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(454, 481)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(62, 13)
        Me.Label64.TabIndex = 202
        Me.Label64.Text = "0 = ilimitado"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(230, 436)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(128, 13)
        Me.Label65.TabIndex = 203
        Me.Label65.Text = "Maximos Accesos diarios "
        '
        'max_Acc_dia
        '
        Me.max_Acc_dia.Location = New System.Drawing.Point(383, 429)
        Me.max_Acc_dia.Name = "max_Acc_dia"
        Me.max_Acc_dia.Size = New System.Drawing.Size(65, 20)
        Me.max_Acc_dia.TabIndex = 204
        Me.max_Acc_dia.Text = "0"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(820, 495)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(75, 13)
        Me.Label24.TabIndex = 205
        Me.Label24.Text = "Sanciones mes"
        '
        'n_sanc_mes
        '
        Me.n_sanc_mes.ReadOnly = True
        Me.n_sanc_mes.Location = New System.Drawing.Point(920, 492)
        Me.n_sanc_mes.Name = "n_sanc_mes"
        Me.n_sanc_mes.Size = New System.Drawing.Size(40, 20)
        Me.n_sanc_mes.TabIndex = 206
        Me.n_sanc_mes.Text = "0"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(229, 482)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(145, 13)
        Me.Label66.TabIndex = 207
        Me.Label66.Text = "Maximos Accesos mensuales"
        '
        'max_Acc_mes
        '
        Me.max_Acc_mes.Location = New System.Drawing.Point(383, 475)
        Me.max_Acc_mes.Name = "max_Acc_mes"
        Me.max_Acc_mes.Size = New System.Drawing.Size(65, 20)
        Me.max_Acc_mes.TabIndex = 208
        Me.max_Acc_mes.Text = "0"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(9, 520)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(157, 13)
        Me.Label61.TabIndex = 209
        Me.Label61.Text = "* = Campos Obligatorios"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(439, 273)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(55, 13)
        Me.Label72.TabIndex = 210
        Me.Label72.Text = "Nº cuenta"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(409, 273)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(22, 13)
        Me.Label71.TabIndex = 211
        Me.Label71.Text = "DC"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(365, 273)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 13)
        Me.Label70.TabIndex = 212
        Me.Label70.Text = "Oficina"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(323, 273)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 213
        Me.Label69.Text = "Entidad"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(104, 273)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(112, 13)
        Me.Label68.TabIndex = 214
        Me.Label68.Text = "Descripcion de Banco"
        '
        'desc_banco
        '
        Me.desc_banco.Location = New System.Drawing.Point(107, 291)
        Me.desc_banco.Name = "desc_banco"
        Me.desc_banco.Size = New System.Drawing.Size(176, 20)
        Me.desc_banco.TabIndex = 215
        '
        'entidad
        '
        Me.entidad.Location = New System.Drawing.Point(326, 291)
        Me.entidad.Name = "entidad"
        Me.entidad.Size = New System.Drawing.Size(35, 20)
        Me.entidad.TabIndex = 216
        '
        'oficina
        '
        Me.oficina.Location = New System.Drawing.Point(367, 291)
        Me.oficina.Name = "oficina"
        Me.oficina.Size = New System.Drawing.Size(35, 20)
        Me.oficina.TabIndex = 217
        '
        'dc
        '
        Me.dc.Location = New System.Drawing.Point(408, 291)
        Me.dc.Name = "dc"
        Me.dc.Size = New System.Drawing.Size(22, 20)
        Me.dc.TabIndex = 218
        '
        'ncuenta
        '
        Me.ncuenta.Location = New System.Drawing.Point(434, 291)
        Me.ncuenta.Name = "ncuenta"
        Me.ncuenta.Size = New System.Drawing.Size(73, 20)
        Me.ncuenta.TabIndex = 219
        '
        'img_t2
        '
        Me.img_t2.BackColor = System.Drawing.Color.SteelBlue
        Me.img_t2.Location = New System.Drawing.Point(300, 437)
        Me.img_t2.Name = "img_t2"
        Me.img_t2.Size = New System.Drawing.Size(20, 20)
        Me.img_t2.TabIndex = 220
        Me.img_t2.TabStop = False
        Me.img_t2.Visible = False
        '
        'img_t1
        '
        Me.img_t1.BackColor = System.Drawing.Color.SteelBlue
        Me.img_t1.Location = New System.Drawing.Point(275, 437)
        Me.img_t1.Name = "img_t1"
        Me.img_t1.Size = New System.Drawing.Size(20, 20)
        Me.img_t1.TabIndex = 221
        Me.img_t1.TabStop = False
        Me.img_t1.Visible = False
        '
        'img_huella
        '
        Me.img_huella.BackColor = System.Drawing.Color.SeaGreen
        Me.img_huella.Location = New System.Drawing.Point(250, 437)
        Me.img_huella.Name = "img_huella"
        Me.img_huella.Size = New System.Drawing.Size(20, 20)
        Me.img_huella.TabIndex = 222
        Me.img_huella.TabStop = False
        Me.img_huella.Visible = False
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(691, 489)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 23)
        Me.Button11.TabIndex = 223
        Me.Button11.Text = "Webcam"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(230, 459)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(138, 13)
        Me.Label87.TabIndex = 224
        Me.Label87.Text = "Maximos Accesos semanales"
        '
        'max_Acc_sema
        '
        Me.max_Acc_sema.Location = New System.Drawing.Point(383, 452)
        Me.max_Acc_sema.Name = "max_Acc_sema"
        Me.max_Acc_sema.Size = New System.Drawing.Size(65, 20)
        Me.max_Acc_sema.TabIndex = 225
        Me.max_Acc_sema.Text = "0"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(454, 459)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(62, 13)
        Me.Label88.TabIndex = 226
        Me.Label88.Text = "0 = ilimitado"
        '
        'clase
        '
        Me.clase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.clase.FormattingEnabled = True
        Me.clase.Items.AddRange(New Object() {"Sin determinar"})
        Me.clase.Location = New System.Drawing.Point(590, 390)
        Me.clase.Name = "clase"
        Me.clase.Size = New System.Drawing.Size(93, 21)
        Me.clase.TabIndex = 227
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(525, 393)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(33, 13)
        Me.Label86.TabIndex = 228
        Me.Label86.Text = "Clase"
        '
        'iban
        '
        Me.iban.Location = New System.Drawing.Point(289, 291)
        Me.iban.Name = "iban"
        Me.iban.Size = New System.Drawing.Size(35, 20)
        Me.iban.TabIndex = 229
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(288, 273)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(32, 13)
        Me.Label85.TabIndex = 230
        Me.Label85.Text = "IBAN"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(820, 515)
        Me.Button2.Name = "Button2"
        Me.Button2.Visible = False
        Me.Button2.Size = New System.Drawing.Size(75, 21)
        Me.Button2.TabIndex = 231
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.MC1)
        Me.TabPage3.Controls.Add(Me.MC4)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.fechalistados2)
        Me.TabPage3.Controls.Add(Me.Label94)
        Me.TabPage3.Controls.Add(Me.fechalistados1)
        Me.TabPage3.Controls.Add(Me.Label95)
        Me.TabPage3.Controls.Add(Me.Button25)
        Me.TabPage3.Controls.Add(Me.Button4)
        Me.TabPage3.Controls.Add(Me.Button5)
        Me.TabPage3.Controls.Add(Me.Button12)
        Me.TabPage3.Controls.Add(Me.Button13)
        Me.TabPage3.Controls.Add(Me.Button14)
        Me.TabPage3.Controls.Add(Me.DataGrid4)
        Me.TabPage3.Controls.Add(Me.DataGrid1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Cursos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(363, 42)
        Me.MC1.Name = "MC1"
        Me.MC1.TabIndex = 232
        Me.MC1.Visible = False
        '
        'MC4
        '
        Me.MC4.Location = New System.Drawing.Point(587, 42)
        Me.MC4.Name = "MC4"
        Me.MC4.TabIndex = 233
        Me.MC4.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.domi)
        Me.GroupBox4.Controls.Add(Me.Label90)
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Controls.Add(Me.Label91)
        Me.GroupBox4.Controls.Add(Me.renovar)
        Me.GroupBox4.Controls.Add(Me.Label92)
        Me.GroupBox4.Controls.Add(Me.pagado)
        Me.GroupBox4.Controls.Add(Me.Label93)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Controls.Add(Me.Button15)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 44)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(990, 50)
        Me.GroupBox4.TabIndex = 234
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filtros"
        '
        'domi
        '
        Me.domi.FormattingEnabled = True
        Me.domi.Items.AddRange(New Object() {"T", "1", "0"})
        Me.domi.Location = New System.Drawing.Point(560, 19)
        Me.domi.Name = "domi"
        Me.domi.Size = New System.Drawing.Size(60, 21)
        Me.domi.TabIndex = 235
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(480, 22)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(74, 13)
        Me.Label90.TabIndex = 236
        Me.Label90.Text = "Domiciliado"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(640, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(110, 17)
        Me.CheckBox1.TabIndex = 237
        Me.CheckBox1.Text = "Solo este usuario"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(340, 22)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(48, 13)
        Me.Label91.TabIndex = 238
        Me.Label91.Text = "Renovar"
        '
        'renovar
        '
        Me.renovar.FormattingEnabled = True
        Me.renovar.Items.AddRange(New Object() {"T", "1", "0"})
        Me.renovar.Location = New System.Drawing.Point(394, 19)
        Me.renovar.Name = "renovar"
        Me.renovar.Size = New System.Drawing.Size(60, 21)
        Me.renovar.TabIndex = 239
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(200, 22)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(44, 13)
        Me.Label92.TabIndex = 240
        Me.Label92.Text = "Pagado"
        '
        'pagado
        '
        Me.pagado.FormattingEnabled = True
        Me.pagado.Items.AddRange(New Object() {"T", "1", "0"})
        Me.pagado.Location = New System.Drawing.Point(250, 19)
        Me.pagado.Name = "pagado"
        Me.pagado.Size = New System.Drawing.Size(60, 21)
        Me.pagado.TabIndex = 241
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(6, 22)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(34, 13)
        Me.Label93.TabIndex = 242
        Me.Label93.Text = "Curso"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(46, 19)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(140, 21)
        Me.ComboBox1.TabIndex = 243
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(900, 14)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(83, 30)
        Me.Button15.TabIndex = 244
        Me.Button15.Text = "Buscar"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'fechalistados2
        '
        Me.fechalistados2.Location = New System.Drawing.Point(673, 10)
        Me.fechalistados2.Name = "fechalistados2"
        Me.fechalistados2.Size = New System.Drawing.Size(93, 20)
        Me.fechalistados2.TabIndex = 245
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(612, 13)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(52, 13)
        Me.Label94.TabIndex = 246
        Me.Label94.Text = "Hasta dia"
        '
        'fechalistados1
        '
        Me.fechalistados1.Location = New System.Drawing.Point(452, 10)
        Me.fechalistados1.Name = "fechalistados1"
        Me.fechalistados1.Size = New System.Drawing.Size(93, 20)
        Me.fechalistados1.TabIndex = 247
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(391, 13)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(55, 13)
        Me.Label95.TabIndex = 248
        Me.Label95.Text = "Desde dia"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(104, 4)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(113, 34)
        Me.Button25.TabIndex = 249
        Me.Button25.Text = "Exportar a Excel"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(6, 502)
        Me.Button4.Name = "Button4"
        Me.Button4.Visible = False
        Me.Button4.Size = New System.Drawing.Size(113, 30)
        Me.Button4.TabIndex = 250
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(126, 502)
        Me.Button5.Name = "Button5"
        Me.Button5.Visible = False
        Me.Button5.Size = New System.Drawing.Size(113, 30)
        Me.Button5.TabIndex = 251
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(246, 502)
        Me.Button12.Name = "Button12"
        Me.Button12.Visible = False
        Me.Button12.Size = New System.Drawing.Size(113, 30)
        Me.Button12.TabIndex = 252
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(366, 502)
        Me.Button13.Name = "Button13"
        Me.Button13.Visible = False
        Me.Button13.Size = New System.Drawing.Size(113, 30)
        Me.Button13.TabIndex = 253
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(486, 502)
        Me.Button14.Name = "Button14"
        Me.Button14.Visible = False
        Me.Button14.Size = New System.Drawing.Size(113, 30)
        Me.Button14.TabIndex = 254
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'DataGrid4
        '
        Me.DataGrid4.AllowUserToAddRows = False
        Me.DataGrid4.AllowUserToDeleteRows = False
        Me.DataGrid4.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid4.ReadOnly = True
        Me.DataGrid4.Location = New System.Drawing.Point(6, 100)
        Me.DataGrid4.Name = "DataGrid4"
        Me.DataGrid4.Size = New System.Drawing.Size(990, 250)
        Me.DataGrid4.TabIndex = 255
        '
        'DataGrid1
        '
        Me.DataGrid1.AllowUserToAddRows = False
        Me.DataGrid1.AllowUserToDeleteRows = False
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid1.ReadOnly = True
        Me.DataGrid1.Location = New System.Drawing.Point(6, 356)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(990, 140)
        Me.DataGrid1.TabIndex = 256
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.tanticipo)
        Me.TabPage5.Controls.Add(Me.thoras)
        Me.TabPage5.Controls.Add(Me.tretraso)
        Me.TabPage5.Controls.Add(Me.FMC2)
        Me.TabPage5.Controls.Add(Me.FMC1)
        Me.TabPage5.Controls.Add(Me.FDataGrid4)
        Me.TabPage5.Controls.Add(Me.Button17)
        Me.TabPage5.Controls.Add(Me.Button18)
        Me.TabPage5.Controls.Add(Me.fechalistadosemp2)
        Me.TabPage5.Controls.Add(Me.Label97)
        Me.TabPage5.Controls.Add(Me.fechalistadosemp1)
        Me.TabPage5.Controls.Add(Me.Label98)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Fichajes"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'tanticipo
        '
        Me.tanticipo.AutoSize = True
        Me.tanticipo.Location = New System.Drawing.Point(89, 495)
        Me.tanticipo.Name = "tanticipo"
        Me.tanticipo.Size = New System.Drawing.Size(10, 13)
        Me.tanticipo.TabIndex = 257
        Me.tanticipo.Text = "-"
        '
        'thoras
        '
        Me.thoras.AutoSize = True
        Me.thoras.Location = New System.Drawing.Point(300, 495)
        Me.thoras.Name = "thoras"
        Me.thoras.Size = New System.Drawing.Size(10, 13)
        Me.thoras.TabIndex = 258
        Me.thoras.Text = "-"
        '
        'tretraso
        '
        Me.tretraso.AutoSize = True
        Me.tretraso.Location = New System.Drawing.Point(511, 495)
        Me.tretraso.Name = "tretraso"
        Me.tretraso.Size = New System.Drawing.Size(10, 13)
        Me.tretraso.TabIndex = 259
        Me.tretraso.Text = "-"
        '
        'FMC2
        '
        Me.FMC2.Location = New System.Drawing.Point(587, 42)
        Me.FMC2.Name = "FMC2"
        Me.FMC2.TabIndex = 260
        Me.FMC2.Visible = False
        '
        'FMC1
        '
        Me.FMC1.Location = New System.Drawing.Point(363, 42)
        Me.FMC1.Name = "FMC1"
        Me.FMC1.TabIndex = 261
        Me.FMC1.Visible = False
        '
        'FDataGrid4
        '
        Me.FDataGrid4.AllowUserToAddRows = False
        Me.FDataGrid4.AllowUserToDeleteRows = False
        Me.FDataGrid4.BackgroundColor = System.Drawing.Color.White
        Me.FDataGrid4.ReadOnly = True
        Me.FDataGrid4.Location = New System.Drawing.Point(89, 81)
        Me.FDataGrid4.Name = "FDataGrid4"
        Me.FDataGrid4.Size = New System.Drawing.Size(827, 409)
        Me.FDataGrid4.TabIndex = 262
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(104, 7)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(113, 34)
        Me.Button17.TabIndex = 263
        Me.Button17.Text = "Exportar a Excel"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(803, 7)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(83, 34)
        Me.Button18.TabIndex = 264
        Me.Button18.Text = "Buscar"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'fechalistadosemp2
        '
        Me.fechalistadosemp2.Location = New System.Drawing.Point(673, 10)
        Me.fechalistadosemp2.Name = "fechalistadosemp2"
        Me.fechalistadosemp2.Size = New System.Drawing.Size(93, 20)
        Me.fechalistadosemp2.TabIndex = 265
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(612, 13)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(52, 13)
        Me.Label97.TabIndex = 266
        Me.Label97.Text = "Hasta dia"
        '
        'fechalistadosemp1
        '
        Me.fechalistadosemp1.Location = New System.Drawing.Point(452, 10)
        Me.fechalistadosemp1.Name = "fechalistadosemp1"
        Me.fechalistadosemp1.Size = New System.Drawing.Size(93, 20)
        Me.fechalistadosemp1.TabIndex = 267
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(391, 13)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(55, 13)
        Me.Label98.TabIndex = 268
        Me.Label98.Text = "Desde dia"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label96)
        Me.TabPage4.Controls.Add(Me.Amc2)
        Me.TabPage4.Controls.Add(Me.Amc1)
        Me.TabPage4.Controls.Add(Me.DataGridView2)
        Me.TabPage4.Controls.Add(Me.Button16)
        Me.TabPage4.Controls.Add(Me.Button19)
        Me.TabPage4.Controls.Add(Me.Afechalistados2)
        Me.TabPage4.Controls.Add(Me.Label99)
        Me.TabPage4.Controls.Add(Me.Afechalistados1)
        Me.TabPage4.Controls.Add(Me.Label100)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1004, 539)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Accesos"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(447, 512)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(10, 13)
        Me.Label96.TabIndex = 269
        Me.Label96.Text = "-"
        '
        'Amc2
        '
        Me.Amc2.Location = New System.Drawing.Point(593, 58)
        Me.Amc2.Name = "Amc2"
        Me.Amc2.TabIndex = 270
        Me.Amc2.Visible = False
        '
        'Amc1
        '
        Me.Amc1.Location = New System.Drawing.Point(369, 58)
        Me.Amc1.Name = "Amc1"
        Me.Amc1.TabIndex = 271
        Me.Amc1.Visible = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.Location = New System.Drawing.Point(89, 97)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(827, 409)
        Me.DataGridView2.TabIndex = 272
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(104, 17)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(113, 34)
        Me.Button16.TabIndex = 273
        Me.Button16.Text = "Exportar a Excel"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(803, 17)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(83, 34)
        Me.Button19.TabIndex = 274
        Me.Button19.Text = "Buscar"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Afechalistados2
        '
        Me.Afechalistados2.Location = New System.Drawing.Point(678, 26)
        Me.Afechalistados2.Name = "Afechalistados2"
        Me.Afechalistados2.Size = New System.Drawing.Size(93, 20)
        Me.Afechalistados2.TabIndex = 275
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.ForeColor = System.Drawing.Color.Black
        Me.Label99.Location = New System.Drawing.Point(617, 29)
        Me.Label99.Name = "Label99"
    End Sub

End Class
