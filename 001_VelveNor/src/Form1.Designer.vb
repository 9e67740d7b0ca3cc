Partial Class form1
    Inherits System.Windows.Forms.Form

    
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar en el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ArchivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MinimizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AltaDeUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FicharToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComprobacionDeHuellasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrarIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartamentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartametosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeccionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FichajesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFichaesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CrearBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ElimiarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeIncidenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeIncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoHorarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeHorariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcercaDeDCPRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcercaDeDCPRetailToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AyudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrarDCPRetailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.server = New System.Windows.Forms.TextBox
        Me.password = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.ok = New System.Windows.Forms.Button
        Me.textcompro2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.textcompro = New System.Windows.Forms.TextBox
        Me.msgIAD = New System.Windows.Forms.Label
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.nombrelocal = New System.Windows.Forms.ToolStripStatusLabel
        Me.Nlocal = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ntpv = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel
        Me.funserv = New System.Windows.Forms.ToolStripStatusLabel
        Me.gj = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel
        Me.checkbd = New System.Windows.Forms.ToolStripStatusLabel
        Me.nbd = New System.Windows.Forms.ToolStripStatusLabel
        Me.serv_num = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.c_Estock = New System.Windows.Forms.ToolStripStatusLabel
        Me.mp = New System.Windows.Forms.ToolStripStatusLabel
        Me.md = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.ver = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.Label4 = New System.Windows.Forms.Label
        Me.distri = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.estinip1 = New System.Windows.Forms.TextBox
        Me.estinip2 = New System.Windows.Forms.TextBox
        Me.estinip3 = New System.Windows.Forms.TextBox
        Me.estinip4 = New System.Windows.Forms.TextBox
        Me.segaper = New System.Windows.Forms.TextBox
        Me.codusu = New System.Windows.Forms.TextBox
        Me.ip3 = New System.Windows.Forms.TextBox
        Me.ip4 = New System.Windows.Forms.TextBox
        Me.ip5 = New System.Windows.Forms.TextBox
        Me.ip2 = New System.Windows.Forms.TextBox
        Me.ip1 = New System.Windows.Forms.TextBox
        Me.codadmin = New System.Windows.Forms.TextBox
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.segaper2 = New System.Windows.Forms.TextBox
        Me.segaper3 = New System.Windows.Forms.TextBox
        Me.segaper4 = New System.Windows.Forms.TextBox
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.ntarjeta = New System.Windows.Forms.TextBox
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.kbio2 = New System.Windows.Forms.TextBox
        Me.conv_hex_4 = New System.Windows.Forms.TextBox
        Me.conv_hex_3 = New System.Windows.Forms.TextBox
        Me.conv_hex_2 = New System.Windows.Forms.TextBox
        Me.conv_hex_1 = New System.Windows.Forms.TextBox
        Me.ip6 = New System.Windows.Forms.TextBox
        Me.ip7 = New System.Windows.Forms.TextBox
        Me.ip10 = New System.Windows.Forms.TextBox
        Me.ip9 = New System.Windows.Forms.TextBox
        Me.ip8 = New System.Windows.Forms.TextBox
        Me.ip11 = New System.Windows.Forms.TextBox
        Me.ip12 = New System.Windows.Forms.TextBox
        Me.ip15 = New System.Windows.Forms.TextBox
        Me.ip14 = New System.Windows.Forms.TextBox
        Me.ip13 = New System.Windows.Forms.TextBox
        Me.estinip5 = New System.Windows.Forms.TextBox
        Me.estinip10 = New System.Windows.Forms.TextBox
        Me.estinip9 = New System.Windows.Forms.TextBox
        Me.estinip8 = New System.Windows.Forms.TextBox
        Me.estinip7 = New System.Windows.Forms.TextBox
        Me.estinip6 = New System.Windows.Forms.TextBox
        Me.estinip15 = New System.Windows.Forms.TextBox
        Me.estinip14 = New System.Windows.Forms.TextBox
        Me.estinip13 = New System.Windows.Forms.TextBox
        Me.estinip12 = New System.Windows.Forms.TextBox
        Me.estinip11 = New System.Windows.Forms.TextBox
        Me.rp10 = New System.Windows.Forms.TextBox
        Me.ipp9 = New System.Windows.Forms.TextBox
        Me.rp7 = New System.Windows.Forms.TextBox
        Me.ipp6 = New System.Windows.Forms.TextBox
        Me.rp9 = New System.Windows.Forms.TextBox
        Me.ipp8 = New System.Windows.Forms.TextBox
        Me.rp8 = New System.Windows.Forms.TextBox
        Me.ipp7 = New System.Windows.Forms.TextBox
        Me.rp15 = New System.Windows.Forms.TextBox
        Me.ipp15 = New System.Windows.Forms.TextBox
        Me.rp11 = New System.Windows.Forms.TextBox
        Me.ipp10 = New System.Windows.Forms.TextBox
        Me.rp12 = New System.Windows.Forms.TextBox
        Me.ipp11 = New System.Windows.Forms.TextBox
        Me.rp14 = New System.Windows.Forms.TextBox
        Me.ipp14 = New System.Windows.Forms.TextBox
        Me.rp13 = New System.Windows.Forms.TextBox
        Me.ipp12 = New System.Windows.Forms.TextBox
        Me.conv_hex_8 = New System.Windows.Forms.TextBox
        Me.conv_hex_7 = New System.Windows.Forms.TextBox
        Me.conv_hex_6 = New System.Windows.Forms.TextBox
        Me.conv_hex_5 = New System.Windows.Forms.TextBox
        Me.conv_hex_12 = New System.Windows.Forms.TextBox
        Me.conv_hex_11 = New System.Windows.Forms.TextBox
        Me.conv_hex_10 = New System.Windows.Forms.TextBox
        Me.conv_hex_9 = New System.Windows.Forms.TextBox
        Me.conv_hex_15 = New System.Windows.Forms.TextBox
        Me.conv_hex_14 = New System.Windows.Forms.TextBox
        Me.conv_hex_13 = New System.Windows.Forms.TextBox
        Me.segaper5 = New System.Windows.Forms.TextBox
        Me.segaper10 = New System.Windows.Forms.TextBox
        Me.segaper9 = New System.Windows.Forms.TextBox
        Me.segaper8 = New System.Windows.Forms.TextBox
        Me.segaper7 = New System.Windows.Forms.TextBox
        Me.segaper6 = New System.Windows.Forms.TextBox
        Me.segaper15 = New System.Windows.Forms.TextBox
        Me.segaper14 = New System.Windows.Forms.TextBox
        Me.segaper13 = New System.Windows.Forms.TextBox
        Me.segaper12 = New System.Windows.Forms.TextBox
        Me.segaper11 = New System.Windows.Forms.TextBox
        Me.tt1 = New System.Windows.Forms.TextBox
        Me.tt2 = New System.Windows.Forms.TextBox
        Me.tt3 = New System.Windows.Forms.TextBox
        Me.tt4 = New System.Windows.Forms.TextBox
        Me.tt5 = New System.Windows.Forms.TextBox
        Me.tt10 = New System.Windows.Forms.TextBox
        Me.tt9 = New System.Windows.Forms.TextBox
        Me.tt8 = New System.Windows.Forms.TextBox
        Me.tt7 = New System.Windows.Forms.TextBox
        Me.tt6 = New System.Windows.Forms.TextBox
        Me.tt15 = New System.Windows.Forms.TextBox
        Me.tt14 = New System.Windows.Forms.TextBox
        Me.tt13 = New System.Windows.Forms.TextBox
        Me.tt12 = New System.Windows.Forms.TextBox
        Me.tt11 = New System.Windows.Forms.TextBox
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer16 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer17 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer18 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer19 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer20 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer21 = New System.Windows.Forms.Timer(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        Me.la_ID_IAD = New System.Windows.Forms.Label
        Me.iadok = New System.Windows.Forms.Label
        Me.iad = New System.Windows.Forms.Label
        Me.aviso = New System.Windows.Forms.Label
        Me.otp15 = New System.Windows.Forms.TextBox
        Me.otp14 = New System.Windows.Forms.TextBox
        Me.otp13 = New System.Windows.Forms.TextBox
        Me.otp12 = New System.Windows.Forms.TextBox
        Me.otp11 = New System.Windows.Forms.TextBox
        Me.otp10 = New System.Windows.Forms.TextBox
        Me.otp9 = New System.Windows.Forms.TextBox
        Me.otp8 = New System.Windows.Forms.TextBox
        Me.otp7 = New System.Windows.Forms.TextBox
        Me.otp6 = New System.Windows.Forms.TextBox
        Me.otp5 = New System.Windows.Forms.TextBox
        Me.otp4 = New System.Windows.Forms.TextBox
        Me.otp3 = New System.Windows.Forms.TextBox
        Me.otp2 = New System.Windows.Forms.TextBox
        Me.otp1 = New System.Windows.Forms.TextBox
        Me.es15 = New System.Windows.Forms.TextBox
        Me.es14 = New System.Windows.Forms.TextBox
        Me.es13 = New System.Windows.Forms.TextBox
        Me.es12 = New System.Windows.Forms.TextBox
        Me.es11 = New System.Windows.Forms.TextBox
        Me.es10 = New System.Windows.Forms.TextBox
        Me.es9 = New System.Windows.Forms.TextBox
        Me.es8 = New System.Windows.Forms.TextBox
        Me.es7 = New System.Windows.Forms.TextBox
        Me.es6 = New System.Windows.Forms.TextBox
        Me.es5 = New System.Windows.Forms.TextBox
        Me.es4 = New System.Windows.Forms.TextBox
        Me.es3 = New System.Windows.Forms.TextBox
        Me.es2 = New System.Windows.Forms.TextBox
        Me.es1 = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.listview1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.Label50 = New System.Windows.Forms.Label
        Me.text_def_p_f = New System.Windows.Forms.TextBox
        Me.simbolo_moneda = New System.Windows.Forms.TextBox
        Me.IVA_s = New System.Windows.Forms.TextBox
        Me.index_iva_d = New System.Windows.Forms.TextBox
        Me.rut_serv2 = New System.Windows.Forms.TextBox
        Me.rut_serv = New System.Windows.Forms.TextBox
        Me.conn = New System.Windows.Forms.TextBox
        Me.passwordl = New System.Windows.Forms.TextBox
        Me.serverl = New System.Windows.Forms.TextBox
        Me.password2 = New System.Windows.Forms.TextBox
        Me.server2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.dise_per = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.initpv = New System.Windows.Forms.Button
        Me.stpv = New System.Windows.Forms.TextBox
        Me.n_veces = New System.Windows.Forms.Label
        Me.n_veces_mal = New System.Windows.Forms.Label
        Me.Timer23 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer24 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer25 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer26 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label35 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Timer27 = New System.Windows.Forms.Timer(Me.components)
        Me.estadoterminales = New System.Windows.Forms.GroupBox
        Me.desc11 = New System.Windows.Forms.Label
        Me.desc15 = New System.Windows.Forms.Label
        Me.desc14 = New System.Windows.Forms.Label
        Me.desc13 = New System.Windows.Forms.Label
        Me.desc12 = New System.Windows.Forms.Label
        Me.desc10 = New System.Windows.Forms.Label
        Me.desc9 = New System.Windows.Forms.Label
        Me.desc8 = New System.Windows.Forms.Label
        Me.desc7 = New System.Windows.Forms.Label
        Me.desc6 = New System.Windows.Forms.Label
        Me.desc5 = New System.Windows.Forms.Label
        Me.desc4 = New System.Windows.Forms.Label
        Me.desc3 = New System.Windows.Forms.Label
        Me.desc2 = New System.Windows.Forms.Label
        Me.desc1 = New System.Windows.Forms.Label
        Me.N_e_T15 = New System.Windows.Forms.Label
        Me.N_e_T14 = New System.Windows.Forms.Label
        Me.N_e_T13 = New System.Windows.Forms.Label
        Me.act_T15 = New System.Windows.Forms.Panel
        Me.act_T13 = New System.Windows.Forms.Panel
        Me.act_T14 = New System.Windows.Forms.Panel
        Me.N_e_T12 = New System.Windows.Forms.Label
        Me.N_e_T11 = New System.Windows.Forms.Label
        Me.N_e_T10 = New System.Windows.Forms.Label
        Me.N_e_T9 = New System.Windows.Forms.Label
        Me.N_e_T8 = New System.Windows.Forms.Label
        Me.N_e_T7 = New System.Windows.Forms.Label
        Me.act_T12 = New System.Windows.Forms.Panel
        Me.act_T10 = New System.Windows.Forms.Panel
        Me.act_T8 = New System.Windows.Forms.Panel
        Me.act_T11 = New System.Windows.Forms.Panel
        Me.act_T9 = New System.Windows.Forms.Panel
        Me.act_T7 = New System.Windows.Forms.Panel
        Me.N_e_T6 = New System.Windows.Forms.Label
        Me.N_e_T5 = New System.Windows.Forms.Label
        Me.N_e_T4 = New System.Windows.Forms.Label
        Me.N_e_T3 = New System.Windows.Forms.Label
        Me.N_e_T2 = New System.Windows.Forms.Label
        Me.N_e_T1 = New System.Windows.Forms.Label
        Me.act_T6 = New System.Windows.Forms.Panel
        Me.act_T4 = New System.Windows.Forms.Panel
        Me.act_T2 = New System.Windows.Forms.Panel
        Me.act_T5 = New System.Windows.Forms.Panel
        Me.act_T3 = New System.Windows.Forms.Panel
        Me.act_T1 = New System.Windows.Forms.Panel
        Me.e_p15 = New System.Windows.Forms.Panel
        Me.n_r_t_15 = New System.Windows.Forms.Label
        Me.e_p14 = New System.Windows.Forms.Panel
        Me.n_r_t_14 = New System.Windows.Forms.Label
        Me.e_p13 = New System.Windows.Forms.Panel
        Me.n_r_t_13 = New System.Windows.Forms.Label
        Me.e_p12 = New System.Windows.Forms.Panel
        Me.n_r_t_12 = New System.Windows.Forms.Label
        Me.e_p11 = New System.Windows.Forms.Panel
        Me.n_r_t_11 = New System.Windows.Forms.Label
        Me.e_p10 = New System.Windows.Forms.Panel
        Me.n_r_t_10 = New System.Windows.Forms.Label
        Me.e_p9 = New System.Windows.Forms.Panel
        Me.n_r_t_9 = New System.Windows.Forms.Label
        Me.e_p8 = New System.Windows.Forms.Panel
        Me.n_r_t_8 = New System.Windows.Forms.Label
        Me.e_p7 = New System.Windows.Forms.Panel
        Me.n_r_t_7 = New System.Windows.Forms.Label
        Me.e_p6 = New System.Windows.Forms.Panel
        Me.n_r_t_6 = New System.Windows.Forms.Label
        Me.e_p5 = New System.Windows.Forms.Panel
        Me.n_r_t_5 = New System.Windows.Forms.Label
        Me.e_p4 = New System.Windows.Forms.Panel
        Me.n_r_t_4 = New System.Windows.Forms.Label
        Me.e_p3 = New System.Windows.Forms.Panel
        Me.n_r_t_3 = New System.Windows.Forms.Label
        Me.e_p2 = New System.Windows.Forms.Panel
        Me.n_r_t_2 = New System.Windows.Forms.Label
        Me.e_p1 = New System.Windows.Forms.Panel
        Me.n_r_t_1 = New System.Windows.Forms.Label
        Me.Timer22 = New System.Windows.Forms.Timer(Me.components)
        Me.timer28 = New System.Windows.Forms.Timer(Me.components)
        Me.ayudaa = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.sia4 = New System.Windows.Forms.PictureBox
        Me.sia3 = New System.Windows.Forms.PictureBox
        Me.sia2 = New System.Windows.Forms.PictureBox
        Me.sia1 = New System.Windows.Forms.PictureBox
        Me.noa4 = New System.Windows.Forms.PictureBox
        Me.noa3 = New System.Windows.Forms.PictureBox
        Me.noa2 = New System.Windows.Forms.PictureBox
        Me.noa1 = New System.Windows.Forms.PictureBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.ayudap = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.si6 = New System.Windows.Forms.PictureBox
        Me.si5 = New System.Windows.Forms.PictureBox
        Me.si4 = New System.Windows.Forms.PictureBox
        Me.si3 = New System.Windows.Forms.PictureBox
        Me.si2 = New System.Windows.Forms.PictureBox
        Me.si1 = New System.Windows.Forms.PictureBox
        Me.no6 = New System.Windows.Forms.PictureBox
        Me.no5 = New System.Windows.Forms.PictureBox
        Me.no4 = New System.Windows.Forms.PictureBox
        Me.no3 = New System.Windows.Forms.PictureBox
        Me.no2 = New System.Windows.Forms.PictureBox
        Me.no1 = New System.Windows.Forms.PictureBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button22 = New System.Windows.Forms.Button
        Me.P_Act = New System.Windows.Forms.Panel
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.ultima_version_Autorizada = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.asis_cuidado = New System.Windows.Forms.PictureBox
        Me.asis_no = New System.Windows.Forms.PictureBox
        Me.comen_asis = New System.Windows.Forms.Label
        Me.asis_si = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.asis_nose = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.f_hasta_Asis = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.est_Asis = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label34 = New System.Windows.Forms.Label
        Me.Panel_revisando = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.tipo_e = New System.Windows.Forms.Label
        Me.fecha_E = New System.Windows.Forms.Label
        Me.t_e = New System.Windows.Forms.Label
        Me.datos_e = New System.Windows.Forms.Label
        Me.usu_e = New System.Windows.Forms.Label
        Me.foto_e = New System.Windows.Forms.PictureBox
        Me.controlar_stock = New System.Windows.Forms.TextBox
        Me.rp6 = New System.Windows.Forms.TextBox
        Me.ipp13 = New System.Windows.Forms.TextBox
        Me.rp5 = New System.Windows.Forms.TextBox
        Me.ipp5 = New System.Windows.Forms.TextBox
        Me.rp1 = New System.Windows.Forms.TextBox
        Me.ipp1 = New System.Windows.Forms.TextBox
        Me.rp2 = New System.Windows.Forms.TextBox
        Me.ipp2 = New System.Windows.Forms.TextBox
        Me.rp4 = New System.Windows.Forms.TextBox
        Me.ipp4 = New System.Windows.Forms.TextBox
        Me.rp3 = New System.Windows.Forms.TextBox
        Me.ipp3 = New System.Windows.Forms.TextBox
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Label49 = New System.Windows.Forms.Label
        Me.rfact_15 = New System.Windows.Forms.TextBox
        Me.rfact_14 = New System.Windows.Forms.TextBox
        Me.rfact_13 = New System.Windows.Forms.TextBox
        Me.rfact_12 = New System.Windows.Forms.TextBox
        Me.rfact_11 = New System.Windows.Forms.TextBox
        Me.rfact_10 = New System.Windows.Forms.TextBox
        Me.rfact_9 = New System.Windows.Forms.TextBox
        Me.rfact_8 = New System.Windows.Forms.TextBox
        Me.rfact_7 = New System.Windows.Forms.TextBox
        Me.rfact_6 = New System.Windows.Forms.TextBox
        Me.rfact_5 = New System.Windows.Forms.TextBox
        Me.rfact_4 = New System.Windows.Forms.TextBox
        Me.rfact_3 = New System.Windows.Forms.TextBox
        Me.rfact_2 = New System.Windows.Forms.TextBox
        Me.rfact_1 = New System.Windows.Forms.TextBox
        Me.z_rfid_15 = New System.Windows.Forms.TextBox
        Me.z_rfid_14 = New System.Windows.Forms.TextBox
        Me.z_rfid_13 = New System.Windows.Forms.TextBox
        Me.z_rfid_12 = New System.Windows.Forms.TextBox
        Me.z_rfid_11 = New System.Windows.Forms.TextBox
        Me.z_rfid_10 = New System.Windows.Forms.TextBox
        Me.z_rfid_9 = New System.Windows.Forms.TextBox
        Me.z_rfid_8 = New System.Windows.Forms.TextBox
        Me.z_rfid_7 = New System.Windows.Forms.TextBox
        Me.z_rfid_6 = New System.Windows.Forms.TextBox
        Me.z_rfid_5 = New System.Windows.Forms.TextBox
        Me.z_rfid_4 = New System.Windows.Forms.TextBox
        Me.z_rfid_3 = New System.Windows.Forms.TextBox
        Me.z_rfid_2 = New System.Windows.Forms.TextBox
        Me.z_rfid_1 = New System.Windows.Forms.TextBox
        Me.IE_rfid_15 = New System.Windows.Forms.TextBox
        Me.IE_rfid_14 = New System.Windows.Forms.TextBox
        Me.IE_rfid_13 = New System.Windows.Forms.TextBox
        Me.IE_rfid_12 = New System.Windows.Forms.TextBox
        Me.IE_rfid_11 = New System.Windows.Forms.TextBox
        Me.IE_rfid_10 = New System.Windows.Forms.TextBox
        Me.IE_rfid_9 = New System.Windows.Forms.TextBox
        Me.IE_rfid_8 = New System.Windows.Forms.TextBox
        Me.IE_rfid_7 = New System.Windows.Forms.TextBox
        Me.IE_rfid_6 = New System.Windows.Forms.TextBox
        Me.IE_rfid_5 = New System.Windows.Forms.TextBox
        Me.IE_rfid_4 = New System.Windows.Forms.TextBox
        Me.IE_rfid_3 = New System.Windows.Forms.TextBox
        Me.IE_rfid_2 = New System.Windows.Forms.TextBox
        Me.IE_rfid_1 = New System.Windows.Forms.TextBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.U_L_RFIDA_13 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_14 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_15 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_10 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_7 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_8 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_9 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_11 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_12 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_4 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_1 = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.U_L_RFIDA_2 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_3 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_5 = New System.Windows.Forms.TextBox
        Me.U_L_RFIDA_6 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.reg_listbox6 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Button16 = New System.Windows.Forms.Button
        Me.ListBox6 = New System.Windows.Forms.ListBox
        Me.PANEL = New System.Windows.Forms.TabPage
        Me.ims_32 = New System.Windows.Forms.Label
        Me.tu_32 = New System.Windows.Forms.Panel
        Me.TA_32 = New System.Windows.Forms.Panel
        Me.Label76 = New System.Windows.Forms.Label
        Me.imp_t_15 = New System.Windows.Forms.TextBox
        Me.imp_t_14 = New System.Windows.Forms.TextBox
        Me.imp_t_13 = New System.Windows.Forms.TextBox
        Me.imp_t_12 = New System.Windows.Forms.TextBox
        Me.imp_t_11 = New System.Windows.Forms.TextBox
        Me.imp_t_10 = New System.Windows.Forms.TextBox
        Me.imp_t_9 = New System.Windows.Forms.TextBox
        Me.imp_t_8 = New System.Windows.Forms.TextBox
        Me.imp_t_7 = New System.Windows.Forms.TextBox
        Me.imp_t_6 = New System.Windows.Forms.TextBox
        Me.imp_t_5 = New System.Windows.Forms.TextBox
        Me.imp_t_4 = New System.Windows.Forms.TextBox
        Me.imp_t_3 = New System.Windows.Forms.TextBox
        Me.imp_t_2 = New System.Windows.Forms.TextBox
        Me.imp_t_1 = New System.Windows.Forms.TextBox
        Me.rssi_T15 = New System.Windows.Forms.TextBox
        Me.rssi_T14 = New System.Windows.Forms.TextBox
        Me.rssi_T13 = New System.Windows.Forms.TextBox
        Me.rssi_T12 = New System.Windows.Forms.TextBox
        Me.rssi_T11 = New System.Windows.Forms.TextBox
        Me.rssi_T10 = New System.Windows.Forms.TextBox
        Me.rssi_T9 = New System.Windows.Forms.TextBox
        Me.rssi_T8 = New System.Windows.Forms.TextBox
        Me.rssi_T7 = New System.Windows.Forms.TextBox
        Me.rssi_T6 = New System.Windows.Forms.TextBox
        Me.rssi_T5 = New System.Windows.Forms.TextBox
        Me.rssi_T4 = New System.Windows.Forms.TextBox
        Me.rssi_T3 = New System.Windows.Forms.TextBox
        Me.rssi_T2 = New System.Windows.Forms.TextBox
        Me.rssi_T1 = New System.Windows.Forms.TextBox
        Me.Puerto_T_15 = New System.Windows.Forms.TextBox
        Me.Puerto_T_14 = New System.Windows.Forms.TextBox
        Me.Puerto_T_13 = New System.Windows.Forms.TextBox
        Me.Puerto_T_12 = New System.Windows.Forms.TextBox
        Me.Puerto_T_11 = New System.Windows.Forms.TextBox
        Me.Puerto_T_10 = New System.Windows.Forms.TextBox
        Me.Puerto_T_9 = New System.Windows.Forms.TextBox
        Me.Puerto_T_8 = New System.Windows.Forms.TextBox
        Me.Puerto_T_7 = New System.Windows.Forms.TextBox
        Me.Puerto_T_6 = New System.Windows.Forms.TextBox
        Me.Puerto_T_5 = New System.Windows.Forms.TextBox
        Me.Puerto_T_4 = New System.Windows.Forms.TextBox
        Me.Puerto_T_3 = New System.Windows.Forms.TextBox
        Me.Puerto_T_2 = New System.Windows.Forms.TextBox
        Me.Puerto_T_1 = New System.Windows.Forms.TextBox
        Me.T_T_15 = New System.Windows.Forms.TextBox
        Me.T_T_14 = New System.Windows.Forms.TextBox
        Me.T_T_13 = New System.Windows.Forms.TextBox
        Me.T_T_12 = New System.Windows.Forms.TextBox
        Me.T_T_11 = New System.Windows.Forms.TextBox
        Me.T_T_10 = New System.Windows.Forms.TextBox
        Me.T_T_9 = New System.Windows.Forms.TextBox
        Me.T_T_8 = New System.Windows.Forms.TextBox
        Me.T_T_7 = New System.Windows.Forms.TextBox
        Me.T_T_6 = New System.Windows.Forms.TextBox
        Me.T_T_5 = New System.Windows.Forms.TextBox
        Me.T_T_4 = New System.Windows.Forms.TextBox
        Me.T_T_3 = New System.Windows.Forms.TextBox
        Me.T_T_2 = New System.Windows.Forms.TextBox
        Me.T_T_1 = New System.Windows.Forms.TextBox
        Me.Mac_t_15 = New System.Windows.Forms.TextBox
        Me.ta_7 = New System.Windows.Forms.Panel
        Me.Mac_t_14 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Mac_t_13 = New System.Windows.Forms.TextBox
        Me.Mac_t_12 = New System.Windows.Forms.TextBox
        Me.Mac_t_11 = New System.Windows.Forms.TextBox
        Me.Mac_t_10 = New System.Windows.Forms.TextBox
        Me.Mac_t_9 = New System.Windows.Forms.TextBox
        Me.Mac_t_8 = New System.Windows.Forms.TextBox
        Me.Mac_t_7 = New System.Windows.Forms.TextBox
        Me.Mac_t_6 = New System.Windows.Forms.TextBox
        Me.Mac_t_5 = New System.Windows.Forms.TextBox
        Me.Mac_t_4 = New System.Windows.Forms.TextBox
        Me.Mac_t_3 = New System.Windows.Forms.TextBox
        Me.Mac_t_2 = New System.Windows.Forms.TextBox
        Me.Mac_t_1 = New System.Windows.Forms.TextBox
        Me.ims_30 = New System.Windows.Forms.Label
        Me.tu_30 = New System.Windows.Forms.Panel
        Me.ta_1 = New System.Windows.Forms.Panel
        Me.ta_30 = New System.Windows.Forms.Panel
        Me.ta_2 = New System.Windows.Forms.Panel
        Me.ta_3 = New System.Windows.Forms.Panel
        Me.Rec_ = New System.Windows.Forms.Panel
        Me.ta_4 = New System.Windows.Forms.Panel
        Me.Button9 = New System.Windows.Forms.Button
        Me.ta_5 = New System.Windows.Forms.Panel
        Me.ims_17 = New System.Windows.Forms.Label
        Me.ta_6 = New System.Windows.Forms.Panel
        Me.ims_16 = New System.Windows.Forms.Label
        Me.ta_8 = New System.Windows.Forms.Panel
        Me.tu_17 = New System.Windows.Forms.Panel
        Me.ta_9 = New System.Windows.Forms.Panel
        Me.tu_16 = New System.Windows.Forms.Panel
        Me.ta_10 = New System.Windows.Forms.Panel
        Me.ta_17 = New System.Windows.Forms.Panel
        Me.ta_11 = New System.Windows.Forms.Panel
        Me.ta_16 = New System.Windows.Forms.Panel
        Me.ta_12 = New System.Windows.Forms.Panel
        Me.ta_13 = New System.Windows.Forms.Panel
        Me.ta_14 = New System.Windows.Forms.Panel
        Me.ims_28 = New System.Windows.Forms.Label
        Me.ta_15 = New System.Windows.Forms.Panel
        Me.ims_29 = New System.Windows.Forms.Label
        Me.ims_27 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.ims_26 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.ims_25 = New System.Windows.Forms.Label
        Me.tu_1 = New System.Windows.Forms.Panel
        Me.ims_24 = New System.Windows.Forms.Label
        Me.tu_2 = New System.Windows.Forms.Panel
        Me.ims_23 = New System.Windows.Forms.Label
        Me.tu_3 = New System.Windows.Forms.Panel
        Me.ims_22 = New System.Windows.Forms.Label
        Me.tu_4 = New System.Windows.Forms.Panel
        Me.ims_21 = New System.Windows.Forms.Label
        Me.tu_5 = New System.Windows.Forms.Panel
        Me.ims_20 = New System.Windows.Forms.Label
        Me.tu_6 = New System.Windows.Forms.Panel
        Me.ims_19 = New System.Windows.Forms.Label
        Me.tu_7 = New System.Windows.Forms.Panel
        Me.ims_18 = New System.Windows.Forms.Label
        Me.tu_8 = New System.Windows.Forms.Panel
        Me.Label85 = New System.Windows.Forms.Label
        Me.tu_9 = New System.Windows.Forms.Panel
        Me.tu_29 = New System.Windows.Forms.Panel
        Me.tu_10 = New System.Windows.Forms.Panel
        Me.tu_28 = New System.Windows.Forms.Panel
        Me.tu_11 = New System.Windows.Forms.Panel
        Me.tu_27 = New System.Windows.Forms.Panel
        Me.tu_12 = New System.Windows.Forms.Panel
        Me.tu_26 = New System.Windows.Forms.Panel
        Me.tu_13 = New System.Windows.Forms.Panel
        Me.tu_25 = New System.Windows.Forms.Panel
        Me.tu_14 = New System.Windows.Forms.Panel
        Me.tu_24 = New System.Windows.Forms.Panel
        Me.tu_15 = New System.Windows.Forms.Panel
        Me.tu_23 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.tu_22 = New System.Windows.Forms.Panel
        Me.Label69 = New System.Windows.Forms.Label
        Me.tu_21 = New System.Windows.Forms.Panel
        Me.ims_1 = New System.Windows.Forms.Label
        Me.tu_20 = New System.Windows.Forms.Panel
        Me.ims_2 = New System.Windows.Forms.Label
        Me.tu_19 = New System.Windows.Forms.Panel
        Me.ims_3 = New System.Windows.Forms.Label
        Me.tu_18 = New System.Windows.Forms.Panel
        Me.ims_4 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.ims_5 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.ims_6 = New System.Windows.Forms.Label
        Me.ims_7 = New System.Windows.Forms.Label
        Me.ta_29 = New System.Windows.Forms.Panel
        Me.ims_8 = New System.Windows.Forms.Label
        Me.ta_28 = New System.Windows.Forms.Panel
        Me.ims_9 = New System.Windows.Forms.Label
        Me.ta_27 = New System.Windows.Forms.Panel
        Me.ims_10 = New System.Windows.Forms.Label
        Me.ta_26 = New System.Windows.Forms.Panel
        Me.ims_12 = New System.Windows.Forms.Label
        Me.ta_25 = New System.Windows.Forms.Panel
        Me.ims_13 = New System.Windows.Forms.Label
        Me.ta_24 = New System.Windows.Forms.Panel
        Me.ims_14 = New System.Windows.Forms.Label
        Me.ta_23 = New System.Windows.Forms.Panel
        Me.ims_15 = New System.Windows.Forms.Label
        Me.ta_22 = New System.Windows.Forms.Panel
        Me.ims_11 = New System.Windows.Forms.Label
        Me.ta_21 = New System.Windows.Forms.Panel
        Me.ta_20 = New System.Windows.Forms.Panel
        Me.ta_19 = New System.Windows.Forms.Panel
        Me.ta_18 = New System.Windows.Forms.Panel
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Button19 = New System.Windows.Forms.Button
        Me.ListBox7 = New System.Windows.Forms.ListBox
        Me.Timer_revision_timers = New System.Windows.Forms.Timer(Me.components)
        Me.Button8 = New System.Windows.Forms.Button
        Me.el_df = New System.Windows.Forms.Label
        Me.Timer30 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer31 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.ar_err = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.ar_proce = New System.Windows.Forms.Label
        Me.ar_pendientes = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.simbolo_a = New System.Windows.Forms.TextBox
        Me.h_inicio_desde = New System.Windows.Forms.Label
        Me.Timer32 = New System.Windows.Forms.Timer(Me.components)
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Timer29 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer33 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer34 = New System.Windows.Forms.Timer(Me.components)
        Me.avi_inter = New System.Windows.Forms.Panel
        Me.Label77 = New System.Windows.Forms.Label
        Me.id_usu_lic = New System.Windows.Forms.Label
        Me.Timer35 = New System.Windows.Forms.Timer(Me.components)
        Me.dias_sin_reini = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.port_bd2 = New System.Windows.Forms.TextBox
        Me.usu_bd2 = New System.Windows.Forms.TextBox
        Me.port_bd = New System.Windows.Forms.TextBox
        Me.usu_bd = New System.Windows.Forms.TextBox
        Me.usuDK = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ID_L = New System.Windows.Forms.Label
        Me.en_dk = New System.Windows.Forms.Label
        Me.Timer36 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer37 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.UsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoginToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfiguracionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.TerminalBiometricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ParametrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnviarMensajeAlTerminalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ModificarCodigoAdministradorYUsuarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.FichajesEIncidenciasManualesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DistribuidorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SLKServicioLocalizacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.NotificacionesInternasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator
        Me.IdiomaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EspañolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TPVSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator
        Me.SeleccionLocalTPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ModuloTarjetasKRD13MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.BaseDeDatosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CrearBaseDeDatosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.EliminarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator
        Me.CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LimpiezaDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.AperturaManualDePuertasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.usuariosCamarerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoCamareroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeCamarerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UsuariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AltaUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ComprobacionDeHuellasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ComprobacionDeTarjetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.EnviarEmailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartamentosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DepartamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeccionesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FichajesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFichajesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFichajesTotalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.ListadoDeEventosEspecialesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncidenciasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeIncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeIncidenciasTemporizadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ListadoDeIncidenciasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeIncidenciasTotalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.EmpleadosEnIncidenciaActualementeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeAccesosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HorariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoHorarioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeHorariosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CalendariosPruebasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevaFamiliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeFamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.GruposDeFamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator
        Me.NuevoArticuloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeArticulosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuscarArticuloPorCodigoDeBarrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.NuevoIngredienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeIngredientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeCodigosDeAccesoTemporalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CodigosDeAccesosTemporalesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PuertasYAccesosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerEstadoDePuertasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.UltimosRegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator
        Me.OfertasStockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevaOfertaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.AñadirStockDeIngredientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ReservasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevaReservaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeReservasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.NuevoCursosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeCursosAbonosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeTicketsVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeArqueosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.AnotacionesDeCajaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.AnalisisSaldosRecargasConsumosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.InformeArticulosVendidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LocalesYTPVsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevoLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NuevaTPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.salasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ComedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.salasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeMaquinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MaquinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.EmpresaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiaDeSeguridadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.DatosDeConexionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator
        Me.ImportarDatosDelServidorPrincipalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.EtiquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.SeleccionLocalYNªTPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.TarifasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.TarjetaDeusuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TiposDeusuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AcercaDeDCPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AyudaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RegistrarDCPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VerVentanaEventosInicioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SoporteTécnicoOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator
        Me.WebOficialDeVelveNorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator
        Me.BuscarActualizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ListadoDeÚltimasActualizacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.Label80 = New System.Windows.Forms.Label
        Me.Button23 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.estadoterminales.SuspendLayout()
        Me.e_p15.SuspendLayout()
        Me.e_p14.SuspendLayout()
        Me.e_p13.SuspendLayout()
        Me.e_p12.SuspendLayout()
        Me.e_p11.SuspendLayout()
        Me.e_p10.SuspendLayout()
        Me.e_p9.SuspendLayout()
        Me.e_p8.SuspendLayout()
        Me.e_p7.SuspendLayout()
        Me.e_p6.SuspendLayout()
        Me.e_p5.SuspendLayout()
        Me.e_p4.SuspendLayout()
        Me.e_p3.SuspendLayout()
        Me.e_p2.SuspendLayout()
        Me.e_p1.SuspendLayout()
        Me.ayudaa.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.sia4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sia3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sia2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sia1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.noa4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.noa3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.noa2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.noa1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ayudap.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.si6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.si5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.si4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.si3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.si2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.si1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.no6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.no5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.no4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.no3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.no2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.no1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.P_Act.SuspendLayout()
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
        Me.InitializeComponentPart9()
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents listview1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents simbolo_moneda As System.Windows.Forms.TextBox
    Friend WithEvents IVA_s As System.Windows.Forms.TextBox
    Friend WithEvents index_iva_d As System.Windows.Forms.TextBox
    Friend WithEvents serverl As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dise_per As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents initpv As System.Windows.Forms.Button
    Friend WithEvents stpv As System.Windows.Forms.TextBox
    Friend WithEvents Timer23 As System.Windows.Forms.Timer
    Friend WithEvents Timer24 As System.Windows.Forms.Timer
    Friend WithEvents Timer25 As System.Windows.Forms.Timer
    Friend WithEvents Timer26 As System.Windows.Forms.Timer
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents estadoterminales As System.Windows.Forms.GroupBox
    Friend WithEvents e_p15 As System.Windows.Forms.Panel
    Friend WithEvents e_p14 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents ConfiguracionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NotificacionesInternasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnviarEmailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListadoDeEventosEspecialesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalendariosPruebasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UltimosRegistrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
