<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpv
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpv))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.serv_num = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nsesion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nlocal = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ntpv = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TicketN = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nticket = New System.Windows.Forms.ToolStripStatusLabel()
        Me.vendedor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Nvend = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Ncliente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ntarifa = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.comedor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.nsala = New System.Windows.Forms.ToolStripStatusLabel()
        Me.md = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mp = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel8 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.fam1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.cantidad = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.fam2 = New System.Windows.Forms.Button()
        Me.fam3 = New System.Windows.Forms.Button()
        Me.fam4 = New System.Windows.Forms.Button()
        Me.fam5 = New System.Windows.Forms.Button()
        Me.fam6 = New System.Windows.Forms.Button()
        Me.fam7 = New System.Windows.Forms.Button()
        Me.fam8 = New System.Windows.Forms.Button()
        Me.fam9 = New System.Windows.Forms.Button()
        Me.art9 = New System.Windows.Forms.Button()
        Me.art8 = New System.Windows.Forms.Button()
        Me.art7 = New System.Windows.Forms.Button()
        Me.art6 = New System.Windows.Forms.Button()
        Me.art5 = New System.Windows.Forms.Button()
        Me.art4 = New System.Windows.Forms.Button()
        Me.art3 = New System.Windows.Forms.Button()
        Me.art2 = New System.Windows.Forms.Button()
        Me.art1 = New System.Windows.Forms.Button()
        Me.art18 = New System.Windows.Forms.Button()
        Me.art17 = New System.Windows.Forms.Button()
        Me.art16 = New System.Windows.Forms.Button()
        Me.art15 = New System.Windows.Forms.Button()
        Me.art14 = New System.Windows.Forms.Button()
        Me.art13 = New System.Windows.Forms.Button()
        Me.art12 = New System.Windows.Forms.Button()
        Me.art11 = New System.Windows.Forms.Button()
        Me.art10 = New System.Windows.Forms.Button()
        Me.art28 = New System.Windows.Forms.Button()
        Me.art27 = New System.Windows.Forms.Button()
        Me.art26 = New System.Windows.Forms.Button()
        Me.art25 = New System.Windows.Forms.Button()
        Me.art24 = New System.Windows.Forms.Button()
        Me.art23 = New System.Windows.Forms.Button()
        Me.art22 = New System.Windows.Forms.Button()
        Me.art21 = New System.Windows.Forms.Button()
        Me.art20 = New System.Windows.Forms.Button()
        Me.art38 = New System.Windows.Forms.Button()
        Me.art37 = New System.Windows.Forms.Button()
        Me.art36 = New System.Windows.Forms.Button()
        Me.art35 = New System.Windows.Forms.Button()
        Me.art34 = New System.Windows.Forms.Button()
        Me.art33 = New System.Windows.Forms.Button()
        Me.art32 = New System.Windows.Forms.Button()
        Me.art31 = New System.Windows.Forms.Button()
        Me.art30 = New System.Windows.Forms.Button()
        Me.art39 = New System.Windows.Forms.Button()
        Me.art29 = New System.Windows.Forms.Button()
        Me.art19 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Npagfam = New System.Windows.Forms.TextBox()
        Me.Npagart = New System.Windows.Forms.TextBox()
        Me.idfam1 = New System.Windows.Forms.Label()
        Me.idfam2 = New System.Windows.Forms.Label()
        Me.idfam3 = New System.Windows.Forms.Label()
        Me.idfam4 = New System.Windows.Forms.Label()
        Me.idfam5 = New System.Windows.Forms.Label()
        Me.idfam6 = New System.Windows.Forms.Label()
        Me.idfam7 = New System.Windows.Forms.Label()
        Me.idfam8 = New System.Windows.Forms.Label()
        Me.idfam9 = New System.Windows.Forms.Label()
        Me.idart1 = New System.Windows.Forms.Label()
        Me.idart2 = New System.Windows.Forms.Label()
        Me.idart3 = New System.Windows.Forms.Label()
        Me.idart4 = New System.Windows.Forms.Label()
        Me.idart5 = New System.Windows.Forms.Label()
        Me.idart6 = New System.Windows.Forms.Label()
        Me.idart7 = New System.Windows.Forms.Label()
        Me.idart8 = New System.Windows.Forms.Label()
        Me.idart9 = New System.Windows.Forms.Label()
        Me.idart19 = New System.Windows.Forms.Label()
        Me.idart18 = New System.Windows.Forms.Label()
        Me.idart17 = New System.Windows.Forms.Label()
        Me.idart16 = New System.Windows.Forms.Label()
        Me.idart15 = New System.Windows.Forms.Label()
        Me.idart14 = New System.Windows.Forms.Label()
        Me.idart13 = New System.Windows.Forms.Label()
        Me.idart12 = New System.Windows.Forms.Label()
        Me.idart11 = New System.Windows.Forms.Label()
        Me.idart10 = New System.Windows.Forms.Label()
        Me.idart29 = New System.Windows.Forms.Label()
        Me.idart28 = New System.Windows.Forms.Label()
        Me.idart27 = New System.Windows.Forms.Label()
        Me.idart26 = New System.Windows.Forms.Label()
        Me.idart25 = New System.Windows.Forms.Label()
        Me.idart24 = New System.Windows.Forms.Label()
        Me.idart23 = New System.Windows.Forms.Label()
        Me.idart22 = New System.Windows.Forms.Label()
        Me.idart21 = New System.Windows.Forms.Label()
        Me.idart20 = New System.Windows.Forms.Label()
        Me.idart39 = New System.Windows.Forms.Label()
        Me.idart38 = New System.Windows.Forms.Label()
        Me.idart37 = New System.Windows.Forms.Label()
        Me.idart36 = New System.Windows.Forms.Label()
        Me.idart35 = New System.Windows.Forms.Label()
        Me.idart34 = New System.Windows.Forms.Label()
        Me.idart33 = New System.Windows.Forms.Label()
        Me.idart32 = New System.Windows.Forms.Label()
        Me.idart31 = New System.Windows.Forms.Label()
        Me.idart30 = New System.Windows.Forms.Label()
        Me.h_dia = New System.Windows.Forms.TextBox()
        Me.d_semana = New System.Windows.Forms.TextBox()
        Me.nfamilia = New System.Windows.Forms.TextBox()
        Me.dto = New System.Windows.Forms.TextBox()
        Me.fecha = New System.Windows.Forms.TextBox()
        Me.ps = New System.Windows.Forms.TextBox()
        Me.pc = New System.Windows.Forms.TextBox()
        Me.tps = New System.Windows.Forms.TextBox()
        Me.tpc = New System.Windows.Forms.TextBox()
        Me.cps = New System.Windows.Forms.TextBox()
        Me.cpc = New System.Windows.Forms.TextBox()
        Me.pis = New System.Windows.Forms.TextBox()
        Me.pic = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.total = New System.Windows.Forms.Label()
        Me.nt = New System.Windows.Forms.TextBox()
        Me.saldo = New System.Windows.Forms.TextBox()
        Me.puntos = New System.Windows.Forms.TextBox()
        Me.tcli = New System.Windows.Forms.TextBox()
        Me.ntc = New System.Windows.Forms.TextBox()
        Me.activoc = New System.Windows.Forms.TextBox()
        Me.codcli = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.scli = New System.Windows.Forms.Label()
        Me.ncli = New System.Windows.Forms.Label()
        Me.codcam = New System.Windows.Forms.TextBox()
        Me.formapago = New System.Windows.Forms.TextBox()
        Me.tipooperacion = New System.Windows.Forms.TextBox()
        Me.ndto = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.imp_sdto = New System.Windows.Forms.TextBox()
        Me.andto = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ascli = New System.Windows.Forms.Label()
        Me.ancli = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.vueltas = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.atotal = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.cant = New System.Windows.Forms.TextBox()
        Me.cantpri = New System.Windows.Forms.TextBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.impfp1 = New System.Windows.Forms.Label()
        Me.impfp2 = New System.Windows.Forms.Label()
        Me.nempresa = New System.Windows.Forms.Label()
        Me.nif = New System.Windows.Forms.Label()
        Me.direccion = New System.Windows.Forms.Label()
        Me.telefono = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.tiene_Cajon = New System.Windows.Forms.TextBox()
        Me.imprimir_Ticket_Aut = New System.Windows.Forms.TextBox()
        Me.tiene_impre_coci = New System.Windows.Forms.TextBox()
        Me.impri_Auto_tick_coci = New System.Windows.Forms.TextBox()
        Me.n_impre_coci = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.vueltas2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.atotal2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.andto2 = New System.Windows.Forms.Label()
        Me.ancli2 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ascli2 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.puerto_cajon = New System.Windows.Forms.TextBox()
        Me.toti = New System.Windows.Forms.TextBox()
        Me.totr = New System.Windows.Forms.TextBox()
        Me.totvh = New System.Windows.Forms.TextBox()
        Me.totvt = New System.Windows.Forms.TextBox()
        Me.totvc = New System.Windows.Forms.TextBox()
        Me.totti = New System.Windows.Forms.TextBox()
        Me.sesion_arqueo = New System.Windows.Forms.TextBox()
        Me.impr_arqueo_auto = New System.Windows.Forms.TextBox()
        Me.en_invitacion = New System.Windows.Forms.TextBox()
        Me.Pu = New System.Windows.Forms.Label()
        Me.t_pu1 = New System.Windows.Forms.Label()
        Me.t_pu2 = New System.Windows.Forms.Label()
        Me.t_pu3 = New System.Windows.Forms.Label()
        Me.t_pu4 = New System.Windows.Forms.Label()
        Me.t_pu5 = New System.Windows.Forms.Label()
        Me.t_pu6 = New System.Windows.Forms.Label()
        Me.t_pu8 = New System.Windows.Forms.Label()
        Me.t_pu7 = New System.Windows.Forms.Label()
        Me.t_pu9 = New System.Windows.Forms.Label()
        Me.imp_pu9 = New System.Windows.Forms.Label()
        Me.imp_pu7 = New System.Windows.Forms.Label()
        Me.imp_pu8 = New System.Windows.Forms.Label()
        Me.imp_pu6 = New System.Windows.Forms.Label()
        Me.imp_pu5 = New System.Windows.Forms.Label()
        Me.imp_pu4 = New System.Windows.Forms.Label()
        Me.imp_pu3 = New System.Windows.Forms.Label()
        Me.imp_pu2 = New System.Windows.Forms.Label()
        Me.imp_pu1 = New System.Windows.Forms.Label()
        Me.ide_cama = New System.Windows.Forms.TextBox()
        Me.modo_domi = New System.Windows.Forms.TextBox()
        Me.totc = New System.Windows.Forms.TextBox()
        Me.DNI_CLI = New System.Windows.Forms.TextBox()
        Me.DIRECC_CLI = New System.Windows.Forms.TextBox()
        Me.APEL_CLI = New System.Windows.Forms.TextBox()
        Me.impresora_facturas = New System.Windows.Forms.TextBox()
        Me.tipo_impresora_facturas = New System.Windows.Forms.TextBox()
        Me.obli_factura = New System.Windows.Forms.TextBox()
        Me.totfact = New System.Windows.Forms.TextBox()
        Me.grupo = New System.Windows.Forms.Label()
        Me.grupo_f1 = New System.Windows.Forms.Label()
        Me.grupo_f2 = New System.Windows.Forms.Label()
        Me.grupo_f3 = New System.Windows.Forms.Label()
        Me.grupo_f4 = New System.Windows.Forms.Label()
        Me.grupo_f5 = New System.Windows.Forms.Label()
        Me.grupo_f6 = New System.Windows.Forms.Label()
        Me.grupo_f7 = New System.Windows.Forms.Label()
        Me.grupo_f8 = New System.Windows.Forms.Label()
        Me.grupo_f9 = New System.Windows.Forms.Label()
        Me.tel_cli = New System.Windows.Forms.TextBox()
        Me.version = New System.Windows.Forms.Label()
        Me.cod_bar_s = New System.Windows.Forms.TextBox()
        Me.imp_fact_cont = New System.Windows.Forms.TextBox()
        Me.imp_fact_TC = New System.Windows.Forms.TextBox()
        Me.imp_fact_fide = New System.Windows.Forms.TextBox()
        Me.n_fact_f = New System.Windows.Forms.TextBox()
        Me.n_fact_TC = New System.Windows.Forms.TextBox()
        Me.n_fact_c = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.no_imprimir_Este_ticket = New System.Windows.Forms.TextBox()
        Me.impri_image = New System.Windows.Forms.TextBox()
        Me.impri_image_200 = New System.Windows.Forms.TextBox()
        Me.d_t = New System.Windows.Forms.TextBox()
        Me.d_temp = New System.Windows.Forms.TextBox()
        Me.iv_f1 = New System.Windows.Forms.Label()
        Me.iv_f2 = New System.Windows.Forms.Label()
        Me.iv_f3 = New System.Windows.Forms.Label()
        Me.iv_f4 = New System.Windows.Forms.Label()
        Me.iv_f5 = New System.Windows.Forms.Label()
        Me.iv_f6 = New System.Windows.Forms.Label()
        Me.iv_f7 = New System.Windows.Forms.Label()
        Me.iv_f8 = New System.Windows.Forms.Label()
        Me.iv_f9 = New System.Windows.Forms.Label()
        Me.iva_ing = New System.Windows.Forms.Label()
        Me.n_veces_mal = New System.Windows.Forms.Label()
        Me.n_veces = New System.Windows.Forms.Label()
        Me.ah = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.nt_t_apar = New System.Windows.Forms.Label()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.boton_apar_ticket = New System.Windows.Forms.Button()
        Me.sigart = New System.Windows.Forms.Button()
        Me.antart = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.sig = New System.Windows.Forms.Button()
        Me.ant = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.serv_num, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.Nsesion, Me.ToolStripStatusLabel7, Me.Nlocal, Me.ToolStripStatusLabel5, Me.Ntpv, Me.TicketN, Me.Nticket, Me.vendedor, Me.Nvend, Me.cliente, Me.Ncliente, Me.ToolStripStatusLabel6, Me.ntarifa, Me.ToolStripStatusLabel9, Me.comedor, Me.ToolStripStatusLabel2, Me.nsala, Me.md, Me.mp, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel8})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 744)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 24)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'serv_num
        '
        Me.serv_num.BackColor = System.Drawing.Color.ForestGreen
        Me.serv_num.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.serv_num.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.serv_num.Name = "serv_num"
        Me.serv_num.Size = New System.Drawing.Size(103, 19)
        Me.serv_num.Text = "Servidor Principal"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Visible = False
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(125, 19)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(58, 19)
        Me.ToolStripStatusLabel4.Text = "Sesion Nº"
        '
        'Nsesion
        '
        Me.Nsesion.BackColor = System.Drawing.Color.Transparent
        Me.Nsesion.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nsesion.Name = "Nsesion"
        Me.Nsesion.Size = New System.Drawing.Size(26, 19)
        Me.Nsesion.Text = "---"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(52, 19)
        Me.ToolStripStatusLabel7.Text = "Local Nº"
        '
        'Nlocal
        '
        Me.Nlocal.BackColor = System.Drawing.Color.Transparent
        Me.Nlocal.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nlocal.Name = "Nlocal"
        Me.Nlocal.Size = New System.Drawing.Size(26, 19)
        Me.Nlocal.Text = "---"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(45, 19)
        Me.ToolStripStatusLabel5.Text = "TPV Nº"
        '
        'Ntpv
        '
        Me.Ntpv.BackColor = System.Drawing.Color.Transparent
        Me.Ntpv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ntpv.Name = "Ntpv"
        Me.Ntpv.Size = New System.Drawing.Size(26, 19)
        Me.Ntpv.Text = "---"
        '
        'TicketN
        '
        Me.TicketN.BackColor = System.Drawing.Color.Transparent
        Me.TicketN.Name = "TicketN"
        Me.TicketN.Size = New System.Drawing.Size(56, 19)
        Me.TicketN.Text = "Ticket Nº"
        '
        'Nticket
        '
        Me.Nticket.BackColor = System.Drawing.Color.Transparent
        Me.Nticket.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nticket.Name = "Nticket"
        Me.Nticket.Size = New System.Drawing.Size(31, 19)
        Me.Nticket.Text = "----"
        '
        'vendedor
        '
        Me.vendedor.BackColor = System.Drawing.Color.Transparent
        Me.vendedor.Name = "vendedor"
        Me.vendedor.Size = New System.Drawing.Size(58, 19)
        Me.vendedor.Text = "Vendedor"
        '
        'Nvend
        '
        Me.Nvend.BackColor = System.Drawing.Color.Transparent
        Me.Nvend.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nvend.Name = "Nvend"
        Me.Nvend.Size = New System.Drawing.Size(31, 19)
        Me.Nvend.Text = "----"
        '
        'cliente
        '
        Me.cliente.BackColor = System.Drawing.Color.Transparent
        Me.cliente.Name = "cliente"
        Me.cliente.Size = New System.Drawing.Size(44, 19)
        Me.cliente.Text = "Cliente"
        '
        'Ncliente
        '
        Me.Ncliente.BackColor = System.Drawing.Color.Transparent
        Me.Ncliente.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Ncliente.Name = "Ncliente"
        Me.Ncliente.Size = New System.Drawing.Size(31, 19)
        Me.Ncliente.Text = "----"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(37, 19)
        Me.ToolStripStatusLabel6.Text = "Tarifa"
        '
        'ntarifa
        '
        Me.ntarifa.BackColor = System.Drawing.Color.Transparent
        Me.ntarifa.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ntarifa.Name = "ntarifa"
        Me.ntarifa.Size = New System.Drawing.Size(17, 19)
        Me.ntarifa.Text = "1"
        '
        'ToolStripStatusLabel9
        '
        Me.ToolStripStatusLabel9.AccessibleDescription = "Comedor"
        Me.ToolStripStatusLabel9.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
        Me.ToolStripStatusLabel9.Size = New System.Drawing.Size(53, 19)
        Me.ToolStripStatusLabel9.Text = "Pabellon"
        '
        'comedor
        '
        Me.comedor.BackColor = System.Drawing.Color.Transparent
        Me.comedor.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.comedor.Name = "comedor"
        Me.comedor.Size = New System.Drawing.Size(17, 19)
        Me.comedor.Text = "0"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(28, 19)
        Me.ToolStripStatusLabel2.Text = "Sala"
        '
        'nsala
        '
        Me.nsala.BackColor = System.Drawing.Color.Transparent
        Me.nsala.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.nsala.Name = "nsala"
        Me.nsala.Size = New System.Drawing.Size(17, 19)
        Me.nsala.Text = "0"
        '
        'md
        '
        Me.md.BackColor = System.Drawing.Color.Red
        Me.md.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.md.ForeColor = System.Drawing.Color.White
        Me.md.Name = "md"
        Me.md.Size = New System.Drawing.Size(30, 19)
        Me.md.Text = "MD"
        Me.md.Visible = False
        '
        'mp
        '
        Me.mp.ActiveLinkColor = System.Drawing.Color.Black
        Me.mp.BackColor = System.Drawing.Color.Green
        Me.mp.ForeColor = System.Drawing.Color.White
        Me.mp.Name = "mp"
        Me.mp.Size = New System.Drawing.Size(25, 19)
        Me.mp.Text = "MP"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(158, 19)
        Me.ToolStripStatusLabel3.Text = "Northwind Soft © 2011"
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(20, 15)
        Me.ToolStripStatusLabel8.Text = "ST"
        Me.ToolStripStatusLabel8.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'fam1
        '
        Me.fam1.BackColor = System.Drawing.Color.Gainsboro
        Me.fam1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam1.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam1.Location = New System.Drawing.Point(299, 29)
        Me.fam1.Name = "fam1"
        Me.fam1.Size = New System.Drawing.Size(70, 70)
        Me.fam1.TabIndex = 3
        Me.fam1.Text = "Button2"
        Me.fam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam1.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(299, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(624, 20)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Text = "Familias"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(298, 107)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(624, 20)
        Me.TextBox2.TabIndex = 15
        Me.TextBox2.Text = "Articulos"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(299, 423)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(706, 20)
        Me.TextBox3.TabIndex = 52
        Me.TextBox3.Text = "Operaciones"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(7, 444)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(285, 280)
        Me.TabControl1.TabIndex = 53
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button31)
        Me.TabPage1.Controls.Add(Me.cantidad)
        Me.TabPage1.Controls.Add(Me.Button12)
        Me.TabPage1.Controls.Add(Me.Button50)
        Me.TabPage1.Controls.Add(Me.Button51)
        Me.TabPage1.Controls.Add(Me.Button52)
        Me.TabPage1.Controls.Add(Me.Button53)
        Me.TabPage1.Controls.Add(Me.Button46)
        Me.TabPage1.Controls.Add(Me.Button47)
        Me.TabPage1.Controls.Add(Me.Button48)
        Me.TabPage1.Controls.Add(Me.Button49)
        Me.TabPage1.Controls.Add(Me.Button42)
        Me.TabPage1.Controls.Add(Me.Button44)
        Me.TabPage1.Controls.Add(Me.Button45)
        Me.TabPage1.Controls.Add(Me.Button39)
        Me.TabPage1.Controls.Add(Me.Button38)
        Me.TabPage1.Controls.Add(Me.Button43)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(277, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Teclas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.Gainsboro
        Me.Button31.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button31.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button31.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Location = New System.Drawing.Point(206, 62)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(65, 55)
        Me.Button31.TabIndex = 6
        Me.Button31.Text = "DTO. de Ticket"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'cantidad
        '
        Me.cantidad.AutoSize = True
        Me.cantidad.Location = New System.Drawing.Point(6, 236)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Size = New System.Drawing.Size(0, 13)
        Me.cantidad.TabIndex = 19
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Gainsboro
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button12.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button12.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Location = New System.Drawing.Point(206, 6)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 55)
        Me.Button12.TabIndex = 5
        Me.Button12.Text = "DTO Sig. Linea"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button50
        '
        Me.Button50.BackColor = System.Drawing.Color.Gainsboro
        Me.Button50.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button50.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button50.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button50.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.ForeColor = System.Drawing.Color.Red
        Me.Button50.Location = New System.Drawing.Point(206, 174)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(65, 55)
        Me.Button50.TabIndex = 18
        Me.Button50.Text = "-"
        Me.Button50.UseVisualStyleBackColor = False
        '
        'Button51
        '
        Me.Button51.BackColor = System.Drawing.Color.Gainsboro
        Me.Button51.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button51.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button51.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button51.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button51.Location = New System.Drawing.Point(140, 174)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(65, 55)
        Me.Button51.TabIndex = 17
        Me.Button51.Text = "Borrar"
        Me.Button51.UseVisualStyleBackColor = False
        '
        'Button52
        '
        Me.Button52.BackColor = System.Drawing.Color.Gainsboro
        Me.Button52.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button52.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button52.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button52.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(74, 174)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(65, 55)
        Me.Button52.TabIndex = 16
        Me.Button52.Text = ","
        Me.Button52.UseVisualStyleBackColor = False
        '
        'Button53
        '
        Me.Button53.BackColor = System.Drawing.Color.Gainsboro
        Me.Button53.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button53.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button53.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button53.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button53.Location = New System.Drawing.Point(8, 174)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(65, 55)
        Me.Button53.TabIndex = 15
        Me.Button53.Text = "0"
        Me.Button53.UseVisualStyleBackColor = False
        '
        'Button46
        '
        Me.Button46.BackColor = System.Drawing.Color.Gainsboro
        Me.Button46.Enabled = False
        Me.Button46.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button46.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button46.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button46.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button46.Location = New System.Drawing.Point(206, 118)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(65, 55)
        Me.Button46.TabIndex = 14
        Me.Button46.UseVisualStyleBackColor = False
        '
        'Button47
        '
        Me.Button47.BackColor = System.Drawing.Color.Gainsboro
        Me.Button47.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button47.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button47.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button47.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.Location = New System.Drawing.Point(140, 118)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(65, 55)
        Me.Button47.TabIndex = 13
        Me.Button47.Text = "3"
        Me.Button47.UseVisualStyleBackColor = False
        '
        'Button48
        '
        Me.Button48.BackColor = System.Drawing.Color.Gainsboro
        Me.Button48.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button48.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button48.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button48.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(74, 118)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(65, 55)
        Me.Button48.TabIndex = 12
        Me.Button48.Text = "2"
        Me.Button48.UseVisualStyleBackColor = False
        '
        'Button49
        '
        Me.Button49.BackColor = System.Drawing.Color.Gainsboro
        Me.Button49.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button49.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button49.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button49.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.Location = New System.Drawing.Point(8, 118)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(65, 55)
        Me.Button49.TabIndex = 11
        Me.Button49.Text = "1"
        Me.Button49.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.Color.Gainsboro
        Me.Button42.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button42.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button42.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button42.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button42.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Location = New System.Drawing.Point(140, 62)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(65, 55)
        Me.Button42.TabIndex = 9
        Me.Button42.Text = "6"
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.Color.Gainsboro
        Me.Button44.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button44.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button44.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button44.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.Location = New System.Drawing.Point(74, 62)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(65, 55)
        Me.Button44.TabIndex = 8
        Me.Button44.Text = "5"
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.Color.Gainsboro
        Me.Button45.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button45.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button45.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button45.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(8, 62)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(65, 55)
        Me.Button45.TabIndex = 7
        Me.Button45.Text = "4"
        Me.Button45.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.Gainsboro
        Me.Button39.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button39.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button39.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(140, 6)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(65, 55)
        Me.Button39.TabIndex = 5
        Me.Button39.Text = "9"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.Gainsboro
        Me.Button38.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button38.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button38.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button38.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.Location = New System.Drawing.Point(74, 6)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(65, 55)
        Me.Button38.TabIndex = 4
        Me.Button38.Text = "8"
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.Gainsboro
        Me.Button43.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button43.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button43.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.Location = New System.Drawing.Point(8, 6)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(65, 55)
        Me.Button43.TabIndex = 3
        Me.Button43.Text = "7"
        Me.Button43.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button27)
        Me.TabPage2.Controls.Add(Me.Button26)
        Me.TabPage2.Controls.Add(Me.Button25)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(277, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Arqueos / Saldo Caja"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Gainsboro
        Me.Button27.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button27.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button27.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Image = CType(resources.GetObject("Button27.Image"), System.Drawing.Image)
        Me.Button27.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button27.Location = New System.Drawing.Point(143, 168)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(126, 77)
        Me.Button27.TabIndex = 3
        Me.Button27.Text = "Descontar Anotacion Saldo Caja"
        Me.Button27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Gainsboro
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button26.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button26.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Image = CType(resources.GetObject("Button26.Image"), System.Drawing.Image)
        Me.Button26.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button26.Location = New System.Drawing.Point(8, 167)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(126, 77)
        Me.Button26.TabIndex = 2
        Me.Button26.Text = "Añadir Anotacion Saldo Caja"
        Me.Button26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Gainsboro
        Me.Button25.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Me.Button25.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button25.Location = New System.Drawing.Point(7, 87)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(126, 77)
        Me.Button25.TabIndex = 1
        Me.Button25.Text = "Ver Saldo Caja"
        Me.Button25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Gainsboro
        Me.Button3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.Location = New System.Drawing.Point(8, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(126, 77)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Arquear y Cerrar Sesion"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.Button11)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(277, 254)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Clientes"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.Gainsboro
        Me.Button10.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(141, 86)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(126, 77)
        Me.Button10.TabIndex = 4
        Me.Button10.Text = "Modificar Datos"
        Me.Button10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Gainsboro
        Me.Button11.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(8, 86)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(126, 77)
        Me.Button11.TabIndex = 3
        Me.Button11.Text = "Alta Cliente"
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.Gainsboro
        Me.Button9.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(140, 6)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(126, 77)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Recargar"
        Me.Button9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Gainsboro
        Me.Button8.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(7, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(126, 77)
        Me.Button8.TabIndex = 1
        Me.Button8.Text = "Ver Saldo"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.UseVisualStyleBackColor = False
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(6, 3)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(290, 20)
        Me.TextBox4.TabIndex = 54
        Me.TextBox4.Text = "Articulos del Ticket"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'fam2
        '
        Me.fam2.BackColor = System.Drawing.Color.Gainsboro
        Me.fam2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam2.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam2.Location = New System.Drawing.Point(370, 29)
        Me.fam2.Name = "fam2"
        Me.fam2.Size = New System.Drawing.Size(70, 70)
        Me.fam2.TabIndex = 56
        Me.fam2.Text = "Button2"
        Me.fam2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam2.UseVisualStyleBackColor = False
        '
        'fam3
        '
        Me.fam3.BackColor = System.Drawing.Color.Gainsboro
        Me.fam3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fam3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.fam3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.fam3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fam3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fam3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.fam3.Location = New System.Drawing.Point(441, 29)
        Me.fam3.Name = "fam3"
        Me.fam3.Size = New System.Drawing.Size(70, 70)
        Me.fam3.TabIndex = 57
        Me.fam3.Text = "Button11"
        Me.fam3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.fam3.UseVisualStyleBackColor = False
        '
        'fam4
        '
        Me.fam4.BackColor = System.Drawing.Color.Gainsboro
        Me.fam4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents serv_num As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Nsesion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Nlocal As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Ntpv As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TicketN As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Nticket As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents vendedor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Nvend As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cliente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Ncliente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ntarifa As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents comedor As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents nsala As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents md As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mp As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents fam1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents cantidad As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents fam2 As System.Windows.Forms.Button
    Friend WithEvents fam3 As System.Windows.Forms.Button
    Friend WithEvents fam4 As System.Windows.Forms.Button
    Friend WithEvents fam5 As System.Windows.Forms.Button
    Friend WithEvents fam6 As System.Windows.Forms.Button
    Friend WithEvents fam7 As System.Windows.Forms.Button
    Friend WithEvents fam8 As System.Windows.Forms.Button
    Friend WithEvents fam9 As System.Windows.Forms.Button
    Friend WithEvents art9 As System.Windows.Forms.Button
    Friend WithEvents art8 As System.Windows.Forms.Button
    Friend WithEvents art7 As System.Windows.Forms.Button
    Friend WithEvents art6 As System.Windows.Forms.Button
    Friend WithEvents art5 As System.Windows.Forms.Button
    Friend WithEvents art4 As System.Windows.Forms.Button
    Friend WithEvents art3 As System.Windows.Forms.Button
    Friend WithEvents art2 As System.Windows.Forms.Button
    Friend WithEvents art1 As System.Windows.Forms.Button
    Friend WithEvents art18 As System.Windows.Forms.Button
    Friend WithEvents art17 As System.Windows.Forms.Button
    Friend WithEvents art16 As System.Windows.Forms.Button
    Friend WithEvents art15 As System.Windows.Forms.Button
    Friend WithEvents art14 As System.Windows.Forms.Button
    Friend WithEvents art13 As System.Windows.Forms.Button
    Friend WithEvents art12 As System.Windows.Forms.Button
    Friend WithEvents art11 As System.Windows.Forms.Button
    Friend WithEvents art10 As System.Windows.Forms.Button
    Friend WithEvents art28 As System.Windows.Forms.Button
    Friend WithEvents art27 As System.Windows.Forms.Button
    Friend WithEvents art26 As System.Windows.Forms.Button
    Friend WithEvents art25 As System.Windows.Forms.Button
    Friend WithEvents art24 As System.Windows.Forms.Button
    Friend WithEvents art23 As System.Windows.Forms.Button
    Friend WithEvents art22 As System.Windows.Forms.Button
    Friend WithEvents art21 As System.Windows.Forms.Button
    Friend WithEvents art20 As System.Windows.Forms.Button
    Friend WithEvents art38 As System.Windows.Forms.Button
    Friend WithEvents art37 As System.Windows.Forms.Button
    Friend WithEvents art36 As System.Windows.Forms.Button
    Friend WithEvents art35 As System.Windows.Forms.Button
    Friend WithEvents art34 As System.Windows.Forms.Button
    Friend WithEvents art33 As System.Windows.Forms.Button
    Friend WithEvents art32 As System.Windows.Forms.Button
    Friend WithEvents art31 As System.Windows.Forms.Button
    Friend WithEvents art30 As System.Windows.Forms.Button
    Friend WithEvents art39 As System.Windows.Forms.Button
    Friend WithEvents art29 As System.Windows.Forms.Button
    Friend WithEvents art19 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Npagfam As System.Windows.Forms.TextBox
    Friend WithEvents Npagart As System.Windows.Forms.TextBox
    Friend WithEvents idfam1 As System.Windows.Forms.Label
    Friend WithEvents idfam2 As System.Windows.Forms.Label
    Friend WithEvents idfam3 As System.Windows.Forms.Label
    Friend WithEvents idfam4 As System.Windows.Forms.Label
    Friend WithEvents idfam5 As System.Windows.Forms.Label
    Friend WithEvents idfam6 As System.Windows.Forms.Label
    Friend WithEvents idfam7 As System.Windows.Forms.Label
    Friend WithEvents idfam8 As System.Windows.Forms.Label
    Friend WithEvents idfam9 As System.Windows.Forms.Label
    Friend WithEvents idart1 As System.Windows.Forms.Label
    Friend WithEvents idart2 As System.Windows.Forms.Label
    Friend WithEvents idart3 As System.Windows.Forms.Label
    Friend WithEvents idart4 As System.Windows.Forms.Label
    Friend WithEvents idart5 As System.Windows.Forms.Label
    Friend WithEvents idart6 As System.Windows.Forms.Label
    Friend WithEvents idart7 As System.Windows.Forms.Label
    Friend WithEvents idart8 As System.Windows.Forms.Label
    Friend WithEvents idart9 As System.Windows.Forms.Label
    Friend WithEvents idart19 As System.Windows.Forms.Label
    Friend WithEvents idart18 As System.Windows.Forms.Label
    Friend WithEvents idart17 As System.Windows.Forms.Label
    Friend WithEvents idart16 As System.Windows.Forms.Label
    Friend WithEvents idart15 As System.Windows.Forms.Label
    Friend WithEvents idart14 As System.Windows.Forms.Label
    Friend WithEvents idart13 As System.Windows.Forms.Label
    Friend WithEvents idart12 As System.Windows.Forms.Label
    Friend WithEvents idart11 As System.Windows.Forms.Label
    Friend WithEvents idart10 As System.Windows.Forms.Label
    Friend WithEvents idart29 As System.Windows.Forms.Label
    Friend WithEvents idart28 As System.Windows.Forms.Label
    Friend WithEvents idart27 As System.Windows.Forms.Label
    Friend WithEvents idart26 As System.Windows.Forms.Label
    Friend WithEvents idart25 As System.Windows.Forms.Label
    Friend WithEvents idart24 As System.Windows.Forms.Label
    Friend WithEvents idart23 As System.Windows.Forms.Label
    Friend WithEvents idart22 As System.Windows.Forms.Label
    Friend WithEvents idart21 As System.Windows.Forms.Label
    Friend WithEvents idart20 As System.Windows.Forms.Label
    Friend WithEvents idart39 As System.Windows.Forms.Label
    Friend WithEvents idart38 As System.Windows.Forms.Label
    Friend WithEvents idart37 As System.Windows.Forms.Label
    Friend WithEvents idart36 As System.Windows.Forms.Label
    Friend WithEvents idart35 As System.Windows.Forms.Label
    Friend WithEvents idart34 As System.Windows.Forms.Label
    Friend WithEvents idart33 As System.Windows.Forms.Label
    Friend WithEvents idart32 As System.Windows.Forms.Label
    Friend WithEvents idart31 As System.Windows.Forms.Label
    Friend WithEvents idart30 As System.Windows.Forms.Label
    Friend WithEvents h_dia As System.Windows.Forms.TextBox
    Friend WithEvents d_semana As System.Windows.Forms.TextBox
    Friend WithEvents nfamilia As System.Windows.Forms.TextBox
    Friend WithEvents dto As System.Windows.Forms.TextBox
    Friend WithEvents fecha As System.Windows.Forms.TextBox
    Friend WithEvents ps As System.Windows.Forms.TextBox
    Friend WithEvents pc As System.Windows.Forms.TextBox
    Friend WithEvents tps As System.Windows.Forms.TextBox
    Friend WithEvents tpc As System.Windows.Forms.TextBox
    Friend WithEvents cps As System.Windows.Forms.TextBox
    Friend WithEvents cpc As System.Windows.Forms.TextBox
    Friend WithEvents pis As System.Windows.Forms.TextBox
    Friend WithEvents pic As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents total As System.Windows.Forms.Label
    Friend WithEvents nt As System.Windows.Forms.TextBox
    Friend WithEvents saldo As System.Windows.Forms.TextBox
    Friend WithEvents puntos As System.Windows.Forms.TextBox
    Friend WithEvents tcli As System.Windows.Forms.TextBox
    Friend WithEvents ntc As System.Windows.Forms.TextBox
    Friend WithEvents activoc As System.Windows.Forms.TextBox
    Friend WithEvents codcli As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents scli As System.Windows.Forms.Label
    Friend WithEvents ncli As System.Windows.Forms.Label
    Friend WithEvents codcam As System.Windows.Forms.TextBox
    Friend WithEvents formapago As System.Windows.Forms.TextBox
    Friend WithEvents tipooperacion As System.Windows.Forms.TextBox
    Friend WithEvents ndto As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents imp_sdto As System.Windows.Forms.TextBox
    Friend WithEvents andto As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ascli As System.Windows.Forms.Label
    Friend WithEvents ancli As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents vueltas As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents atotal As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cant As System.Windows.Forms.TextBox
    Friend WithEvents cantpri As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents impfp1 As System.Windows.Forms.Label
    Friend WithEvents impfp2 As System.Windows.Forms.Label
    Friend WithEvents nempresa As System.Windows.Forms.Label
    Friend WithEvents nif As System.Windows.Forms.Label
    Friend WithEvents direccion As System.Windows.Forms.Label
    Friend WithEvents telefono As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents tiene_Cajon As System.Windows.Forms.TextBox
    Friend WithEvents imprimir_Ticket_Aut As System.Windows.Forms.TextBox
    Friend WithEvents tiene_impre_coci As System.Windows.Forms.TextBox
    Friend WithEvents impri_Auto_tick_coci As System.Windows.Forms.TextBox
    Friend WithEvents n_impre_coci As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents vueltas2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents atotal2 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents andto2 As System.Windows.Forms.Label
    Friend WithEvents ancli2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ascli2 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents puerto_cajon As System.Windows.Forms.TextBox
    Friend WithEvents toti As System.Windows.Forms.TextBox
    Friend WithEvents totr As System.Windows.Forms.TextBox
    Friend WithEvents totvh As System.Windows.Forms.TextBox
    Friend WithEvents totvt As System.Windows.Forms.TextBox
    Friend WithEvents totvc As System.Windows.Forms.TextBox
    Friend WithEvents totti As System.Windows.Forms.TextBox
    Friend WithEvents sesion_arqueo As System.Windows.Forms.TextBox
    Friend WithEvents impr_arqueo_auto As System.Windows.Forms.TextBox
    Friend WithEvents en_invitacion As System.Windows.Forms.TextBox
    Friend WithEvents Pu As System.Windows.Forms.Label
    Friend WithEvents t_pu1 As System.Windows.Forms.Label
    Friend WithEvents t_pu2 As System.Windows.Forms.Label
    Friend WithEvents t_pu3 As System.Windows.Forms.Label
    Friend WithEvents t_pu4 As System.Windows.Forms.Label
    Friend WithEvents t_pu5 As System.Windows.Forms.Label
    Friend WithEvents t_pu6 As System.Windows.Forms.Label
    Friend WithEvents t_pu8 As System.Windows.Forms.Label
    Friend WithEvents t_pu7 As System.Windows.Forms.Label
    Friend WithEvents t_pu9 As System.Windows.Forms.Label
    Friend WithEvents imp_pu9 As System.Windows.Forms.Label
    Friend WithEvents imp_pu7 As System.Windows.Forms.Label
    Friend WithEvents imp_pu8 As System.Windows.Forms.Label
    Friend WithEvents imp_pu6 As System.Windows.Forms.Label
    Friend WithEvents imp_pu5 As System.Windows.Forms.Label
    Friend WithEvents imp_pu4 As System.Windows.Forms.Label
    Friend WithEvents imp_pu3 As System.Windows.Forms.Label
    Friend WithEvents imp_pu2 As System.Windows.Forms.Label
    Friend WithEvents imp_pu1 As System.Windows.Forms.Label
    Friend WithEvents ide_cama As System.Windows.Forms.TextBox
    Friend WithEvents modo_domi As System.Windows.Forms.TextBox
    Friend WithEvents totc As System.Windows.Forms.TextBox
    Friend WithEvents DNI_CLI As System.Windows.Forms.TextBox
    Friend WithEvents DIRECC_CLI As System.Windows.Forms.TextBox
    Friend WithEvents APEL_CLI As System.Windows.Forms.TextBox
    Friend WithEvents impresora_facturas As System.Windows.Forms.TextBox
    Friend WithEvents tipo_impresora_facturas As System.Windows.Forms.TextBox
    Friend WithEvents obli_factura As System.Windows.Forms.TextBox
    Friend WithEvents totfact As System.Windows.Forms.TextBox
    Friend WithEvents grupo As System.Windows.Forms.Label
    Friend WithEvents grupo_f1 As System.Windows.Forms.Label
    Friend WithEvents grupo_f2 As System.Windows.Forms.Label
    Friend WithEvents grupo_f3 As System.Windows.Forms.Label
    Friend WithEvents grupo_f4 As System.Windows.Forms.Label
    Friend WithEvents grupo_f5 As System.Windows.Forms.Label
    Friend WithEvents grupo_f6 As System.Windows.Forms.Label
    Friend WithEvents grupo_f7 As System.Windows.Forms.Label
    Friend WithEvents grupo_f8 As System.Windows.Forms.Label
    Friend WithEvents grupo_f9 As System.Windows.Forms.Label
    Friend WithEvents tel_cli As System.Windows.Forms.TextBox
    Friend WithEvents version As System.Windows.Forms.Label
    Friend WithEvents cod_bar_s As System.Windows.Forms.TextBox
    Friend WithEvents imp_fact_cont As System.Windows.Forms.TextBox
    Friend WithEvents imp_fact_TC As System.Windows.Forms.TextBox
    Friend WithEvents imp_fact_fide As System.Windows.Forms.TextBox
    Friend WithEvents n_fact_f As System.Windows.Forms.TextBox
    Friend WithEvents n_fact_TC As System.Windows.Forms.TextBox
    Friend WithEvents n_fact_c As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents no_imprimir_Este_ticket As System.Windows.Forms.TextBox
    Friend WithEvents impri_image As System.Windows.Forms.TextBox
    Friend WithEvents impri_image_200 As System.Windows.Forms.TextBox
    Friend WithEvents d_t As System.Windows.Forms.TextBox
    Friend WithEvents d_temp As System.Windows.Forms.TextBox
    Friend WithEvents iv_f1 As System.Windows.Forms.Label
    Friend WithEvents iv_f2 As System.Windows.Forms.Label
    Friend WithEvents iv_f3 As System.Windows.Forms.Label
    Friend WithEvents iv_f4 As System.Windows.Forms.Label
    Friend WithEvents iv_f5 As System.Windows.Forms.Label
    Friend WithEvents iv_f6 As System.Windows.Forms.Label
    Friend WithEvents iv_f7 As System.Windows.Forms.Label
    Friend WithEvents iv_f8 As System.Windows.Forms.Label
    Friend WithEvents iv_f9 As System.Windows.Forms.Label
    Friend WithEvents iva_ing As System.Windows.Forms.Label
    Friend WithEvents n_veces_mal As System.Windows.Forms.Label
    Friend WithEvents n_veces As System.Windows.Forms.Label
    Friend WithEvents ah As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents nt_t_apar As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents boton_apar_ticket As System.Windows.Forms.Button
    Friend WithEvents sigart As System.Windows.Forms.Button
    Friend WithEvents antart As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents sig As System.Windows.Forms.Button
    Friend WithEvents ant As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button

End Class
