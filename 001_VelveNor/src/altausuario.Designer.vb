Partial Class altausuario
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.dd = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label61 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.impr_hoja = New System.Windows.Forms.CheckBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.max_Acc_sema = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.clase = New System.Windows.Forms.ComboBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.iban = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.MC1 = New System.Windows.Forms.MonthCalendar
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.MC2 = New System.Windows.Forms.MonthCalendar
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.desc_banco = New System.Windows.Forms.TextBox
        Me.entidad = New System.Windows.Forms.TextBox
        Me.oficina = New System.Windows.Forms.TextBox
        Me.dc = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.max_Acc_mes = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.max_Acc_dia = New System.Windows.Forms.TextBox
        Me.administrador = New System.Windows.Forms.CheckBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.phn = New System.Windows.Forms.TextBox
        Me.phe = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel1_Calendario = New System.Windows.Forms.Panel
        Me.año_Calendario = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.calendario = New System.Windows.Forms.ComboBox
        Me.cod_calendario = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.stpv = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Tcli = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.dni = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ncuenta = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ntarjeta2 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.n_pases = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.fecha_hasta = New System.Windows.Forms.TextBox
        Me.nom2 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.poblacion = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.direccion = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.n_socio = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Ntarjeta = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel4_calendario = New System.Windows.Forms.Panel
        Me.año_az15 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Calendario_az15 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az15 = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.año_az14 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Calendario_az14 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az14 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.año_az13 = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Calendario_az13 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az13 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.año_az12 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Calendario_az12 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az12 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.año_az11 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Calendario_az11 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az11 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.año_az10 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Calendario_az10 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az10 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.año_az9 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Calendario_az9 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az9 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.año_az8 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Calendario_az8 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az8 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.año_az7 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Calendario_az7 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az7 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.año_az6 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Calendario_az6 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az6 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.año_az5 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Calendario_az5 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az5 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.año_az4 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Calendario_az4 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az4 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.año_az3 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Calendario_az3 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az3 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.año_az2 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Calendario_az2 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az2 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.año_az1 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Calendario_az1 = New System.Windows.Forms.ComboBox
        Me.cod_Calendario_az1 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel3_horario = New System.Windows.Forms.Panel
        Me.hz15 = New System.Windows.Forms.ComboBox
        Me.hz14 = New System.Windows.Forms.ComboBox
        Me.hz13 = New System.Windows.Forms.ComboBox
        Me.hz12 = New System.Windows.Forms.ComboBox
        Me.hz11 = New System.Windows.Forms.ComboBox
        Me.hz10 = New System.Windows.Forms.ComboBox
        Me.hz9 = New System.Windows.Forms.ComboBox
        Me.hz8 = New System.Windows.Forms.ComboBox
        Me.hz7 = New System.Windows.Forms.ComboBox
        Me.hz6 = New System.Windows.Forms.ComboBox
        Me.hz5 = New System.Windows.Forms.ComboBox
        Me.hz4 = New System.Windows.Forms.ComboBox
        Me.hz3 = New System.Windows.Forms.ComboBox
        Me.hz2 = New System.Windows.Forms.ComboBox
        Me.hz1 = New System.Windows.Forms.ComboBox
        Me.az15 = New System.Windows.Forms.CheckBox
        Me.az14 = New System.Windows.Forms.CheckBox
        Me.az13 = New System.Windows.Forms.CheckBox
        Me.az12 = New System.Windows.Forms.CheckBox
        Me.az11 = New System.Windows.Forms.CheckBox
        Me.az10 = New System.Windows.Forms.CheckBox
        Me.az9 = New System.Windows.Forms.CheckBox
        Me.az8 = New System.Windows.Forms.CheckBox
        Me.az7 = New System.Windows.Forms.CheckBox
        Me.az6 = New System.Windows.Forms.CheckBox
        Me.az5 = New System.Windows.Forms.CheckBox
        Me.az4 = New System.Windows.Forms.CheckBox
        Me.az3 = New System.Windows.Forms.CheckBox
        Me.az2 = New System.Windows.Forms.CheckBox
        Me.az1 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.seccionalta = New System.Windows.Forms.ComboBox
        Me.departamentoALTA = New System.Windows.Forms.ComboBox
        Me.INFOEXTRAALTA = New System.Windows.Forms.TextBox
        Me.CARGOALTA = New System.Windows.Forms.TextBox
        Me.ANACIMIENTOALTA = New System.Windows.Forms.TextBox
        Me.emailalta = New System.Windows.Forms.TextBox
        Me.faltaalta = New System.Windows.Forms.TextBox
        Me.telefonoalta = New System.Windows.Forms.TextBox
        Me.apellidosalta = New System.Windows.Forms.TextBox
        Me.nombrealta = New System.Windows.Forms.TextBox
        Me.codalta = New System.Windows.Forms.TextBox
        Me.Panel2_horario = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.horarioALTA = New System.Windows.Forms.ComboBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label76 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.imagenred = New System.Windows.Forms.PictureBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.Panel1_Calendario.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4_calendario.SuspendLayout()
        Me.Panel3_horario.SuspendLayout()
        Me.Panel2_horario.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(285, 554)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(156, 32)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Tomar la Huella Dactilar"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Gainsboro
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(5, 554)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(250, 32)
        Me.Button2.TabIndex = 31
        Me.Button2.Text = "Guardar Usuario"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(871, 554)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(111, 32)
        Me.Button3.TabIndex = 27
        Me.Button3.Text = "Cancelar"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.Location = New System.Drawing.Point(386, 530)
        Me.Text1.Name = "Text1"
        Me.Text1.Size = New System.Drawing.Size(93, 20)
        Me.Text1.TabIndex = 28
        Me.Text1.Visible = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(536, 591)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(453, 12)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "No se podra guardar hasta haber tomado la huella del empleado o cancelado su oper" & _
            "acion."
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Gainsboro
        Me.Button4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Location = New System.Drawing.Point(5, 592)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(250, 32)
        Me.Button4.TabIndex = 25
        Me.Button4.Text = "Apuntarle a Curso o Abono"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = ""
        '
        'dd
        '
        Me.dd.BackColor = System.Drawing.Color.Gainsboro
        Me.dd.Enabled = False
        Me.dd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.dd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.dd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.dd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.dd.Location = New System.Drawing.Point(472, 554)
        Me.dd.Name = "dd"
        Me.dd.Size = New System.Drawing.Size(171, 32)
        Me.dd.TabIndex = 116
        Me.dd.Text = "Imprimir Tarjeta"
        Me.dd.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        Me.Timer1.Tag = "Actualizar ult usuario"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.DimGray
        Me.Label61.Location = New System.Drawing.Point(29, 507)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(157, 12)
        Me.Label61.TabIndex = 122
        Me.Label61.Text = "* = Campos Obligatorios"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gainsboro
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Location = New System.Drawing.Point(694, 500)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(100, 23)
        Me.Button11.TabIndex = 234
        Me.Button11.Text = "Webcam"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'impr_hoja
        '
        Me.impr_hoja.AutoSize = True
        Me.impr_hoja.Location = New System.Drawing.Point(236, 530)
        Me.impr_hoja.Name = "impr_hoja"
        Me.impr_hoja.Size = New System.Drawing.Size(203, 17)
        Me.impr_hoja.TabIndex = 233
        Me.impr_hoja.Text = "Imprimir hoja de alta automaticamente"
        Me.impr_hoja.UseVisualStyleBackColor = True
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(232, 488)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(145, 13)
        Me.Label74.TabIndex = 232
        Me.Label74.Text = "Maximos Accesos semanales"
        '
        'max_Acc_sema
        '
        Me.max_Acc_sema.Location = New System.Drawing.Point(386, 481)
        Me.max_Acc_sema.Name = "max_Acc_sema"
        Me.max_Acc_sema.Size = New System.Drawing.Size(65, 20)
        Me.max_Acc_sema.TabIndex = 230
        Me.max_Acc_sema.Text = "0"
        Me.max_Acc_sema.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.ForeColor = System.Drawing.Color.DarkGray
        Me.Label75.Location = New System.Drawing.Point(457, 487)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(62, 13)
        Me.Label75.TabIndex = 231
        Me.Label75.Text = "0 = ilimitado"
        '
        'clase
        '
        Me.clase.FormattingEnabled = True
        Me.clase.Items.AddRange(New Object() {"Sin determinar", "Persona", "Vehiculo"})
        Me.clase.Location = New System.Drawing.Point(590, 397)
        Me.clase.Name = "clase"
        Me.clase.Size = New System.Drawing.Size(93, 21)
        Me.clase.TabIndex = 229
        Me.clase.Text = "Sin determinar"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(551, 400)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(33, 13)
        Me.Label73.TabIndex = 228
        Me.Label73.Text = "Clase"
        '
        'iban
        '
        Me.iban.Location = New System.Drawing.Point(292, 316)
        Me.iban.MaxLength = 4
        Me.iban.Name = "iban"
        Me.iban.Size = New System.Drawing.Size(35, 20)
        Me.iban.TabIndex = 151
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(291, 298)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(32, 13)
        Me.Label85.TabIndex = 227
        Me.Label85.Text = "IBAN"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gainsboro
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(386, 414)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(131, 25)
        Me.Button9.TabIndex = 214
        Me.Button9.Text = "Tarjeta KRD13M"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'MC1
        '
        Me.MC1.Location = New System.Drawing.Point(217, 19)
        Me.MC1.Name = "MC1"
        Me.MC1.TabIndex = 181
        Me.MC1.Visible = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(442, 298)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(55, 13)
        Me.Label72.TabIndex = 213
        Me.Label72.Text = "Nº cuenta"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.Black
        Me.Label71.Location = New System.Drawing.Point(412, 298)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(22, 13)
        Me.Label71.TabIndex = 212
        Me.Label71.Text = "DC"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(368, 298)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 13)
        Me.Label70.TabIndex = 211
        Me.Label70.Text = "Oficina"
        '
        'MC2
        '
        Me.MC2.Location = New System.Drawing.Point(235, 32)
        Me.MC2.Name = "MC2"
        Me.MC2.TabIndex = 182
        Me.MC2.Visible = False
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Black
        Me.Label69.Location = New System.Drawing.Point(326, 298)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(43, 13)
        Me.Label69.TabIndex = 210
        Me.Label69.Text = "Entidad"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.Black
        Me.Label68.Location = New System.Drawing.Point(107, 298)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(112, 13)
        Me.Label68.TabIndex = 209
        Me.Label68.Text = "Descripcion de Banco"
        '
        'desc_banco
        '
        Me.desc_banco.Location = New System.Drawing.Point(110, 316)
        Me.desc_banco.MaxLength = 20
        Me.desc_banco.Name = "desc_banco"
        Me.desc_banco.Size = New System.Drawing.Size(176, 20)
        Me.desc_banco.TabIndex = 150
        '
        'entidad
        '
        Me.entidad.Location = New System.Drawing.Point(329, 316)
        Me.entidad.MaxLength = 4
        Me.entidad.Name = "entidad"
        Me.entidad.Size = New System.Drawing.Size(35, 20)
        Me.entidad.TabIndex = 152
        '
        'oficina
        '
        Me.oficina.Location = New System.Drawing.Point(370, 316)
        Me.oficina.MaxLength = 4
        Me.oficina.Name = "oficina"
        Me.oficina.Size = New System.Drawing.Size(35, 20)
        Me.oficina.TabIndex = 153
        '
        'dc
        '
        Me.dc.Location = New System.Drawing.Point(411, 316)
        Me.dc.MaxLength = 2
        Me.dc.Name = "dc"
        Me.dc.Size = New System.Drawing.Size(22, 20)
        Me.dc.TabIndex = 154
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.ForeColor = System.Drawing.Color.DarkGray
        Me.Label67.Location = New System.Drawing.Point(458, 465)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(62, 13)
        Me.Label67.TabIndex = 204
        Me.Label67.Text = "0 = ilimitado"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(232, 511)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(145, 13)
        Me.Label66.TabIndex = 203
        Me.Label66.Text = "Maximos Accesos mensuales"
        '
        'max_Acc_mes
        '
        Me.max_Acc_mes.Location = New System.Drawing.Point(386, 504)
        Me.max_Acc_mes.Name = "max_Acc_mes"
        Me.max_Acc_mes.Size = New System.Drawing.Size(65, 20)
        Me.max_Acc_mes.TabIndex = 164
        Me.max_Acc_mes.Text = "0"
        Me.max_Acc_mes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.ForeColor = System.Drawing.Color.DarkGray
        Me.Label64.Location = New System.Drawing.Point(457, 510)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(62, 13)
        Me.Label64.TabIndex = 201
        Me.Label64.Text = "0 = ilimitado"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(233, 465)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(128, 13)
        Me.Label65.TabIndex = 200
        Me.Label65.Text = "Maximos Accesos diarios "
        '
        'max_Acc_dia
        '
        Me.max_Acc_dia.Location = New System.Drawing.Point(386, 458)
        Me.max_Acc_dia.Name = "max_Acc_dia"
        Me.max_Acc_dia.Size = New System.Drawing.Size(65, 20)
        Me.max_Acc_dia.TabIndex = 163
        Me.max_Acc_dia.Text = "0"
        Me.max_Acc_dia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'administrador
        '
        Me.administrador.AutoSize = True
        Me.administrador.BackColor = System.Drawing.Color.Transparent
        Me.administrador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.administrador.ForeColor = System.Drawing.Color.Black
        Me.administrador.Location = New System.Drawing.Point(421, 160)
        Me.administrador.Name = "administrador"
        Me.administrador.Size = New System.Drawing.Size(89, 17)
        Me.administrador.TabIndex = 198
        Me.administrador.Text = "Administrador"
        Me.administrador.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Black
        Me.Label62.Location = New System.Drawing.Point(556, 477)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(78, 13)
        Me.Label62.TabIndex = 197
        Me.Label62.Text = "Precio H. Extra"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(556, 452)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(87, 13)
        Me.Label63.TabIndex = 196
        Me.Label63.Text = "Precio H. Normal"
        '
        'phn
        '
        Me.phn.Location = New System.Drawing.Point(645, 450)
        Me.phn.Name = "phn"
        Me.phn.Size = New System.Drawing.Size(40, 20)
        Me.phn.TabIndex = 195
        Me.phn.Text = "0"
        Me.phn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'phe
        '
        Me.phe.Location = New System.Drawing.Point(645, 474)
        Me.phe.Name = "phe"
        Me.phe.Size = New System.Drawing.Size(40, 20)
        Me.phe.TabIndex = 194
        Me.phe.Text = "0"
        Me.phe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(344, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 86)
        Me.GroupBox2.TabIndex = 169
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(12, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(141, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Repetir Password Numerico:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(30, 61)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(27, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Password Numerico:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(30, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 22
        '
        'Panel1_Calendario
        '
        Me.Panel1_Calendario.BackColor = System.Drawing.Color.Transparent
        Me.Panel1_Calendario.Controls.Add(Me.año_Calendario)
        Me.Panel1_Calendario.Controls.Add(Me.Label30)
        Me.Panel1_Calendario.Controls.Add(Me.Label28)
        Me.Panel1_Calendario.Controls.Add(Me.calendario)
        Me.Panel1_Calendario.Controls.Add(Me.cod_calendario)
        Me.Panel1_Calendario.Controls.Add(Me.Label29)
        Me.Panel1_Calendario.Location = New System.Drawing.Point(0, 387)
        Me.Panel1_Calendario.Name = "Panel1_Calendario"
        Me.Panel1_Calendario.Size = New System.Drawing.Size(517, 26)
        Me.Panel1_Calendario.TabIndex = 192
        Me.Panel1_Calendario.Visible = False
        '
        'año_Calendario
        '
        Me.año_Calendario.Enabled = False
        Me.año_Calendario.Location = New System.Drawing.Point(471, 4)
        Me.año_Calendario.MaxLength = 4
        Me.año_Calendario.Name = "año_Calendario"
        Me.año_Calendario.Size = New System.Drawing.Size(39, 20)
        Me.año_Calendario.TabIndex = 126
        Me.año_Calendario.Text = "0000"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(434, 7)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(29, 13)
        Me.Label30.TabIndex = 125
        Me.Label30.Text = "Año:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(159, 7)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 124
        Me.Label28.Text = "Nombre"
        '
        'calendario
        '
        Me.calendario.FormattingEnabled = True
        Me.calendario.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.calendario.Location = New System.Drawing.Point(209, 3)
        Me.calendario.Name = "calendario"
        Me.calendario.Size = New System.Drawing.Size(200, 21)
        Me.calendario.TabIndex = 159
        Me.calendario.Text = "Seleccione Calendario"
        '
        'cod_calendario
        '
        Me.cod_calendario.Location = New System.Drawing.Point(110, 4)
        Me.cod_calendario.MaxLength = 4
        Me.cod_calendario.Name = "cod_calendario"
        Me.cod_calendario.Size = New System.Drawing.Size(39, 20)
        Me.cod_calendario.TabIndex = 158
        Me.cod_calendario.Text = "0000"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 121
        Me.Label29.Text = "Codigo Calendario *:"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(258, 437)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(122, 21)
        Me.Button8.TabIndex = 191
        Me.Button8.Text = "Convertir a HEX"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gainsboro
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(258, 414)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(122, 21)
        Me.Button7.TabIndex = 190
        Me.Button7.Text = "Convertir a HEX"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'stpv
        '
        Me.stpv.Location = New System.Drawing.Point(905, 4)
        Me.stpv.Name = "stpv"
        Me.stpv.Size = New System.Drawing.Size(100, 20)
        Me.stpv.TabIndex = 189
        Me.stpv.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Tcli)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(807, 433)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 65)
        Me.GroupBox3.TabIndex = 188
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fidelizacion"
        '
        'Tcli
        '
        Me.Tcli.FormattingEnabled = True
        Me.Tcli.Location = New System.Drawing.Point(9, 35)
        Me.Tcli.Name = "Tcli"
        Me.Tcli.Size = New System.Drawing.Size(146, 21)
        Me.Tcli.TabIndex = 24
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(6, 17)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 13)
        Me.Label27.TabIndex = 66
        Me.Label27.Text = "Tipo Cliente"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(213, 180)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 187
        Me.Label26.Text = "DNI / NIF"
        '
        'dni
        '
        Me.dni.Location = New System.Drawing.Point(280, 177)
        Me.dni.Name = "dni"
        Me.dni.Size = New System.Drawing.Size(95, 20)
        Me.dni.TabIndex = 144
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(8, 319)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 13)
        Me.Label25.TabIndex = 186
        Me.Label25.Text = "Nº de Cuenta"
        '
        'ncuenta
        '
        Me.ncuenta.Location = New System.Drawing.Point(437, 316)
        Me.ncuenta.MaxLength = 20
        Me.ncuenta.Name = "ncuenta"
        Me.ncuenta.Size = New System.Drawing.Size(80, 20)
        Me.ncuenta.TabIndex = 155
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(8, 441)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(101, 13)
        Me.Label24.TabIndex = 185
        Me.Label24.Text = "Nº Tarjeta Adicional"
        '
        'ntarjeta2
        '
        Me.ntarjeta2.Location = New System.Drawing.Point(110, 438)
        Me.ntarjeta2.Name = "ntarjeta2"
        Me.ntarjeta2.Size = New System.Drawing.Size(145, 20)
        Me.ntarjeta2.TabIndex = 161
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(8, 469)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 13)
        Me.Label23.TabIndex = 180
        Me.Label23.Text = "Nº  dias fuera de Fecha"
        '
        'n_pases
        '
        Me.n_pases.Location = New System.Drawing.Point(164, 462)
        Me.n_pases.Name = "n_pases"
        Me.n_pases.Size = New System.Drawing.Size(41, 20)
        Me.n_pases.TabIndex = 163
        Me.n_pases.Text = "0"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(211, 105)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 140
        Me.Button6.Text = "<-- Buscar"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Gainsboro
        Me.Button5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Location = New System.Drawing.Point(211, 129)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 141
        Me.Button5.Text = "<-- Buscar"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(8, 134)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 13)
        Me.Label22.TabIndex = 179
        Me.Label22.Text = "Valido Hasta"
        '
        'fecha_hasta
        '
        Me.fecha_hasta.BackColor = System.Drawing.Color.LightCoral
        Me.fecha_hasta.Location = New System.Drawing.Point(110, 131)
        Me.fecha_hasta.Name = "fecha_hasta"
        Me.fecha_hasta.Size = New System.Drawing.Size(95, 20)
        Me.fecha_hasta.TabIndex = 183
        '
        'nom2
        '
        Me.nom2.AutoSize = True
        Me.nom2.BackColor = System.Drawing.Color.Transparent
        Me.nom2.ForeColor = System.Drawing.Color.Black
        Me.nom2.Location = New System.Drawing.Point(667, 444)
        Me.nom2.Name = "nom2"
        Me.nom2.Size = New System.Drawing.Size(16, 13)
        Me.nom2.TabIndex = 178
        Me.nom2.Text = "---"
        Me.nom2.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(800, 400)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 13)
        Me.Label20.TabIndex = 177
        Me.Label20.Text = "Ruta Imagen:"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(800, 416)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(178, 76)
        Me.Label21.TabIndex = 176
        Me.Label21.Text = "---"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(8, 227)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 173
        Me.Label19.Text = "Poblacion"
        '
        'poblacion
        '
        Me.poblacion.Location = New System.Drawing.Point(110, 224)
        Me.poblacion.Name = "poblacion"
        Me.poblacion.Size = New System.Drawing.Size(400, 20)
        Me.poblacion.TabIndex = 146
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(8, 203)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 172
        Me.Label18.Text = "Direccion"
        '
        'direccion
        '
        Me.direccion.Location = New System.Drawing.Point(110, 200)
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(400, 20)
        Me.direccion.TabIndex = 145
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(206, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 171
        Me.Label17.Text = "Nº Socio"
        '
        'n_socio
        '
        Me.n_socio.Location = New System.Drawing.Point(258, 15)
        Me.n_socio.Name = "n_socio"
        Me.n_socio.Size = New System.Drawing.Size(69, 20)
        Me.n_socio.TabIndex = 136
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(8, 416)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 170
        Me.Label16.Text = "Nº Tarjeta"
        '
        'Ntarjeta
        '
        Me.Ntarjeta.Location = New System.Drawing.Point(110, 414)
        Me.Ntarjeta.Name = "Ntarjeta"
        Me.Ntarjeta.Size = New System.Drawing.Size(145, 20)
        Me.Ntarjeta.TabIndex = 160
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(331, 3)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(186, 55)
        Me.CheckBox2.TabIndex = 165
        Me.CheckBox2.Text = "Este Usuario Tiene problemas con la huella ó usa password"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Panel4_calendario)
        Me.GroupBox1.Controls.Add(Me.Panel3_horario)
        Me.GroupBox1.Controls.Add(Me.az15)
        Me.GroupBox1.Controls.Add(Me.az14)
        Me.GroupBox1.Controls.Add(Me.az13)
        Me.GroupBox1.Controls.Add(Me.az12)
        Me.GroupBox1.Controls.Add(Me.az11)
        Me.GroupBox1.Controls.Add(Me.az10)
        Me.GroupBox1.Controls.Add(Me.az9)
        Me.GroupBox1.Controls.Add(Me.az8)
        Me.GroupBox1.Controls.Add(Me.az7)
        Me.GroupBox1.Controls.Add(Me.az6)
        Me.GroupBox1.Controls.Add(Me.az5)
        Me.GroupBox1.Controls.Add(Me.az4)
        Me.GroupBox1.Controls.Add(Me.az3)
        Me.GroupBox1.Controls.Add(Me.az2)
        Me.GroupBox1.Controls.Add(Me.az1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(532, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(446, 378)
        Me.GroupBox1.TabIndex = 168
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Acceso a Puertas"
        '
        'Panel4_calendario
        '
        Me.Panel4_calendario.Controls.Add(Me.año_az15)
        Me.Panel4_calendario.Controls.Add(Me.Label59)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az15)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az15)
        Me.Panel4_calendario.Controls.Add(Me.Label60)
        Me.Panel4_calendario.Controls.Add(Me.año_az14)
        Me.Panel4_calendario.Controls.Add(Me.Label57)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az14)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az14)
        Me.Panel4_calendario.Controls.Add(Me.Label58)
        Me.Panel4_calendario.Controls.Add(Me.año_az13)
        Me.Panel4_calendario.Controls.Add(Me.Label55)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az13)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az13)
        Me.Panel4_calendario.Controls.Add(Me.Label56)
        Me.Panel4_calendario.Controls.Add(Me.año_az12)
        Me.Panel4_calendario.Controls.Add(Me.Label53)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az12)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az12)
        Me.Panel4_calendario.Controls.Add(Me.Label54)
        Me.Panel4_calendario.Controls.Add(Me.año_az11)
        Me.Panel4_calendario.Controls.Add(Me.Label51)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az11)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az11)
        Me.Panel4_calendario.Controls.Add(Me.Label52)
        Me.Panel4_calendario.Controls.Add(Me.año_az10)
        Me.Panel4_calendario.Controls.Add(Me.Label49)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az10)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az10)
        Me.Panel4_calendario.Controls.Add(Me.Label50)
        Me.Panel4_calendario.Controls.Add(Me.año_az9)
        Me.Panel4_calendario.Controls.Add(Me.Label47)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az9)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az9)
        Me.Panel4_calendario.Controls.Add(Me.Label48)
        Me.Panel4_calendario.Controls.Add(Me.año_az8)
        Me.Panel4_calendario.Controls.Add(Me.Label45)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az8)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az8)
        Me.Panel4_calendario.Controls.Add(Me.Label46)
        Me.Panel4_calendario.Controls.Add(Me.año_az7)
        Me.Panel4_calendario.Controls.Add(Me.Label43)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az7)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az7)
        Me.Panel4_calendario.Controls.Add(Me.Label44)
        Me.Panel4_calendario.Controls.Add(Me.año_az6)
        Me.Panel4_calendario.Controls.Add(Me.Label41)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az6)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az6)
        Me.Panel4_calendario.Controls.Add(Me.Label42)
        Me.Panel4_calendario.Controls.Add(Me.año_az5)
        Me.Panel4_calendario.Controls.Add(Me.Label39)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az5)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az5)
        Me.Panel4_calendario.Controls.Add(Me.Label40)
        Me.Panel4_calendario.Controls.Add(Me.año_az4)
        Me.Panel4_calendario.Controls.Add(Me.Label37)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az4)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az4)
        Me.Panel4_calendario.Controls.Add(Me.Label38)
        Me.Panel4_calendario.Controls.Add(Me.año_az3)
        Me.Panel4_calendario.Controls.Add(Me.Label35)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az3)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az3)
        Me.Panel4_calendario.Controls.Add(Me.Label36)
        Me.Panel4_calendario.Controls.Add(Me.año_az2)
        Me.Panel4_calendario.Controls.Add(Me.Label33)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az2)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az2)
        Me.Panel4_calendario.Controls.Add(Me.Label34)
        Me.Panel4_calendario.Controls.Add(Me.año_az1)
        Me.Panel4_calendario.Controls.Add(Me.Label32)
        Me.Panel4_calendario.Controls.Add(Me.Calendario_az1)
        Me.Panel4_calendario.Controls.Add(Me.cod_Calendario_az1)
        Me.Panel4_calendario.Controls.Add(Me.Label31)
        Me.Panel4_calendario.Location = New System.Drawing.Point(85, 16)
        Me.Panel4_calendario.Name = "Panel4_calendario"
        Me.Panel4_calendario.Size = New System.Drawing.Size(350, 360)
        Me.Panel4_calendario.TabIndex = 122
        Me.Panel4_calendario.Visible = False
        '
        'año_az15
        '
        Me.año_az15.Enabled = False
        Me.año_az15.Location = New System.Drawing.Point(310, 334)
        Me.año_az15.MaxLength = 4
        Me.año_az15.Name = "año_az15"
        Me.año_az15.Size = New System.Drawing.Size(39, 20)
        Me.año_az15.TabIndex = 197
        Me.año_az15.Text = "0000"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(87, 337)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(44, 13)
        Me.Label59.TabIndex = 196
        Me.Label59.Text = "Nombre"
        '
        'Calendario_az15
        '
        Me.Calendario_az15.FormattingEnabled = True
        Me.Calendario_az15.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az15.Location = New System.Drawing.Point(134, 333)
        Me.Calendario_az15.Name = "Calendario_az15"
        Me.Calendario_az15.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az15.TabIndex = 195
        Me.Calendario_az15.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az15
        '
        Me.cod_Calendario_az15.Location = New System.Drawing.Point(45, 333)
        Me.cod_Calendario_az15.MaxLength = 4
        Me.cod_Calendario_az15.Name = "cod_Calendario_az15"
        Me.cod_Calendario_az15.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az15.TabIndex = 194
        Me.cod_Calendario_az15.Text = "0000"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(3, 336)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(43, 13)
        Me.Label60.TabIndex = 193
        Me.Label60.Text = "Codigo:"
        '
        'año_az14
        '
        Me.año_az14.Enabled = False
        Me.año_az14.Location = New System.Drawing.Point(310, 310)
        Me.año_az14.MaxLength = 4
        Me.año_az14.Name = "año_az14"
        Me.año_az14.Size = New System.Drawing.Size(39, 20)
        Me.año_az14.TabIndex = 192
        Me.año_az14.Text = "0000"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(87, 313)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(44, 13)
        Me.Label57.TabIndex = 191
        Me.Label57.Text = "Nombre"
        '
        'Calendario_az14
        '
        Me.Calendario_az14.FormattingEnabled = True
        Me.Calendario_az14.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az14.Location = New System.Drawing.Point(134, 309)
        Me.Calendario_az14.Name = "Calendario_az14"
        Me.Calendario_az14.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az14.TabIndex = 190
        Me.Calendario_az14.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az14
        '
        Me.cod_Calendario_az14.Location = New System.Drawing.Point(45, 309)
        Me.cod_Calendario_az14.MaxLength = 4
        Me.cod_Calendario_az14.Name = "cod_Calendario_az14"
        Me.cod_Calendario_az14.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az14.TabIndex = 189
        Me.cod_Calendario_az14.Text = "0000"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(3, 312)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(43, 13)
        Me.Label58.TabIndex = 188
        Me.Label58.Text = "Codigo:"
        '
        'año_az13
        '
        Me.año_az13.Enabled = False
        Me.año_az13.Location = New System.Drawing.Point(310, 286)
        Me.año_az13.MaxLength = 4
        Me.año_az13.Name = "año_az13"
        Me.año_az13.Size = New System.Drawing.Size(39, 20)
        Me.año_az13.TabIndex = 187
        Me.año_az13.Text = "0000"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(87, 289)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(44, 13)
        Me.Label55.TabIndex = 186
        Me.Label55.Text = "Nombre"
        '
        'Calendario_az13
        '
        Me.Calendario_az13.FormattingEnabled = True
        Me.Calendario_az13.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az13.Location = New System.Drawing.Point(134, 285)
        Me.Calendario_az13.Name = "Calendario_az13"
        Me.Calendario_az13.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az13.TabIndex = 185
        Me.Calendario_az13.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az13
        '
        Me.cod_Calendario_az13.Location = New System.Drawing.Point(45, 285)
        Me.cod_Calendario_az13.MaxLength = 4
        Me.cod_Calendario_az13.Name = "cod_Calendario_az13"
        Me.cod_Calendario_az13.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az13.TabIndex = 184
        Me.cod_Calendario_az13.Text = "0000"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(3, 288)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(43, 13)
        Me.Label56.TabIndex = 183
        Me.Label56.Text = "Codigo:"
        '
        'año_az12
        '
        Me.año_az12.Enabled = False
        Me.año_az12.Location = New System.Drawing.Point(310, 262)
        Me.año_az12.MaxLength = 4
        Me.año_az12.Name = "año_az12"
        Me.año_az12.Size = New System.Drawing.Size(39, 20)
        Me.año_az12.TabIndex = 182
        Me.año_az12.Text = "0000"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(87, 265)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(44, 13)
        Me.Label53.TabIndex = 181
        Me.Label53.Text = "Nombre"
        '
        'Calendario_az12
        '
        Me.Calendario_az12.FormattingEnabled = True
        Me.Calendario_az12.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az12.Location = New System.Drawing.Point(134, 261)
        Me.Calendario_az12.Name = "Calendario_az12"
        Me.Calendario_az12.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az12.TabIndex = 180
        Me.Calendario_az12.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az12
        '
        Me.cod_Calendario_az12.Location = New System.Drawing.Point(45, 261)
        Me.cod_Calendario_az12.MaxLength = 4
        Me.cod_Calendario_az12.Name = "cod_Calendario_az12"
        Me.cod_Calendario_az12.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az12.TabIndex = 179
        Me.cod_Calendario_az12.Text = "0000"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(3, 264)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(43, 13)
        Me.Label54.TabIndex = 178
        Me.Label54.Text = "Codigo:"
        '
        'año_az11
        '
        Me.año_az11.Enabled = False
        Me.año_az11.Location = New System.Drawing.Point(310, 239)
        Me.año_az11.MaxLength = 4
        Me.año_az11.Name = "año_az11"
        Me.año_az11.Size = New System.Drawing.Size(39, 20)
        Me.año_az11.TabIndex = 177
        Me.año_az11.Text = "0000"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(87, 242)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(44, 13)
        Me.Label51.TabIndex = 176
        Me.Label51.Text = "Nombre"
        '
        'Calendario_az11
        '
        Me.Calendario_az11.FormattingEnabled = True
        Me.Calendario_az11.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az11.Location = New System.Drawing.Point(134, 238)
        Me.Calendario_az11.Name = "Calendario_az11"
        Me.Calendario_az11.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az11.TabIndex = 175
        Me.Calendario_az11.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az11
        '
        Me.cod_Calendario_az11.Location = New System.Drawing.Point(45, 238)
        Me.cod_Calendario_az11.MaxLength = 4
        Me.cod_Calendario_az11.Name = "cod_Calendario_az11"
        Me.cod_Calendario_az11.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az11.TabIndex = 174
        Me.cod_Calendario_az11.Text = "0000"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 241)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 13)
        Me.Label52.TabIndex = 173
        Me.Label52.Text = "Codigo:"
        '
        'año_az10
        '
        Me.año_az10.Enabled = False
        Me.año_az10.Location = New System.Drawing.Point(310, 215)
        Me.año_az10.MaxLength = 4
        Me.año_az10.Name = "año_az10"
        Me.año_az10.Size = New System.Drawing.Size(39, 20)
        Me.año_az10.TabIndex = 172
        Me.año_az10.Text = "0000"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(87, 218)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 13)
        Me.Label49.TabIndex = 171
        Me.Label49.Text = "Nombre"
        '
        'Calendario_az10
        '
        Me.Calendario_az10.FormattingEnabled = True
        Me.Calendario_az10.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az10.Location = New System.Drawing.Point(134, 214)
        Me.Calendario_az10.Name = "Calendario_az10"
        Me.Calendario_az10.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az10.TabIndex = 170
        Me.Calendario_az10.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az10
        '
        Me.cod_Calendario_az10.Location = New System.Drawing.Point(45, 214)
        Me.cod_Calendario_az10.MaxLength = 4
        Me.cod_Calendario_az10.Name = "cod_Calendario_az10"
        Me.cod_Calendario_az10.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az10.TabIndex = 169
        Me.cod_Calendario_az10.Text = "0000"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 217)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 13)
        Me.Label50.TabIndex = 168
        Me.Label50.Text = "Codigo:"
        '
        'año_az9
        '
        Me.año_az9.Enabled = False
        Me.año_az9.Location = New System.Drawing.Point(310, 191)
        Me.año_az9.MaxLength = 4
        Me.año_az9.Name = "año_az9"
        Me.año_az9.Size = New System.Drawing.Size(39, 20)
        Me.año_az9.TabIndex = 167
        Me.año_az9.Text = "0000"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(87, 194)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(44, 13)
        Me.Label47.TabIndex = 166
        Me.Label47.Text = "Nombre"
        '
        'Calendario_az9
        '
        Me.Calendario_az9.FormattingEnabled = True
        Me.Calendario_az9.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az9.Location = New System.Drawing.Point(134, 190)
        Me.Calendario_az9.Name = "Calendario_az9"
        Me.Calendario_az9.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az9.TabIndex = 165
        Me.Calendario_az9.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az9
        '
        Me.cod_Calendario_az9.Location = New System.Drawing.Point(45, 190)
        Me.cod_Calendario_az9.MaxLength = 4
        Me.cod_Calendario_az9.Name = "cod_Calendario_az9"
        Me.cod_Calendario_az9.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az9.TabIndex = 164
        Me.cod_Calendario_az9.Text = "0000"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(3, 193)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(43, 13)
        Me.Label48.TabIndex = 163
        Me.Label48.Text = "Codigo:"
        '
        'año_az8
        '
        Me.año_az8.Enabled = False
        Me.año_az8.Location = New System.Drawing.Point(310, 168)
        Me.año_az8.MaxLength = 4
        Me.año_az8.Name = "año_az8"
        Me.año_az8.Size = New System.Drawing.Size(39, 20)
        Me.año_az8.TabIndex = 162
        Me.año_az8.Text = "0000"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(87, 171)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(44, 13)
        Me.Label45.TabIndex = 161
        Me.Label45.Text = "Nombre"
        '
        'Calendario_az8
        '
        Me.Calendario_az8.FormattingEnabled = True
        Me.Calendario_az8.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az8.Location = New System.Drawing.Point(134, 167)
        Me.Calendario_az8.Name = "Calendario_az8"
        Me.Calendario_az8.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az8.TabIndex = 160
        Me.Calendario_az8.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az8
        '
        Me.cod_Calendario_az8.Location = New System.Drawing.Point(45, 167)
        Me.cod_Calendario_az8.MaxLength = 4
        Me.cod_Calendario_az8.Name = "cod_Calendario_az8"
        Me.cod_Calendario_az8.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az8.TabIndex = 159
        Me.cod_Calendario_az8.Text = "0000"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(3, 170)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 158
        Me.Label46.Text = "Codigo:"
        '
        'año_az7
        '
        Me.año_az7.Enabled = False
        Me.año_az7.Location = New System.Drawing.Point(310, 145)
        Me.año_az7.MaxLength = 4
        Me.año_az7.Name = "año_az7"
        Me.año_az7.Size = New System.Drawing.Size(39, 20)
        Me.año_az7.TabIndex = 157
        Me.año_az7.Text = "0000"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(87, 148)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(44, 13)
        Me.Label43.TabIndex = 156
        Me.Label43.Text = "Nombre"
        '
        'Calendario_az7
        '
        Me.Calendario_az7.FormattingEnabled = True
        Me.Calendario_az7.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az7.Location = New System.Drawing.Point(134, 144)
        Me.Calendario_az7.Name = "Calendario_az7"
        Me.Calendario_az7.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az7.TabIndex = 155
        Me.Calendario_az7.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az7
        '
        Me.cod_Calendario_az7.Location = New System.Drawing.Point(45, 144)
        Me.cod_Calendario_az7.MaxLength = 4
        Me.cod_Calendario_az7.Name = "cod_Calendario_az7"
        Me.cod_Calendario_az7.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az7.TabIndex = 154
        Me.cod_Calendario_az7.Text = "0000"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(3, 147)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(43, 13)
        Me.Label44.TabIndex = 153
        Me.Label44.Text = "Codigo:"
        '
        'año_az6
        '
        Me.año_az6.Enabled = False
        Me.año_az6.Location = New System.Drawing.Point(310, 122)
        Me.año_az6.MaxLength = 4
        Me.año_az6.Name = "año_az6"
        Me.año_az6.Size = New System.Drawing.Size(39, 20)
        Me.año_az6.TabIndex = 152
        Me.año_az6.Text = "0000"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(87, 125)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(44, 13)
        Me.Label41.TabIndex = 151
        Me.Label41.Text = "Nombre"
        '
        'Calendario_az6
        '
        Me.Calendario_az6.FormattingEnabled = True
        Me.Calendario_az6.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az6.Location = New System.Drawing.Point(134, 121)
        Me.Calendario_az6.Name = "Calendario_az6"
        Me.Calendario_az6.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az6.TabIndex = 150
        Me.Calendario_az6.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az6
        '
        Me.cod_Calendario_az6.Location = New System.Drawing.Point(45, 121)
        Me.cod_Calendario_az6.MaxLength = 4
        Me.cod_Calendario_az6.Name = "cod_Calendario_az6"
        Me.cod_Calendario_az6.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az6.TabIndex = 149
        Me.cod_Calendario_az6.Text = "0000"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(3, 124)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(43, 13)
        Me.Label42.TabIndex = 148
        Me.Label42.Text = "Codigo:"
        '
        'año_az5
        '
        Me.año_az5.Enabled = False
        Me.año_az5.Location = New System.Drawing.Point(310, 100)
        Me.año_az5.MaxLength = 4
        Me.año_az5.Name = "año_az5"
        Me.año_az5.Size = New System.Drawing.Size(39, 20)
        Me.año_az5.TabIndex = 147
        Me.año_az5.Text = "0000"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(87, 103)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 13)
        Me.Label39.TabIndex = 146
        Me.Label39.Text = "Nombre"
        '
        'Calendario_az5
        '
        Me.Calendario_az5.FormattingEnabled = True
        Me.Calendario_az5.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az5.Location = New System.Drawing.Point(134, 99)
        Me.Calendario_az5.Name = "Calendario_az5"
        Me.Calendario_az5.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az5.TabIndex = 145
        Me.Calendario_az5.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az5
        '
        Me.cod_Calendario_az5.Location = New System.Drawing.Point(45, 99)
        Me.cod_Calendario_az5.MaxLength = 4
        Me.cod_Calendario_az5.Name = "cod_Calendario_az5"
        Me.cod_Calendario_az5.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az5.TabIndex = 144
        Me.cod_Calendario_az5.Text = "0000"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 102)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(43, 13)
        Me.Label40.TabIndex = 143
        Me.Label40.Text = "Codigo:"
        '
        'año_az4
        '
        Me.año_az4.Enabled = False
        Me.año_az4.Location = New System.Drawing.Point(310, 76)
        Me.año_az4.MaxLength = 4
        Me.año_az4.Name = "año_az4"
        Me.año_az4.Size = New System.Drawing.Size(39, 20)
        Me.año_az4.TabIndex = 142
        Me.año_az4.Text = "0000"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(87, 79)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(44, 13)
        Me.Label37.TabIndex = 141
        Me.Label37.Text = "Nombre"
        '
        'Calendario_az4
        '
        Me.Calendario_az4.FormattingEnabled = True
        Me.Calendario_az4.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az4.Location = New System.Drawing.Point(134, 75)
        Me.Calendario_az4.Name = "Calendario_az4"
        Me.Calendario_az4.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az4.TabIndex = 140
        Me.Calendario_az4.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az4
        '
        Me.cod_Calendario_az4.Location = New System.Drawing.Point(45, 75)
        Me.cod_Calendario_az4.MaxLength = 4
        Me.cod_Calendario_az4.Name = "cod_Calendario_az4"
        Me.cod_Calendario_az4.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az4.TabIndex = 139
        Me.cod_Calendario_az4.Text = "0000"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(3, 78)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 13)
        Me.Label38.TabIndex = 138
        Me.Label38.Text = "Codigo:"
        '
        'año_az3
        '
        Me.año_az3.Enabled = False
        Me.año_az3.Location = New System.Drawing.Point(310, 53)
        Me.año_az3.MaxLength = 4
        Me.año_az3.Name = "año_az3"
        Me.año_az3.Size = New System.Drawing.Size(39, 20)
        Me.año_az3.TabIndex = 137
        Me.año_az3.Text = "0000"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(87, 56)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(44, 13)
        Me.Label35.TabIndex = 136
        Me.Label35.Text = "Nombre"
        '
        'Calendario_az3
        '
        Me.Calendario_az3.FormattingEnabled = True
        Me.Calendario_az3.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az3.Location = New System.Drawing.Point(134, 52)
        Me.Calendario_az3.Name = "Calendario_az3"
        Me.Calendario_az3.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az3.TabIndex = 135
        Me.Calendario_az3.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az3
        '
        Me.cod_Calendario_az3.Location = New System.Drawing.Point(45, 52)
        Me.cod_Calendario_az3.MaxLength = 4
        Me.cod_Calendario_az3.Name = "cod_Calendario_az3"
        Me.cod_Calendario_az3.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az3.TabIndex = 134
        Me.cod_Calendario_az3.Text = "0000"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 55)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(43, 13)
        Me.Label36.TabIndex = 133
        Me.Label36.Text = "Codigo:"
        '
        'año_az2
        '
        Me.año_az2.Enabled = False
        Me.año_az2.Location = New System.Drawing.Point(310, 30)
        Me.año_az2.MaxLength = 4
        Me.año_az2.Name = "año_az2"
        Me.año_az2.Size = New System.Drawing.Size(39, 20)
        Me.año_az2.TabIndex = 132
        Me.año_az2.Text = "0000"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(87, 33)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(44, 13)
        Me.Label33.TabIndex = 131
        Me.Label33.Text = "Nombre"
        '
        'Calendario_az2
        '
        Me.Calendario_az2.FormattingEnabled = True
        Me.Calendario_az2.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az2.Location = New System.Drawing.Point(134, 29)
        Me.Calendario_az2.Name = "Calendario_az2"
        Me.Calendario_az2.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az2.TabIndex = 130
        Me.Calendario_az2.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az2
        '
        Me.cod_Calendario_az2.Location = New System.Drawing.Point(45, 29)
        Me.cod_Calendario_az2.MaxLength = 4
        Me.cod_Calendario_az2.Name = "cod_Calendario_az2"
        Me.cod_Calendario_az2.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az2.TabIndex = 129
        Me.cod_Calendario_az2.Text = "0000"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(43, 13)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "Codigo:"
        '
        'año_az1
        '
        Me.año_az1.Enabled = False
        Me.año_az1.Location = New System.Drawing.Point(310, 7)
        Me.año_az1.MaxLength = 4
        Me.año_az1.Name = "año_az1"
        Me.año_az1.Size = New System.Drawing.Size(39, 20)
        Me.año_az1.TabIndex = 127
        Me.año_az1.Text = "0000"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(87, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(44, 13)
        Me.Label32.TabIndex = 126
        Me.Label32.Text = "Nombre"
        '
        'Calendario_az1
        '
        Me.Calendario_az1.FormattingEnabled = True
        Me.Calendario_az1.Items.AddRange(New Object() {"Seleccione Pais"})
        Me.Calendario_az1.Location = New System.Drawing.Point(134, 6)
        Me.Calendario_az1.Name = "Calendario_az1"
        Me.Calendario_az1.Size = New System.Drawing.Size(172, 21)
        Me.Calendario_az1.TabIndex = 125
        Me.Calendario_az1.Text = "Seleccione Calendario"
        '
        'cod_Calendario_az1
        '
        Me.cod_Calendario_az1.Location = New System.Drawing.Point(45, 6)
        Me.cod_Calendario_az1.MaxLength = 4
        Me.cod_Calendario_az1.Name = "cod_Calendario_az1"
        Me.cod_Calendario_az1.Size = New System.Drawing.Size(39, 20)
        Me.cod_Calendario_az1.TabIndex = 124
        Me.cod_Calendario_az1.Text = "0000"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 9)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(43, 13)
        Me.Label31.TabIndex = 123
        Me.Label31.Text = "Codigo:"
        '
        'Panel3_horario
        '
        Me.Panel3_horario.Controls.Add(Me.hz15)
        Me.Panel3_horario.Controls.Add(Me.hz14)
        Me.Panel3_horario.Controls.Add(Me.hz13)
        Me.Panel3_horario.Controls.Add(Me.hz12)
        Me.Panel3_horario.Controls.Add(Me.hz11)
        Me.Panel3_horario.Controls.Add(Me.hz10)
        Me.Panel3_horario.Controls.Add(Me.hz9)
        Me.Panel3_horario.Controls.Add(Me.hz8)
        Me.Panel3_horario.Controls.Add(Me.hz7)
        Me.Panel3_horario.Controls.Add(Me.hz6)
        Me.Panel3_horario.Controls.Add(Me.hz5)
        Me.Panel3_horario.Controls.Add(Me.hz4)
        Me.Panel3_horario.Controls.Add(Me.hz3)
        Me.Panel3_horario.Controls.Add(Me.hz2)
        Me.Panel3_horario.Controls.Add(Me.hz1)
        Me.Panel3_horario.Location = New System.Drawing.Point(85, 16)
        Me.Panel3_horario.Name = "Panel3_horario"
        Me.Panel3_horario.Size = New System.Drawing.Size(350, 360)
        Me.Panel3_horario.TabIndex = 30
        '
        'hz15
        '
        Me.hz15.FormattingEnabled = True
        Me.hz15.Location = New System.Drawing.Point(12, 333)
        Me.hz15.Name = "hz15"
        Me.hz15.Size = New System.Drawing.Size(321, 21)
        Me.hz15.TabIndex = 29
        '
        'hz14
        '
        Me.hz14.FormattingEnabled = True
        Me.hz14.Location = New System.Drawing.Point(12, 309)
        Me.hz14.Name = "hz14"
        Me.hz14.Size = New System.Drawing.Size(321, 21)
        Me.hz14.TabIndex = 27
        '
        'hz13
        '
        Me.hz13.FormattingEnabled = True
        Me.hz13.Location = New System.Drawing.Point(12, 285)
        Me.hz13.Name = "hz13"
        Me.hz13.Size = New System.Drawing.Size(321, 21)
        Me.hz13.TabIndex = 26
        '
        'hz12
        '
        Me.hz12.FormattingEnabled = True
        Me.hz12.Location = New System.Drawing.Point(12, 262)
        Me.hz12.Name = "hz12"
        Me.hz12.Size = New System.Drawing.Size(321, 21)
        Me.hz12.TabIndex = 25
        '
        'hz11
        '
        Me.hz11.FormattingEnabled = True
        Me.hz11.Location = New System.Drawing.Point(12, 239)
        Me.hz11.Name = "hz11"
        Me.hz11.Size = New System.Drawing.Size(321, 21)
        Me.hz11.TabIndex = 24
        '
        'hz10
        '
        Me.hz10.FormattingEnabled = True
        Me.hz10.Location = New System.Drawing.Point(12, 215)
        Me.hz10.Name = "hz10"
        Me.hz10.Size = New System.Drawing.Size(321, 21)
        Me.hz10.TabIndex = 19
        '
        'hz9
        '
        Me.hz9.FormattingEnabled = True
        Me.hz9.Location = New System.Drawing.Point(12, 191)
        Me.hz9.Name = "hz9"
        Me.hz9.Size = New System.Drawing.Size(321, 21)
        Me.hz9.TabIndex = 17
        '
        'hz8
        '
        Me.hz8.FormattingEnabled = True
        Me.hz8.Location = New System.Drawing.Point(12, 167)
        Me.hz8.Name = "hz8"
        Me.hz8.Size = New System.Drawing.Size(321, 21)
        Me.hz8.TabIndex = 16
        '
        'hz7
        '
        Me.hz7.FormattingEnabled = True
        Me.hz7.Location = New System.Drawing.Point(12, 144)
        Me.hz7.Name = "hz7"
        Me.hz7.Size = New System.Drawing.Size(321, 21)
        Me.hz7.TabIndex = 15
        '
        'hz6
        '
        Me.hz6.FormattingEnabled = True
        Me.hz6.Location = New System.Drawing.Point(12, 121)
        Me.hz6.Name = "hz6"
        Me.hz6.Size = New System.Drawing.Size(321, 21)
        Me.hz6.TabIndex = 14
        '
        'hz5
        '
        Me.hz5.FormattingEnabled = True
        Me.hz5.Location = New System.Drawing.Point(12, 97)
        Me.hz5.Name = "hz5"
        Me.hz5.Size = New System.Drawing.Size(321, 21)
        Me.hz5.TabIndex = 9
        '
        'hz4
        '
        Me.hz4.FormattingEnabled = True
        Me.hz4.Location = New System.Drawing.Point(12, 73)
        Me.hz4.Name = "hz4"
        Me.hz4.Size = New System.Drawing.Size(321, 21)
        Me.hz4.TabIndex = 7
        '
        'hz3
        '
        Me.hz3.FormattingEnabled = True
        Me.hz3.Location = New System.Drawing.Point(12, 50)
        Me.hz3.Name = "hz3"
        Me.hz3.Size = New System.Drawing.Size(321, 21)
        Me.hz3.TabIndex = 6
        '
        'hz2
        '
        Me.hz2.FormattingEnabled = True
        Me.hz2.Location = New System.Drawing.Point(12, 27)
        Me.hz2.Name = "hz2"
        Me.hz2.Size = New System.Drawing.Size(321, 21)
        Me.hz2.TabIndex = 5
        '
        'hz1
        '
        Me.hz1.FormattingEnabled = True
        Me.hz1.Location = New System.Drawing.Point(12, 4)
        Me.hz1.Name = "hz1"
        Me.hz1.Size = New System.Drawing.Size(321, 21)
        Me.hz1.TabIndex = 28
        '
        'az15
        '
        Me.az15.AutoSize = True
        Me.az15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az15.ForeColor = System.Drawing.Color.Black
        Me.az15.Location = New System.Drawing.Point(15, 351)
        Me.az15.Name = "az15"
        Me.az15.Size = New System.Drawing.Size(72, 17)
        Me.az15.TabIndex = 28
        Me.az15.Text = "Puerta 15"
        Me.az15.UseVisualStyleBackColor = True
        '
        'az14
        '
        Me.az14.AutoSize = True
        Me.az14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az14.ForeColor = System.Drawing.Color.Black
        Me.az14.Location = New System.Drawing.Point(15, 327)
        Me.az14.Name = "az14"
        Me.az14.Size = New System.Drawing.Size(72, 17)
        Me.az14.TabIndex = 23
        Me.az14.Text = "Puerta 14"
        Me.az14.UseVisualStyleBackColor = True
        '
        'az13
        '
        Me.az13.AutoSize = True
        Me.az13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az13.ForeColor = System.Drawing.Color.Black
        Me.az13.Location = New System.Drawing.Point(15, 303)
        Me.az13.Name = "az13"
        Me.az13.Size = New System.Drawing.Size(72, 17)
        Me.az13.TabIndex = 22
        Me.az13.Text = "Puerta 13"
        Me.az13.UseVisualStyleBackColor = True
        '
        'az12
        '
        Me.az12.AutoSize = True
        Me.az12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az12.ForeColor = System.Drawing.Color.Black
        Me.az12.Location = New System.Drawing.Point(15, 280)
        Me.az12.Name = "az12"
        Me.az12.Size = New System.Drawing.Size(72, 17)
        Me.az12.TabIndex = 21
        Me.az12.Text = "Puerta 12"
        Me.az12.UseVisualStyleBackColor = True
        '
        'az11
        '
        Me.az11.AutoSize = True
        Me.az11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az11.ForeColor = System.Drawing.Color.Black
        Me.az11.Location = New System.Drawing.Point(15, 257)
        Me.az11.Name = "az11"
        Me.az11.Size = New System.Drawing.Size(72, 17)
        Me.az11.TabIndex = 20
        Me.az11.Text = "Puerta 11"
        Me.az11.UseVisualStyleBackColor = True
        '
        'az10
        '
        Me.az10.AutoSize = True
        Me.az10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az10.ForeColor = System.Drawing.Color.Black
        Me.az10.Location = New System.Drawing.Point(15, 233)
        Me.az10.Name = "az10"
        Me.az10.Size = New System.Drawing.Size(72, 17)
        Me.az10.TabIndex = 18
        Me.az10.Text = "Puerta 10"
        Me.az10.UseVisualStyleBackColor = True
        '
        'az9
        '
        Me.az9.AutoSize = True
        Me.az9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az9.ForeColor = System.Drawing.Color.Black
        Me.az9.Location = New System.Drawing.Point(15, 209)
        Me.az9.Name = "az9"
        Me.az9.Size = New System.Drawing.Size(66, 17)
        Me.az9.TabIndex = 13
        Me.az9.Text = "Puerta 9"
        Me.az9.UseVisualStyleBackColor = True
        '
        'az8
        '
        Me.az8.AutoSize = True
        Me.az8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az8.ForeColor = System.Drawing.Color.Black
        Me.az8.Location = New System.Drawing.Point(15, 185)
        Me.az8.Name = "az8"
        Me.az8.Size = New System.Drawing.Size(66, 17)
        Me.az8.TabIndex = 12
        Me.az8.Text = "Puerta 8"
        Me.az8.UseVisualStyleBackColor = True
        '
        'az7
        '
        Me.az7.AutoSize = True
        Me.az7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az7.ForeColor = System.Drawing.Color.Black
        Me.az7.Location = New System.Drawing.Point(15, 162)
        Me.az7.Name = "az7"
        Me.az7.Size = New System.Drawing.Size(66, 17)
        Me.az7.TabIndex = 11
        Me.az7.Text = "Puerta 7"
        Me.az7.UseVisualStyleBackColor = True
        '
        'az6
        '
        Me.az6.AutoSize = True
        Me.az6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az6.ForeColor = System.Drawing.Color.Black
        Me.az6.Location = New System.Drawing.Point(15, 139)
        Me.az6.Name = "az6"
        Me.az6.Size = New System.Drawing.Size(66, 17)
        Me.az6.TabIndex = 10
        Me.az6.Text = "Puerta 6"
        Me.az6.UseVisualStyleBackColor = True
        '
        'az5
        '
        Me.az5.AutoSize = True
        Me.az5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az5.ForeColor = System.Drawing.Color.Black
        Me.az5.Location = New System.Drawing.Point(15, 115)
        Me.az5.Name = "az5"
        Me.az5.Size = New System.Drawing.Size(66, 17)
        Me.az5.TabIndex = 8
        Me.az5.Text = "Puerta 5"
        Me.az5.UseVisualStyleBackColor = True
        '
        'az4
        '
        Me.az4.AutoSize = True
        Me.az4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az4.ForeColor = System.Drawing.Color.Black
        Me.az4.Location = New System.Drawing.Point(15, 91)
        Me.az4.Name = "az4"
        Me.az4.Size = New System.Drawing.Size(66, 17)
        Me.az4.TabIndex = 3
        Me.az4.Text = "Puerta 4"
        Me.az4.UseVisualStyleBackColor = True
        '
        'az3
        '
        Me.az3.AutoSize = True
        Me.az3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az3.ForeColor = System.Drawing.Color.Black
        Me.az3.Location = New System.Drawing.Point(15, 68)
        Me.az3.Name = "az3"
        Me.az3.Size = New System.Drawing.Size(66, 17)
        Me.az3.TabIndex = 2
        Me.az3.Text = "Puerta 3"
        Me.az3.UseVisualStyleBackColor = True
        '
        'az2
        '
        Me.az2.AutoSize = True
        Me.az2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az2.ForeColor = System.Drawing.Color.Black
        Me.az2.Location = New System.Drawing.Point(15, 45)
        Me.az2.Name = "az2"
        Me.az2.Size = New System.Drawing.Size(66, 17)
        Me.az2.TabIndex = 1
        Me.az2.Text = "Puerta 2"
        Me.az2.UseVisualStyleBackColor = True
        '
        'az1
        '
        Me.az1.AutoSize = True
        Me.az1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.az1.ForeColor = System.Drawing.Color.Black
        Me.az1.Location = New System.Drawing.Point(15, 22)
        Me.az1.Name = "az1"
        Me.az1.Size = New System.Drawing.Size(66, 17)
        Me.az1.TabIndex = 27
        Me.az1.Text = "Puerta 1"
        Me.az1.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Location = New System.Drawing.Point(421, 137)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox1.TabIndex = 167
        Me.CheckBox1.Text = "Activo"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(8, 369)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 166
        Me.Label11.Text = "Seccion*"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(8, 345)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 164
        Me.Label10.Text = "Departamento*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(8, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 162
        Me.Label9.Text = "Info Extra"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(8, 251)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 160
        Me.Label8.Text = "Cargo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(8, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 158
        Me.Label7.Text = "Año Nacimiento"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(8, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 157
        Me.Label6.Text = "Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(8, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 155
        Me.Label5.Text = "Fecha Alta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Telefono"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(8, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 151
        Me.Label3.Text = "Apellidos*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Nombre*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "Codigo"
        '
        'seccionalta
        '
        Me.seccionalta.BackColor = System.Drawing.Color.LightCoral
        Me.seccionalta.FormattingEnabled = True
        Me.seccionalta.Location = New System.Drawing.Point(110, 366)
        Me.seccionalta.Name = "seccionalta"
        Me.seccionalta.Size = New System.Drawing.Size(400, 21)
        Me.seccionalta.TabIndex = 157
        '
        'departamentoALTA
        '
        Me.departamentoALTA.BackColor = System.Drawing.Color.LightCoral
        Me.departamentoALTA.FormattingEnabled = True
        Me.departamentoALTA.Location = New System.Drawing.Point(110, 342)
        Me.departamentoALTA.Name = "departamentoALTA"
        Me.departamentoALTA.Size = New System.Drawing.Size(400, 21)
        Me.departamentoALTA.TabIndex = 156
        '
        'INFOEXTRAALTA
        '
        Me.INFOEXTRAALTA.Location = New System.Drawing.Point(110, 271)
        Me.INFOEXTRAALTA.Name = "INFOEXTRAALTA"
        Me.INFOEXTRAALTA.Size = New System.Drawing.Size(400, 20)
        Me.INFOEXTRAALTA.TabIndex = 149
        '
        'CARGOALTA
        '
        Me.CARGOALTA.Location = New System.Drawing.Point(110, 248)
        Me.CARGOALTA.Name = "CARGOALTA"
        Me.CARGOALTA.Size = New System.Drawing.Size(400, 20)
        Me.CARGOALTA.TabIndex = 148
        '
        'ANACIMIENTOALTA
        '
        Me.ANACIMIENTOALTA.Location = New System.Drawing.Point(110, 177)
        Me.ANACIMIENTOALTA.Name = "ANACIMIENTOALTA"
        Me.ANACIMIENTOALTA.Size = New System.Drawing.Size(95, 20)
        Me.ANACIMIENTOALTA.TabIndex = 143
        '
        'emailalta
        '
        Me.emailalta.Location = New System.Drawing.Point(110, 154)
        Me.emailalta.Name = "emailalta"
        Me.emailalta.Size = New System.Drawing.Size(217, 20)
        Me.emailalta.TabIndex = 142
        '
        'faltaalta
        '
        Me.faltaalta.Location = New System.Drawing.Point(110, 109)
        Me.faltaalta.Name = "faltaalta"
        Me.faltaalta.Size = New System.Drawing.Size(95, 20)
        Me.faltaalta.TabIndex = 184
        '
        'telefonoalta
        '
        Me.telefonoalta.Location = New System.Drawing.Point(110, 86)
        Me.telefonoalta.Name = "telefonoalta"
        Me.telefonoalta.Size = New System.Drawing.Size(95, 20)
        Me.telefonoalta.TabIndex = 139
        '
        'apellidosalta
        '
        Me.apellidosalta.BackColor = System.Drawing.Color.LightCoral
        Me.apellidosalta.Location = New System.Drawing.Point(110, 63)
        Me.apellidosalta.Name = "apellidosalta"
        Me.apellidosalta.Size = New System.Drawing.Size(217, 20)
        Me.apellidosalta.TabIndex = 138
        '
        'nombrealta
        '
        Me.nombrealta.BackColor = System.Drawing.Color.LightCoral
        Me.nombrealta.Location = New System.Drawing.Point(110, 40)
        Me.nombrealta.Name = "nombrealta"
        Me.nombrealta.Size = New System.Drawing.Size(217, 20)
        Me.nombrealta.TabIndex = 137
        '
        'codalta
        '
        Me.codalta.Enabled = False
        Me.codalta.Location = New System.Drawing.Point(110, 15)
        Me.codalta.Name = "codalta"
        Me.codalta.Size = New System.Drawing.Size(95, 20)
        Me.codalta.TabIndex = 135
        '
        'Panel2_horario
        '
        Me.Panel2_horario.BackColor = System.Drawing.Color.Transparent
        Me.Panel2_horario.Controls.Add(Me.Label12)
        Me.Panel2_horario.Controls.Add(Me.horarioALTA)
        Me.Panel2_horario.Location = New System.Drawing.Point(0, 387)
        Me.Panel2_horario.Name = "Panel2_horario"
        Me.Panel2_horario.Size = New System.Drawing.Size(517, 26)
        Me.Panel2_horario.TabIndex = 193
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(45, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Horario*"
        '
        'horarioALTA
        '
        Me.horarioALTA.BackColor = System.Drawing.Color.LightCoral
        Me.horarioALTA.FormattingEnabled = True
        Me.horarioALTA.Location = New System.Drawing.Point(110, 3)
        Me.horarioALTA.Name = "horarioALTA"
        Me.horarioALTA.Size = New System.Drawing.Size(400, 21)
        Me.horarioALTA.TabIndex = 17
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Location = New System.Drawing.Point(670, 554)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(171, 32)
        Me.Button10.TabIndex = 124
        Me.Button10.Text = "Imprimir Hoja de Alta"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(36, 527)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(112, 13)
        Me.Label76.TabIndex = 236
        Me.Label76.Text = "= Campos Obligatorios"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightCoral
        Me.Panel1.Location = New System.Drawing.Point(15, 527)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(15, 13)
        Me.Panel1.TabIndex = 235
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Location = New System.Drawing.Point(694, 394)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 100)
        Me.PictureBox2.TabIndex = 174
        Me.PictureBox2.TabStop = False
        '
        'imagenred
        '
        Me.imagenred.BackColor = System.Drawing.Color.Transparent
        Me.imagenred.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imagenred.Location = New System.Drawing.Point(694, 392)
        Me.imagenred.Name = "imagenred"
        Me.imagenred.Size = New System.Drawing.Size(100, 100)
        Me.imagenred.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imagenred.TabIndex = 175
        Me.imagenred.TabStop = False
        Me.imagenred.Visible = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gainsboro
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(694, 527)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(100, 23)
        Me.Button12.TabIndex = 237
        Me.Button12.Text = "Buscar Imagen"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'altausuario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(989, 628)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Label76)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MC2)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.MC1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.impr_hoja)
        Me.Controls.Add(Me.Label74)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.max_Acc_sema)
        Me.Controls.Add(Me.Label61)
        Me.Controls.Add(Me.Label75)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.clase)
        Me.Controls.Add(Me.dd)
        Me.Controls.Add(Me.Label73)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.iban)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label85)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label72)
        Me.Controls.Add(Me.Panel2_horario)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.codalta)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.nombrealta)
        Me.Controls.Add(Me.apellidosalta)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.telefonoalta)
        Me.Controls.Add(Me.Label68)
        Me.Controls.Add(Me.faltaalta)
        Me.Controls.Add(Me.desc_banco)
        Me.Controls.Add(Me.emailalta)
        Me.Controls.Add(Me.entidad)
        Me.Controls.Add(Me.ANACIMIENTOALTA)
        Me.Controls.Add(Me.oficina)
        Me.Controls.Add(Me.CARGOALTA)
        Me.Controls.Add(Me.dc)
        Me.Controls.Add(Me.INFOEXTRAALTA)
        Me.Controls.Add(Me.Label67)
        Me.Controls.Add(Me.departamentoALTA)
        Me.Controls.Add(Me.Label66)
        Me.Controls.Add(Me.seccionalta)
        Me.Controls.Add(Me.max_Acc_mes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.max_Acc_dia)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.administrador)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.phn)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.phe)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel1_Calendario)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.stpv)
        Me.Controls.Add(Me.Ntarjeta)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.n_socio)
        Me.Controls.Add(Me.dni)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.direccion)
        Me.Controls.Add(Me.ncuenta)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.poblacion)
        Me.Controls.Add(Me.ntarjeta2)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.n_pases)
        Me.Controls.Add(Me.imagenred)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.nom2)
        Me.Controls.Add(Me.fecha_hasta)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "altausuario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "    Alta de usuario"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1_Calendario.ResumeLayout(False)
        Me.Panel1_Calendario.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel4_calendario.ResumeLayout(False)
        Me.Panel4_calendario.PerformLayout()
        Me.Panel3_horario.ResumeLayout(False)
        Me.Panel2_horario.ResumeLayout(False)
        Me.Panel2_horario.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
