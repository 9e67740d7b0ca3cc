Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Activo = New System.Windows.Forms.CheckBox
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
        Me.seccion = New System.Windows.Forms.ComboBox
        Me.departamento = New System.Windows.Forms.ComboBox
        Me.INFOEXTRA = New System.Windows.Forms.TextBox
        Me.CARGO = New System.Windows.Forms.TextBox
        Me.ANACIMIENTO = New System.Windows.Forms.TextBox
        Me.email = New System.Windows.Forms.TextBox
        Me.falta = New System.Windows.Forms.TextBox
        Me.telefono = New System.Windows.Forms.TextBox
        Me.apellidos = New System.Windows.Forms.TextBox
        Me.nombre = New System.Windows.Forms.TextBox
        Me.cod = New System.Windows.Forms.TextBox
        Me.guar = New System.Windows.Forms.Button
        Me.LABELPROCE = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Ntarjeta = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.fecha_hasta = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.poblacion = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.direccion = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.n_socio = New System.Windows.Forms.TextBox
        Me.nom2 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.ntarjeta2 = New System.Windows.Forms.TextBox
        Me.MC2 = New System.Windows.Forms.MonthCalendar
        Me.Label23 = New System.Windows.Forms.Label
        Me.n_pases = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Tcli = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.dni = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.boton = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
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
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Panel1_Calendario = New System.Windows.Forms.Panel
        Me.año_Calendario = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.calendario = New System.Windows.Forms.ComboBox
        Me.cod_calendario = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Panel2_horario = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.horario = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.phn = New System.Windows.Forms.TextBox
        Me.phe = New System.Windows.Forms.TextBox
        Me.administrador = New System.Windows.Forms.CheckBox
        Me.imagenred = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.max_Acc_dia = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.n_sanc_mes = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.max_Acc_mes = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.desc_banco = New System.Windows.Forms.TextBox
        Me.entidad = New System.Windows.Forms.TextBox
        Me.oficina = New System.Windows.Forms.TextBox
        Me.dc = New System.Windows.Forms.TextBox
        Me.ncuenta = New System.Windows.Forms.TextBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.img_t2 = New System.Windows.Forms.PictureBox
        Me.img_t1 = New System.Windows.Forms.PictureBox
        Me.img_huella = New System.Windows.Forms.PictureBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label87 = New System.Windows.Forms.Label
        Me.max_Acc_sema = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.clase = New System.Windows.Forms.ComboBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.iban = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.MC1 = New System.Windows.Forms.MonthCalendar
        Me.MC4 = New System.Windows.Forms.MonthCalendar
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.domi = New System.Windows.Forms.ComboBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.renovar = New System.Windows.Forms.ComboBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.pagado = New System.Windows.Forms.ComboBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.fechalistados2 = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.fechalistados1 = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.DataGrid4 = New System.Windows.Forms.DataGridView
        Me.DataGrid1 = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.tanticipo = New System.Windows.Forms.Label
        Me.thoras = New System.Windows.Forms.Label
        Me.tretraso = New System.Windows.Forms.Label
        Me.FMC2 = New System.Windows.Forms.MonthCalendar
        Me.FMC1 = New System.Windows.Forms.MonthCalendar
        Me.FDataGrid4 = New System.Windows.Forms.DataGridView
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.fechalistadosemp2 = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.fechalistadosemp1 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label96 = New System.Windows.Forms.Label
        Me.Amc2 = New System.Windows.Forms.MonthCalendar
        Me.Amc1 = New System.Windows.Forms.MonthCalendar
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Afechalistados2 = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Afechalistados1 = New System.Windows.Forms.TextBox
        Me.Label100 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.IMC2 = New System.Windows.Forms.MonthCalendar
        Me.IMC1 = New System.Windows.Forms.MonthCalendar
        Me.IDATAGRID4 = New System.Windows.Forms.DataGridView
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Ifechalistadosemp2 = New System.Windows.Forms.TextBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Ifechalistadosemp1 = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.totv = New System.Windows.Forms.Label
        Me.totr = New System.Windows.Forms.Label
        Me.totvh = New System.Windows.Forms.Label
        Me.totvt = New System.Windows.Forms.Label
        Me.totvtc = New System.Windows.Forms.Label
        Me.totvc = New System.Windows.Forms.Label
        Me.totti = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Button22 = New System.Windows.Forms.Button
        Me.Label103 = New System.Windows.Forms.Label
        Me.vendedor = New System.Windows.Forms.ComboBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.local = New System.Windows.Forms.ComboBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.VDataGrid4 = New System.Windows.Forms.DataGridView
        Me.vmc2 = New System.Windows.Forms.MonthCalendar
        Me.vfechalistados2 = New System.Windows.Forms.TextBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.vfechalistados1 = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.vmc1 = New System.Windows.Forms.MonthCalendar
        Me.la_tpv = New System.Windows.Forms.ComboBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label89 = New System.Windows.Forms.Label
        Me.ip_addr = New System.Windows.Forms.TextBox
        Me.id_joomla = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.cf_dni_tutor = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.cf_dni_adicional4 = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.cf_nombre_Adicional4 = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.cf_dni_adicional3 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.cf_nombre_Adicional3 = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.cf_dni_Adicional2 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.cf_nombre_Adicional2 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.cf_dni_adicional1 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.cf_nombre_Adicional1 = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.cf_gruposem = New System.Windows.Forms.CheckBox
        Me.cf_grupotrim = New System.Windows.Forms.CheckBox
        Me.cf_sociogm5 = New System.Windows.Forms.CheckBox
        Me.cf_sociogm3 = New System.Windows.Forms.CheckBox
        Me.cf_importe_Abonado = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.cf_entrena_ps = New System.Windows.Forms.CheckBox
        Me.cf_entrena_pm = New System.Windows.Forms.CheckBox
        Me.cf_asesnutri_ps = New System.Windows.Forms.CheckBox
        Me.cf_Asesnutri_pm = New System.Windows.Forms.CheckBox
        Me.cf_Asesora_entrena_ps = New System.Windows.Forms.CheckBox
        Me.cf_asesora_entrena_pm = New System.Windows.Forms.CheckBox
        Me.cf_sociois = New System.Windows.Forms.CheckBox
        Me.cf_socioit = New System.Windows.Forms.CheckBox
        Me.cf_socioim = New System.Windows.Forms.CheckBox
        Me.cf_bono_m5e = New System.Windows.Forms.CheckBox
        Me.cf_bono_s4e = New System.Windows.Forms.CheckBox
        Me.cf_entrada_1 = New System.Windows.Forms.CheckBox
        Me.cf_cuotabonificada = New System.Windows.Forms.CheckBox
        Me.cf_tutor_Acepta = New System.Windows.Forms.CheckBox
        Me.cf_tutor = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.new_cf = New System.Windows.Forms.CheckBox
        Me.overage = New System.Windows.Forms.CheckBox
        Me.approve = New System.Windows.Forms.CheckBox
        Me.acceptedterms = New System.Windows.Forms.CheckBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label118 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel4_calendario.SuspendLayout()
        Me.Panel3_horario.SuspendLayout()
        Me.Panel1_Calendario.SuspendLayout()
        Me.Panel2_horario.SuspendLayout()
        CType(Me.imagenred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.img_t2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_t1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_huella, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.FDataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.IDATAGRID4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.VDataGrid4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Activo
        '
        Me.Activo.AutoSize = True
        Me.Activo.BackColor = System.Drawing.Color.Transparent
        Me.Activo.Checked = True
        Me.Activo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Activo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Activo.ForeColor = System.Drawing.Color.Black
        Me.Activo.Location = New System.Drawing.Point(231, 96)
        Me.Activo.Name = "Activo"
        Me.Activo.Size = New System.Drawing.Size(56, 17)
        Me.Activo.TabIndex = 49
        Me.Activo.Text = "Activo"
        Me.Activo.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(6, 340)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Seccion"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 317)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 13)
        Me.Label10.TabIndex = 46
        Me.Label10.Text = "Departamento"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(6, 253)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 45
        Me.Label9.Text = "Info Extra"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 231)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Cargo"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 163)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "Año Nacimiento"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 141)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Email"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "Fecha Alta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(6, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Telefono"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Apellidos"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Nombre"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Codigo"
        '
        'seccion
        '
        Me.seccion.FormattingEnabled = True
        Me.seccion.Location = New System.Drawing.Point(107, 337)
        Me.seccion.Name = "seccion"
        Me.seccion.Size = New System.Drawing.Size(400, 21)
        Me.seccion.TabIndex = 41
        '
        'departamento
        '
        Me.departamento.FormattingEnabled = True
        Me.departamento.Location = New System.Drawing.Point(107, 314)
        Me.departamento.Name = "departamento"
        Me.departamento.Size = New System.Drawing.Size(400, 21)
        Me.departamento.TabIndex = 40
        '
        'INFOEXTRA
        '
        Me.INFOEXTRA.Location = New System.Drawing.Point(107, 250)
        Me.INFOEXTRA.Name = "INFOEXTRA"
        Me.INFOEXTRA.Size = New System.Drawing.Size(400, 20)
        Me.INFOEXTRA.TabIndex = 33
        '
        'CARGO
        '
        Me.CARGO.Location = New System.Drawing.Point(107, 228)
        Me.CARGO.Name = "CARGO"
        Me.CARGO.Size = New System.Drawing.Size(400, 20)
        Me.CARGO.TabIndex = 32
        '
        'ANACIMIENTO
        '
        Me.ANACIMIENTO.Location = New System.Drawing.Point(107, 160)
        Me.ANACIMIENTO.Name = "ANACIMIENTO"
        Me.ANACIMIENTO.Size = New System.Drawing.Size(95, 20)
        Me.ANACIMIENTO.TabIndex = 31
        '
        'email
        '
        Me.email.Location = New System.Drawing.Point(107, 138)
        Me.email.Name = "email"
        Me.email.Size = New System.Drawing.Size(217, 20)
        Me.email.TabIndex = 30
        '
        'falta
        '
        Me.falta.Enabled = False
        Me.falta.Location = New System.Drawing.Point(107, 94)
        Me.falta.Name = "falta"
        Me.falta.Size = New System.Drawing.Size(95, 20)
        Me.falta.TabIndex = 29
        '
        'telefono
        '
        Me.telefono.Location = New System.Drawing.Point(107, 73)
        Me.telefono.Name = "telefono"
        Me.telefono.Size = New System.Drawing.Size(95, 20)
        Me.telefono.TabIndex = 28
        '
        'apellidos
        '
        Me.apellidos.Location = New System.Drawing.Point(107, 52)
        Me.apellidos.Name = "apellidos"
        Me.apellidos.Size = New System.Drawing.Size(217, 20)
        Me.apellidos.TabIndex = 27
        '
        'nombre
        '
        Me.nombre.Location = New System.Drawing.Point(107, 31)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(217, 20)
        Me.nombre.TabIndex = 26
        '
        'cod
        '
        Me.cod.Enabled = False
        Me.cod.Location = New System.Drawing.Point(107, 7)
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(95, 20)
        Me.cod.TabIndex = 25
        '
        'guar
        '
        Me.guar.BackColor = System.Drawing.Color.Gainsboro
        Me.guar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.guar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.guar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.guar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guar.Location = New System.Drawing.Point(7, 576)
        Me.guar.Name = "guar"
        Me.guar.Size = New System.Drawing.Size(201, 32)
        Me.guar.TabIndex = 51
        Me.guar.Text = "Guardar"
        Me.guar.UseVisualStyleBackColor = False
        '
        'LABELPROCE
        '
        Me.LABELPROCE.BackColor = System.Drawing.Color.Gainsboro
        Me.LABELPROCE.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LABELPROCE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.LABELPROCE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.LABELPROCE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LABELPROCE.Location = New System.Drawing.Point(869, 576)
        Me.LABELPROCE.Name = "LABELPROCE"
        Me.LABELPROCE.Size = New System.Drawing.Size(144, 32)
        Me.LABELPROCE.TabIndex = 52
        Me.LABELPROCE.Text = "Cerrar"
        Me.LABELPROCE.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Location = New System.Drawing.Point(239, 576)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(178, 32)
        Me.Button3.TabIndex = 57
        Me.Button3.Text = "Tomar Huella Dactilar"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Black
        Me.CheckBox2.Location = New System.Drawing.Point(343, -1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(184, 37)
        Me.CheckBox2.TabIndex = 60
        Me.CheckBox2.Text = "Este Usuario Tiene problemas con la huella o usa password"
        Me.CheckBox2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(365, 31)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(155, 88)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(14, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(141, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Repetir Password Numerico:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(30, 62)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.TabIndex = 34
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
        Me.TextBox1.Location = New System.Drawing.Point(30, 23)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(6, 388)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 13)
        Me.Label16.TabIndex = 87
        Me.Label16.Text = "Nº Tarjeta"
        '
        'Ntarjeta
        '
        Me.Ntarjeta.Location = New System.Drawing.Point(107, 385)
        Me.Ntarjeta.Name = "Ntarjeta"
        Me.Ntarjeta.Size = New System.Drawing.Size(129, 20)
        Me.Ntarjeta.TabIndex = 42
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Gainsboro
        Me.Button6.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Location = New System.Drawing.Point(208, 114)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 100
        Me.Button6.Text = "<-- Buscar"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(6, 119)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(67, 13)
        Me.Label22.TabIndex = 99
        Me.Label22.Text = "Valido Hasta"
        '
        'fecha_hasta
        '
        Me.fecha_hasta.Location = New System.Drawing.Point(107, 116)
        Me.fecha_hasta.Name = "fecha_hasta"
        Me.fecha_hasta.Size = New System.Drawing.Size(95, 20)
        Me.fecha_hasta.TabIndex = 98
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(6, 208)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(54, 13)
        Me.Label19.TabIndex = 97
        Me.Label19.Text = "Poblacion"
        '
        'poblacion
        '
        Me.poblacion.Location = New System.Drawing.Point(107, 205)
        Me.poblacion.Name = "poblacion"
        Me.poblacion.Size = New System.Drawing.Size(400, 20)
        Me.poblacion.TabIndex = 96
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(6, 185)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 95
        Me.Label18.Text = "Direccion"
        '
        'direccion
        '
        Me.direccion.Location = New System.Drawing.Point(107, 182)
        Me.direccion.Name = "direccion"
        Me.direccion.Size = New System.Drawing.Size(400, 20)
        Me.direccion.TabIndex = 94
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(208, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(49, 13)
        Me.Label17.TabIndex = 93
        Me.Label17.Text = "Nº Socio"
        '
        'n_socio
        '
        Me.n_socio.Location = New System.Drawing.Point(258, 7)
        Me.n_socio.Name = "n_socio"
        Me.n_socio.Size = New System.Drawing.Size(79, 20)
        Me.n_socio.TabIndex = 92
        '
        'nom2
        '
        Me.nom2.AutoSize = True
        Me.nom2.BackColor = System.Drawing.Color.Transparent
        Me.nom2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nom2.ForeColor = System.Drawing.Color.Black
        Me.nom2.Location = New System.Drawing.Point(90, 462)
        Me.nom2.Name = "nom2"
        Me.nom2.Size = New System.Drawing.Size(16, 13)
        Me.nom2.TabIndex = 106
        Me.nom2.Text = "---"
        Me.nom2.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(9, 475)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 13)
        Me.Label20.TabIndex = 105
        Me.Label20.Text = "Ruta Imagen:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(90, 475)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(16, 13)
        Me.Label21.TabIndex = 104
        Me.Label21.Text = "---"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Gainsboro
        Me.Button7.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Location = New System.Drawing.Point(659, 514)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(138, 23)
        Me.Button7.TabIndex = 103
        Me.Button7.Text = "Seleccionar Fotografia"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(6, 412)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 13)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "Nº Tarjeta Adicional"
        '
        'ntarjeta2
        '
        Me.ntarjeta2.Location = New System.Drawing.Point(107, 409)
        Me.ntarjeta2.Name = "ntarjeta2"
        Me.ntarjeta2.Size = New System.Drawing.Size(129, 20)
        Me.ntarjeta2.TabIndex = 43
        '
        'MC2
        '
        Me.MC2.Location = New System.Drawing.Point(175, 135)
        Me.MC2.Name = "MC2"
        Me.MC2.TabIndex = 109
        Me.MC2.Visible = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(6, 440)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(119, 13)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "Nº  dias fuera de Fecha"
        '
        'n_pases
        '
        Me.n_pases.Location = New System.Drawing.Point(160, 437)
        Me.n_pases.Name = "n_pases"
        Me.n_pases.Size = New System.Drawing.Size(41, 20)
        Me.n_pases.TabIndex = 44
        Me.n_pases.Text = "0"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Tcli)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(817, 412)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(157, 75)
        Me.GroupBox3.TabIndex = 120
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fidelizacion"
        '
        'Tcli
        '
        Me.Tcli.FormattingEnabled = True
        Me.Tcli.Location = New System.Drawing.Point(9, 38)
        Me.Tcli.Name = "Tcli"
        Me.Tcli.Size = New System.Drawing.Size(136, 21)
        Me.Tcli.TabIndex = 67
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(6, 20)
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
        Me.Label26.Location = New System.Drawing.Point(204, 163)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 119
        Me.Label26.Text = "DNI / NIF"
        '
        'dni
        '
        Me.dni.Location = New System.Drawing.Point(261, 160)
        Me.dni.Name = "dni"
        Me.dni.Size = New System.Drawing.Size(95, 20)
        Me.dni.TabIndex = 118
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(6, 294)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(71, 13)
        Me.Label25.TabIndex = 117
        Me.Label25.Text = "Nº de Cuenta"
        '
        'boton
        '
        Me.boton.BackColor = System.Drawing.Color.Gainsboro
        Me.boton.Enabled = False
        Me.boton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.boton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.boton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.boton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.boton.Location = New System.Drawing.Point(423, 576)
        Me.boton.Name = "boton"
        Me.boton.Size = New System.Drawing.Size(155, 32)
        Me.boton.TabIndex = 121
        Me.boton.Text = "Imprimir Tarjeta"
        Me.boton.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Location = New System.Drawing.Point(242, 408)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(137, 21)
        Me.Button8.TabIndex = 123
        Me.Button8.Text = "Convertir a HEX"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gainsboro
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Location = New System.Drawing.Point(242, 385)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(137, 21)
        Me.Button9.TabIndex = 122
        Me.Button9.Text = "Convertir a HEX"
        Me.Button9.UseVisualStyleBackColor = False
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
        Me.GroupBox1.Location = New System.Drawing.Point(528, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(446, 378)
        Me.GroupBox1.TabIndex = 124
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
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub
End Class
