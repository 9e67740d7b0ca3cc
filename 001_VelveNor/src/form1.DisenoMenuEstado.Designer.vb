Partial Class form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_cuidado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_no, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_si, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.asis_nose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel_revisando.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.foto_e, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.PANEL.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.avi_inter.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'ArchivoToolStripMenuItem
        '
        Me.ArchivoToolStripMenuItem.Name = "ArchivoToolStripMenuItem"
        Me.ArchivoToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ArchivoToolStripMenuItem.Text = "Archivo"
        '
        'MinimizarToolStripMenuItem
        '
        Me.MinimizarToolStripMenuItem.Name = "MinimizarToolStripMenuItem"
        Me.MinimizarToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.MinimizarToolStripMenuItem.Text = "Minimizar a Icono"
        '
        'UsuariosToolStripMenuItem
        '
        Me.UsuariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AltaDeUsuarioToolStripMenuItem, Me.FicharToolStripMenuItem, Me.ComprobacionDeHuellasToolStripMenuItem, Me.RegistrarIncidenciaToolStripMenuItem})
        Me.UsuariosToolStripMenuItem.Name = "UsuariosToolStripMenuItem"
        Me.UsuariosToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.UsuariosToolStripMenuItem.Text = "Usuarios"
        '
        'AltaDeUsuarioToolStripMenuItem
        '
        Me.AltaDeUsuarioToolStripMenuItem.Name = "AltaDeUsuarioToolStripMenuItem"
        Me.AltaDeUsuarioToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AltaDeUsuarioToolStripMenuItem.Text = "Alta de Usuario"
        '
        'FicharToolStripMenuItem
        '
        Me.FicharToolStripMenuItem.Name = "FicharToolStripMenuItem"
        Me.FicharToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FicharToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.FicharToolStripMenuItem.Text = "Fichar Usuario"
        '
        'ComprobacionDeHuellasToolStripMenuItem
        '
        Me.ComprobacionDeHuellasToolStripMenuItem.Name = "ComprobacionDeHuellasToolStripMenuItem"
        Me.ComprobacionDeHuellasToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ComprobacionDeHuellasToolStripMenuItem.Text = "Comprobacion de Huellas"
        '
        'RegistrarIncidenciaToolStripMenuItem
        '
        Me.RegistrarIncidenciaToolStripMenuItem.Name = "RegistrarIncidenciaToolStripMenuItem"
        Me.RegistrarIncidenciaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.RegistrarIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.RegistrarIncidenciaToolStripMenuItem.Text = "Registrar Incidencia"
        '
        'DepartamentosToolStripMenuItem
        '
        Me.DepartamentosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DepartametosToolStripMenuItem, Me.SeccionesToolStripMenuItem})
        Me.DepartamentosToolStripMenuItem.Name = "DepartamentosToolStripMenuItem"
        Me.DepartamentosToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.DepartamentosToolStripMenuItem.Text = "Departamentos"
        '
        'DepartametosToolStripMenuItem
        '
        Me.DepartametosToolStripMenuItem.Name = "DepartametosToolStripMenuItem"
        Me.DepartametosToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.DepartametosToolStripMenuItem.Text = "Departametos"
        '
        'SeccionesToolStripMenuItem
        '
        Me.SeccionesToolStripMenuItem.Name = "SeccionesToolStripMenuItem"
        Me.SeccionesToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SeccionesToolStripMenuItem.Text = "Secciones"
        '
        'FichajesToolStripMenuItem
        '
        Me.FichajesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoDeFichaesToolStripMenuItem, Me.ListadoDeFichajesEmparejadosToolStripMenuItem, Me.EmpleadosTrabajandoActualmenteToolStripMenuItem})
        Me.FichajesToolStripMenuItem.Name = "FichajesToolStripMenuItem"
        Me.FichajesToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.FichajesToolStripMenuItem.Text = "Fichajes"
        '
        'ListadoDeFichaesToolStripMenuItem
        '
        Me.ListadoDeFichaesToolStripMenuItem.Name = "ListadoDeFichaesToolStripMenuItem"
        Me.ListadoDeFichaesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ListadoDeFichaesToolStripMenuItem.Text = "Listado de Fichajes"
        '
        'ListadoDeFichajesEmparejadosToolStripMenuItem
        '
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem.Name = "ListadoDeFichajesEmparejadosToolStripMenuItem"
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.ListadoDeFichajesEmparejadosToolStripMenuItem.Text = "Listado de Fichajes Emparejados"
        '
        'EmpleadosTrabajandoActualmenteToolStripMenuItem
        '
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Name = "EmpleadosTrabajandoActualmenteToolStripMenuItem"
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        Me.EmpleadosTrabajandoActualmenteToolStripMenuItem.Text = "Empleados Trabajando Actualmente"
        '
        'BaseDeDatosToolStripMenuItem
        '
        Me.BaseDeDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrearBaseDeDatosToolStripMenuItem, Me.ElimiarBaseDeDatosToolStripMenuItem})
        Me.BaseDeDatosToolStripMenuItem.Name = "BaseDeDatosToolStripMenuItem"
        Me.BaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.BaseDeDatosToolStripMenuItem.Text = "Base de Datos"
        '
        'CrearBaseDeDatosToolStripMenuItem
        '
        Me.CrearBaseDeDatosToolStripMenuItem.Name = "CrearBaseDeDatosToolStripMenuItem"
        Me.CrearBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CrearBaseDeDatosToolStripMenuItem.Text = "Crear Base de Datos"
        '
        'ElimiarBaseDeDatosToolStripMenuItem
        '
        Me.ElimiarBaseDeDatosToolStripMenuItem.Name = "ElimiarBaseDeDatosToolStripMenuItem"
        Me.ElimiarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ElimiarBaseDeDatosToolStripMenuItem.Text = "Eliminar Base de Datos"
        '
        'IncidenciasToolStripMenuItem
        '
        Me.IncidenciasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeIncidenciaToolStripMenuItem, Me.ListadoDeIncidenciasToolStripMenuItem, Me.EmpleadosEnIncidenciaAcToolStripMenuItem})
        Me.IncidenciasToolStripMenuItem.Name = "IncidenciasToolStripMenuItem"
        Me.IncidenciasToolStripMenuItem.Size = New System.Drawing.Size(72, 20)
        Me.IncidenciasToolStripMenuItem.Text = "Incidencias"
        '
        'TiposDeIncidenciaToolStripMenuItem
        '
        Me.TiposDeIncidenciaToolStripMenuItem.Name = "TiposDeIncidenciaToolStripMenuItem"
        Me.TiposDeIncidenciaToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.TiposDeIncidenciaToolStripMenuItem.Text = "Tipos de Incidencia"
        '
        'ListadoDeIncidenciasToolStripMenuItem
        '
        Me.ListadoDeIncidenciasToolStripMenuItem.Name = "ListadoDeIncidenciasToolStripMenuItem"
        Me.ListadoDeIncidenciasToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.ListadoDeIncidenciasToolStripMenuItem.Text = "Listado de Incidencias"
        '
        'EmpleadosEnIncidenciaAcToolStripMenuItem
        '
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Name = "EmpleadosEnIncidenciaAcToolStripMenuItem"
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        Me.EmpleadosEnIncidenciaAcToolStripMenuItem.Text = "Empleados en Incidencia Actualmente"
        '
        'HorariosToolStripMenuItem
        '
        Me.HorariosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoHorarioToolStripMenuItem, Me.ListadoDeHorariosToolStripMenuItem})
        Me.HorariosToolStripMenuItem.Name = "HorariosToolStripMenuItem"
        Me.HorariosToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.HorariosToolStripMenuItem.Text = "Horarios"
        '
        'NuevoHorarioToolStripMenuItem
        '
        Me.NuevoHorarioToolStripMenuItem.Name = "NuevoHorarioToolStripMenuItem"
        Me.NuevoHorarioToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.NuevoHorarioToolStripMenuItem.Text = "Nuevo Horario"
        '
        'ListadoDeHorariosToolStripMenuItem
        '
        Me.ListadoDeHorariosToolStripMenuItem.Name = "ListadoDeHorariosToolStripMenuItem"
        Me.ListadoDeHorariosToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ListadoDeHorariosToolStripMenuItem.Text = "Listado de Horarios"
        '
        'AcercaDeDCPRetailToolStripMenuItem
        '
        Me.AcercaDeDCPRetailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaDeDCPRetailToolStripMenuItem1, Me.AyudaToolStripMenuItem, Me.RegistrarDCPRetailToolStripMenuItem})
        Me.AcercaDeDCPRetailToolStripMenuItem.Name = "AcercaDeDCPRetailToolStripMenuItem"
        Me.AcercaDeDCPRetailToolStripMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.AcercaDeDCPRetailToolStripMenuItem.Text = "?"
        '
        'AcercaDeDCPRetailToolStripMenuItem1
        '
        Me.AcercaDeDCPRetailToolStripMenuItem1.Name = "AcercaDeDCPRetailToolStripMenuItem1"
        Me.AcercaDeDCPRetailToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.AcercaDeDCPRetailToolStripMenuItem1.Text = "Acerca de DCP"
        '
        'AyudaToolStripMenuItem
        '
        Me.AyudaToolStripMenuItem.Name = "AyudaToolStripMenuItem"
        Me.AyudaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AyudaToolStripMenuItem.Text = "Ayuda"
        '
        'RegistrarDCPRetailToolStripMenuItem
        '
        Me.RegistrarDCPRetailToolStripMenuItem.Name = "RegistrarDCPRetailToolStripMenuItem"
        Me.RegistrarDCPRetailToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RegistrarDCPRetailToolStripMenuItem.Text = "Registrar DCP"
        '
        'server
        '
        Me.server.Location = New System.Drawing.Point(577, 81)
        Me.server.Name = "server"
        Me.server.Size = New System.Drawing.Size(120, 20)
        Me.server.TabIndex = 7
        Me.server.Visible = False
        '
        'password
        '
        Me.password.Location = New System.Drawing.Point(577, 39)
        Me.password.Name = "password"
        Me.password.Size = New System.Drawing.Size(120, 20)
        Me.password.TabIndex = 8
        Me.password.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.ok)
        Me.GroupBox1.Controls.Add(Me.textcompro2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.textcompro)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(466, 443)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 130)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comprobacion de Huellas"
        Me.GroupBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LightGray
        Me.Button1.FlatAppearance.CheckedBackColor = System.Drawing.Color.DarkGray
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(132, 95)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(143, 26)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "Nueva Comprobacion"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ok
        '
        Me.ok.BackColor = System.Drawing.Color.LightGray
        Me.ok.FlatAppearance.CheckedBackColor = System.Drawing.Color.DarkGray
        Me.ok.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gainsboro
        Me.ok.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ok.Location = New System.Drawing.Point(51, 95)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(54, 26)
        Me.ok.TabIndex = 17
        Me.ok.Text = "Ok"
        Me.ok.UseVisualStyleBackColor = False
        '
        'textcompro2
        '
        Me.textcompro2.Location = New System.Drawing.Point(131, 69)
        Me.textcompro2.Name = "textcompro2"
        Me.textcompro2.Size = New System.Drawing.Size(144, 20)
        Me.textcompro2.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Nombre Usuario"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(26, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Codigo Usuario"
        '
        'textcompro
        '
        Me.textcompro.Location = New System.Drawing.Point(132, 39)
        Me.textcompro.Name = "textcompro"
        Me.textcompro.Size = New System.Drawing.Size(48, 20)
        Me.textcompro.TabIndex = 13
        '
        'msgIAD
        '
        Me.msgIAD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.msgIAD.BackColor = System.Drawing.Color.Transparent
        Me.msgIAD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.msgIAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.msgIAD.ForeColor = System.Drawing.Color.White
        Me.msgIAD.Location = New System.Drawing.Point(466, 120)
        Me.msgIAD.Name = "msgIAD"
        Me.msgIAD.Size = New System.Drawing.Size(555, 105)
        Me.msgIAD.TabIndex = 311
        Me.msgIAD.Text = "-"
        Me.msgIAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.msgIAD.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.nombrelocal, Me.Nlocal, Me.ToolStripStatusLabel6, Me.ntpv, Me.ToolStripStatusLabel7, Me.funserv, Me.gj, Me.ToolStripStatusLabel8, Me.checkbd, Me.nbd, Me.serv_num, Me.ToolStripSplitButton1, Me.c_Estock, Me.mp, Me.md})
        Me.StatusStrip1.Location = New System.Drawing.Point(215, 713)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1045, 24)
        Me.StatusStrip1.TabIndex = 14
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(59, 19)
        Me.ToolStripStatusLabel1.Text = "Sin datos"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripProgressBar1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(80, 19)
        Me.ToolStripProgressBar1.Text = "Conexion OK"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(0, 19)
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(14, 19)
        Me.ToolStripStatusLabel4.Text = "."
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(35, 19)
        Me.ToolStripStatusLabel5.Text = "Local"
        '
        'nombrelocal
        '
        Me.nombrelocal.BackColor = System.Drawing.Color.Transparent
        Me.nombrelocal.Name = "nombrelocal"
        Me.nombrelocal.Size = New System.Drawing.Size(22, 19)
        Me.nombrelocal.Text = "---"
        '
        'Nlocal
        '
        Me.Nlocal.BackColor = System.Drawing.Color.Transparent
        Me.Nlocal.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.Nlocal.Name = "Nlocal"
        Me.Nlocal.Size = New System.Drawing.Size(26, 19)
        Me.Nlocal.Text = "---"
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(28, 19)
        Me.ToolStripStatusLabel6.Text = "TPV"
        '
        'ntpv
        '
        Me.ntpv.BackColor = System.Drawing.Color.Transparent
        Me.ntpv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ntpv.Name = "ntpv"
        Me.ntpv.Size = New System.Drawing.Size(26, 19)
        Me.ntpv.Text = "---"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel7.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(107, 19)
        Me.ToolStripStatusLabel7.Text = "Funciones Servidor"
        Me.ToolStripStatusLabel7.Visible = False
        '
        'funserv
        '
        Me.funserv.BackColor = System.Drawing.Color.Transparent
        Me.funserv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.funserv.Name = "funserv"
        Me.funserv.Size = New System.Drawing.Size(27, 19)
        Me.funserv.Text = "No"
        Me.funserv.Visible = False
        '
        'gj
        '
        Me.gj.BackColor = System.Drawing.Color.Transparent
        Me.gj.Name = "gj"
        Me.gj.Size = New System.Drawing.Size(49, 19)
        Me.gj.Text = "Version:"
        Me.gj.Visible = False
        '
        'ToolStripStatusLabel8
        '
        Me.ToolStripStatusLabel8.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel8.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.ToolStripStatusLabel8.Name = "ToolStripStatusLabel8"
        Me.ToolStripStatusLabel8.Size = New System.Drawing.Size(125, 19)
        Me.ToolStripStatusLabel8.Text = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel8.Visible = False
        '
        'checkbd
        '
        Me.checkbd.BackColor = System.Drawing.Color.Transparent
        Me.checkbd.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.checkbd.Name = "checkbd"
        Me.checkbd.Size = New System.Drawing.Size(84, 19)
        Me.checkbd.Text = "Base de Datos"
        '
        'nbd
        '
        Me.nbd.BackColor = System.Drawing.Color.Transparent
        Me.nbd.Name = "nbd"
        Me.nbd.Size = New System.Drawing.Size(0, 19)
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
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(66, 22)
        Me.ToolStripSplitButton1.Text = "Consola"
        Me.ToolStripSplitButton1.ToolTipText = "Solicite sus Codigos a Velnenix"
        '
        'c_Estock
        '
        Me.c_Estock.BackColor = System.Drawing.Color.Transparent
        Me.c_Estock.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.c_Estock.ForeColor = System.Drawing.Color.Red
        Me.c_Estock.Name = "c_Estock"
        Me.c_Estock.Size = New System.Drawing.Size(110, 19)
        Me.c_Estock.Text = "Controlando Stock"
        Me.c_Estock.Visible = False
        '
        'mp
        '
        Me.mp.ActiveLinkColor = System.Drawing.Color.Black
        Me.mp.AutoToolTip = True
        Me.mp.BackColor = System.Drawing.Color.Green
        Me.mp.ForeColor = System.Drawing.Color.White
        Me.mp.Name = "mp"
        Me.mp.Size = New System.Drawing.Size(25, 19)
        Me.mp.Tag = "Modo Prepago Activo"
        Me.mp.Text = "MP"
        Me.mp.ToolTipText = "Modo Prepago Activo"
        '
        'md
        '
        Me.md.AutoToolTip = True
        Me.md.BackColor = System.Drawing.Color.Red
        Me.md.ForeColor = System.Drawing.Color.White
        Me.md.Name = "md"
        Me.md.Size = New System.Drawing.Size(26, 19)
        Me.md.Tag = "Modo Domiciliacion Activo"
        Me.md.Text = "MD"
        Me.md.ToolTipText = "Modo Domiciliacion Activo"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(55, 17)
        Me.ToolStripStatusLabel3.Text = "Sin datos."
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(1166, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 12)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Version:"
        '
        'ver
        '
        Me.ver.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ver.AutoSize = True
        Me.ver.BackColor = System.Drawing.Color.Transparent
        Me.ver.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ver.ForeColor = System.Drawing.Color.White
        Me.ver.Location = New System.Drawing.Point(1202, 44)
        Me.ver.Name = "ver"
        Me.ver.Size = New System.Drawing.Size(36, 12)
        Me.ver.TabIndex = 16
        Me.ver.Text = "Version"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "GarriNo PRO 2"
        Me.NotifyIcon1.Visible = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Documents and Settings\Usuario\Mis documentos\Ayuda BS.chm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(254, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Label4"
        Me.Label4.Visible = False
        '
        'distri
        '
        Me.distri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.distri.AutoSize = True
        Me.distri.BackColor = System.Drawing.Color.Transparent
        Me.distri.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.distri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.distri.Location = New System.Drawing.Point(433, 696)
        Me.distri.Name = "distri"
        Me.distri.Size = New System.Drawing.Size(15, 14)
        Me.distri.TabIndex = 20
        Me.distri.Text = "--"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'estinip1
        '
        Me.estinip1.Location = New System.Drawing.Point(221, 337)
        Me.estinip1.Name = "estinip1"
        Me.estinip1.Size = New System.Drawing.Size(100, 20)
        Me.estinip1.TabIndex = 21
        Me.estinip1.Text = "0"
        Me.estinip1.Visible = False
        '
        'estinip2
        '
        Me.estinip2.Location = New System.Drawing.Point(221, 355)
        Me.estinip2.Name = "estinip2"
        Me.estinip2.Size = New System.Drawing.Size(100, 20)
        Me.estinip2.TabIndex = 22
        Me.estinip2.Text = "0"
        Me.estinip2.Visible = False
        '
        'estinip3
        '
        Me.estinip3.Location = New System.Drawing.Point(220, 390)
        Me.estinip3.Name = "estinip3"
        Me.estinip3.Size = New System.Drawing.Size(100, 20)
        Me.estinip3.TabIndex = 23
        Me.estinip3.Text = "0"
        Me.estinip3.Visible = False
        '
        'estinip4
        '
        Me.estinip4.Location = New System.Drawing.Point(220, 406)
        Me.estinip4.Name = "estinip4"
        Me.estinip4.Size = New System.Drawing.Size(100, 20)
        Me.estinip4.TabIndex = 24
        Me.estinip4.Text = "0"
        Me.estinip4.Visible = False
        '
        'segaper
        '
        Me.segaper.Location = New System.Drawing.Point(659, 344)
        Me.segaper.Name = "segaper"
        Me.segaper.Size = New System.Drawing.Size(100, 20)
        Me.segaper.TabIndex = 25
        Me.segaper.Text = "10"
        Me.segaper.Visible = False
        '
        'codusu
        '
        Me.codusu.Location = New System.Drawing.Point(782, 112)
        Me.codusu.Name = "codusu"
        Me.codusu.Size = New System.Drawing.Size(100, 20)
        Me.codusu.TabIndex = 26
        Me.codusu.Visible = False
        '
        'ip3
        '
        Me.ip3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip3.Location = New System.Drawing.Point(217, 430)
        Me.ip3.Name = "ip3"
        Me.ip3.Size = New System.Drawing.Size(100, 20)
        Me.ip3.TabIndex = 27
        Me.ip3.Visible = False
        '
        'ip4
        '
        Me.ip4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip4.Location = New System.Drawing.Point(217, 451)
        Me.ip4.Name = "ip4"
        Me.ip4.Size = New System.Drawing.Size(100, 20)
        Me.ip4.TabIndex = 29
        Me.ip4.Visible = False
        '
        'ip5
        '
        Me.ip5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip5.Location = New System.Drawing.Point(217, 472)
        Me.ip5.Name = "ip5"
        Me.ip5.Size = New System.Drawing.Size(100, 20)
        Me.ip5.TabIndex = 31
        Me.ip5.Visible = False
        '
        'ip2
        '
        Me.ip2.Location = New System.Drawing.Point(217, 409)
        Me.ip2.Name = "ip2"
        Me.ip2.Size = New System.Drawing.Size(100, 20)
        Me.ip2.TabIndex = 33
        Me.ip2.Visible = False
        '
        'ip1
        '
        Me.ip1.Location = New System.Drawing.Point(218, 332)
        Me.ip1.Name = "ip1"
        Me.ip1.Size = New System.Drawing.Size(100, 20)
        Me.ip1.TabIndex = 35
        Me.ip1.Visible = False
        '
        'codadmin
        '
        Me.codadmin.Location = New System.Drawing.Point(464, 490)
        Me.codadmin.Name = "codadmin"
        Me.codadmin.Size = New System.Drawing.Size(100, 20)
        Me.codadmin.TabIndex = 37
        Me.codadmin.Visible = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'Timer6
        '
        Me.Timer6.Interval = 1000
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 1000
        '
        'segaper2
        '
        Me.segaper2.Location = New System.Drawing.Point(659, 365)
        Me.segaper2.Name = "segaper2"
        Me.segaper2.Size = New System.Drawing.Size(100, 20)
        Me.segaper2.TabIndex = 68
        Me.segaper2.Text = "10"
        Me.segaper2.Visible = False
        '
        'segaper3
        '
        Me.segaper3.Location = New System.Drawing.Point(659, 387)
        Me.segaper3.Name = "segaper3"
        Me.segaper3.Size = New System.Drawing.Size(100, 20)
        Me.segaper3.TabIndex = 69
        Me.segaper3.Text = "10"
        Me.segaper3.Visible = False
        '
        'segaper4
        '
        Me.segaper4.Location = New System.Drawing.Point(659, 408)
        Me.segaper4.Name = "segaper4"
        Me.segaper4.Size = New System.Drawing.Size(100, 20)
        Me.segaper4.TabIndex = 70
        Me.segaper4.Text = "10"
        Me.segaper4.Visible = False
        '
        'Timer10
        '
        Me.Timer10.Interval = 30000
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.ntarjeta)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(461, 331)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 105)
        Me.GroupBox2.TabIndex = 71
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tarjeta de Proximidad Desconocida"
        Me.GroupBox2.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(190, 65)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(54, 25)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "Ok"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(18, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Numero de Tarjeta"
        '
        'ntarjeta
        '
        Me.ntarjeta.Location = New System.Drawing.Point(132, 39)
        Me.ntarjeta.Name = "ntarjeta"
        Me.ntarjeta.Size = New System.Drawing.Size(112, 20)
        Me.ntarjeta.TabIndex = 13
        '
        'ListBox5
        '
        Me.ListBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.Location = New System.Drawing.Point(294, 431)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(120, 95)
        Me.ListBox5.TabIndex = 19
        Me.ListBox5.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(236, 609)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(120, 95)
        Me.ListBox3.TabIndex = 435
        Me.ListBox3.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Location = New System.Drawing.Point(236, 550)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(120, 95)
        Me.ListBox4.TabIndex = 18
        Me.ListBox4.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(1023, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(226, 12)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "Control de Acceso, Presencia  y Gestión Profesional"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(1022, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(225, 24)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "GarriNo PRO 2.2"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(1137, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 24)
        Me.Label8.TabIndex = 74
        '
        'kbio2
        '
        Me.kbio2.Location = New System.Drawing.Point(239, 342)
        Me.kbio2.Name = "kbio2"
        Me.kbio2.Size = New System.Drawing.Size(28, 20)
        Me.kbio2.TabIndex = 93
        Me.kbio2.Visible = False
        '
        'conv_hex_4
        '
        Me.conv_hex_4.Location = New System.Drawing.Point(553, 409)
        Me.conv_hex_4.Name = "conv_hex_4"
        Me.conv_hex_4.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_4.TabIndex = 101
        Me.conv_hex_4.Text = "0"
        Me.conv_hex_4.Visible = False
        '
        'conv_hex_3
        '
        Me.conv_hex_3.Location = New System.Drawing.Point(553, 387)
        Me.conv_hex_3.Name = "conv_hex_3"
        Me.conv_hex_3.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_3.TabIndex = 100
        Me.conv_hex_3.Text = "0"
        Me.conv_hex_3.Visible = False
        '
        'conv_hex_2
        '
        Me.conv_hex_2.Location = New System.Drawing.Point(553, 366)
        Me.conv_hex_2.Name = "conv_hex_2"
        Me.conv_hex_2.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_2.TabIndex = 99
        Me.conv_hex_2.Text = "0"
        Me.conv_hex_2.Visible = False
        '
        'conv_hex_1
        '
        Me.conv_hex_1.Location = New System.Drawing.Point(553, 344)
        Me.conv_hex_1.Name = "conv_hex_1"
        Me.conv_hex_1.Size = New System.Drawing.Size(100, 20)
        Me.conv_hex_1.TabIndex = 98
        Me.conv_hex_1.Text = "0"
        Me.conv_hex_1.Visible = False
        '
        'ip6
        '
        Me.ip6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip6.Location = New System.Drawing.Point(217, 494)
        Me.ip6.Name = "ip6"
        Me.ip6.Size = New System.Drawing.Size(100, 20)
        Me.ip6.TabIndex = 110
        Me.ip6.Visible = False
        '
        'ip7
        '
        Me.ip7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip7.Location = New System.Drawing.Point(217, 515)
        Me.ip7.Name = "ip7"
        Me.ip7.Size = New System.Drawing.Size(100, 20)
        Me.ip7.TabIndex = 108
        Me.ip7.Visible = False
        '
        'ip10
        '
        Me.ip10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip10.Location = New System.Drawing.Point(217, 578)
        Me.ip10.Name = "ip10"
        Me.ip10.Size = New System.Drawing.Size(100, 20)
        Me.ip10.TabIndex = 106
        Me.ip10.Visible = False
        '
        'ip9
        '
        Me.ip9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip9.Location = New System.Drawing.Point(217, 557)
        Me.ip9.Name = "ip9"
        Me.ip9.Size = New System.Drawing.Size(100, 20)
        Me.ip9.TabIndex = 104
        Me.ip9.Visible = False
        '
        'ip8
        '
        Me.ip8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ip8.Location = New System.Drawing.Point(217, 536)
        Me.ip8.Name = "ip8"
        Me.ip8.Size = New System.Drawing.Size(100, 20)
        Me.ip8.TabIndex = 102
        Me.ip8.Visible = False
        '
        'ip11
        '
        Me.ip11.Location = New System.Drawing.Point(233, 194)
        Me.ip11.Name = "ip11"
        Me.ip11.Size = New System.Drawing.Size(100, 20)
        Me.ip11.TabIndex = 120
        Me.ip11.Visible = False
        '
        'ip12
        '
        Me.ip12.Location = New System.Drawing.Point(233, 215)
        Me.ip12.Name = "ip12"
        Me.ip12.Size = New System.Drawing.Size(100, 20)
        Me.ip12.TabIndex = 118
        Me.ip12.Visible = False
        '
        'ip15
        '
        Me.ip15.Location = New System.Drawing.Point(233, 278)
        Me.ip15.Name = "ip15"
        Me.ip15.Size = New System.Drawing.Size(100, 20)
        Me.ip15.TabIndex = 116
        Me.ip15.Visible = False
        '
        'ip14
        '
        Me.ip14.Location = New System.Drawing.Point(236, 255)
        Me.ip14.Name = "ip14"
        Me.ip14.Size = New System.Drawing.Size(100, 20)
        Me.ip14.TabIndex = 114
        Me.ip14.Visible = False
        '
        'ip13
        '
        Me.ip13.Location = New System.Drawing.Point(233, 236)
        Me.ip13.Name = "ip13"
        Me.ip13.Size = New System.Drawing.Size(100, 20)
        Me.ip13.TabIndex = 112
        Me.ip13.Visible = False
        '
        'estinip5
        '
        Me.estinip5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip5.Location = New System.Drawing.Point(220, 427)
        Me.estinip5.Name = "estinip5"
        Me.estinip5.Size = New System.Drawing.Size(100, 20)
        Me.estinip5.TabIndex = 122
        Me.estinip5.Text = "0"
        Me.estinip5.Visible = False
        '
        'estinip10
        '
        Me.estinip10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip10.Location = New System.Drawing.Point(220, 523)
        Me.estinip10.Name = "estinip10"
        Me.estinip10.Size = New System.Drawing.Size(100, 20)
        Me.estinip10.TabIndex = 127
        Me.estinip10.Text = "0"
        Me.estinip10.Visible = False
        '
        'estinip9
        '
        Me.estinip9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip9.Location = New System.Drawing.Point(220, 502)
        Me.estinip9.Name = "estinip9"
        Me.estinip9.Size = New System.Drawing.Size(100, 20)
        Me.estinip9.TabIndex = 126
        Me.estinip9.Text = "0"
        Me.estinip9.Visible = False
        '
        'estinip8
        '
        Me.estinip8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip8.Location = New System.Drawing.Point(220, 486)
        Me.estinip8.Name = "estinip8"
        Me.estinip8.Size = New System.Drawing.Size(100, 20)
        Me.estinip8.TabIndex = 125
        Me.estinip8.Text = "0"
        Me.estinip8.Visible = False
        '
        'estinip7
        '
        Me.estinip7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip7.Location = New System.Drawing.Point(220, 467)
        Me.estinip7.Name = "estinip7"
        Me.estinip7.Size = New System.Drawing.Size(100, 20)
        Me.estinip7.TabIndex = 124
        Me.estinip7.Text = "0"
        Me.estinip7.Visible = False
        '
        'estinip6
        '
        Me.estinip6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip6.Location = New System.Drawing.Point(220, 449)
        Me.estinip6.Name = "estinip6"
        Me.estinip6.Size = New System.Drawing.Size(100, 20)
        Me.estinip6.TabIndex = 123
        Me.estinip6.Text = "0"
        Me.estinip6.Visible = False
        '
        'estinip15
        '
        Me.estinip15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip15.Location = New System.Drawing.Point(220, 617)
        Me.estinip15.Name = "estinip15"
        Me.estinip15.Size = New System.Drawing.Size(100, 20)
        Me.estinip15.TabIndex = 132
        Me.estinip15.Text = "0"
        Me.estinip15.Visible = False
        '
        'estinip14
        '
        Me.estinip14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip14.Location = New System.Drawing.Point(220, 596)
        Me.estinip14.Name = "estinip14"
        Me.estinip14.Size = New System.Drawing.Size(100, 20)
        Me.estinip14.TabIndex = 131
        Me.estinip14.Text = "0"
        Me.estinip14.Visible = False
        '
        'estinip13
        '
        Me.estinip13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip13.Location = New System.Drawing.Point(220, 580)
        Me.estinip13.Name = "estinip13"
        Me.estinip13.Size = New System.Drawing.Size(100, 20)
        Me.estinip13.TabIndex = 130
        Me.estinip13.Text = "0"
        Me.estinip13.Visible = False
        '
        'estinip12
        '
        Me.estinip12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip12.Location = New System.Drawing.Point(220, 561)
        Me.estinip12.Name = "estinip12"
        Me.estinip12.Size = New System.Drawing.Size(100, 20)
        Me.estinip12.TabIndex = 129
        Me.estinip12.Text = "0"
        Me.estinip12.Visible = False
        '
        'estinip11
        '
        Me.estinip11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.estinip11.Location = New System.Drawing.Point(220, 543)
        Me.estinip11.Name = "estinip11"
        Me.estinip11.Size = New System.Drawing.Size(100, 20)
        Me.estinip11.TabIndex = 128
        Me.estinip11.Text = "0"
        Me.estinip11.Visible = False
        '
        'rp10
        '
        Me.rp10.Location = New System.Drawing.Point(447, 529)
        Me.rp10.Name = "rp10"
        Me.rp10.Size = New System.Drawing.Size(100, 20)
        Me.rp10.TabIndex = 144
        Me.rp10.Visible = False
        '
        'ipp9
        '
        Me.ipp9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp9.Location = New System.Drawing.Point(326, 537)
        Me.ipp9.Name = "ipp9"
        Me.ipp9.Size = New System.Drawing.Size(100, 20)
        Me.ipp9.TabIndex = 143
        Me.ipp9.Visible = False
        '
        'rp7
        '
        Me.rp7.Location = New System.Drawing.Point(447, 466)
        Me.rp7.Name = "rp7"
        Me.rp7.Size = New System.Drawing.Size(100, 20)
        Me.rp7.TabIndex = 140
        Me.rp7.Visible = False
        '
        'ipp6
        '
        Me.ipp6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp6.Location = New System.Drawing.Point(326, 474)
        Me.ipp6.Name = "ipp6"
        Me.ipp6.Size = New System.Drawing.Size(100, 20)
        Me.ipp6.TabIndex = 139
        Me.ipp6.Visible = False
        '
        'rp9
        '
        Me.rp9.Location = New System.Drawing.Point(447, 508)
        Me.rp9.Name = "rp9"
        Me.rp9.Size = New System.Drawing.Size(100, 20)
        Me.rp9.TabIndex = 138
        Me.rp9.Visible = False
        '
        'ipp8
        '
        Me.ipp8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp8.Location = New System.Drawing.Point(326, 516)
        Me.ipp8.Name = "ipp8"
        Me.ipp8.Size = New System.Drawing.Size(100, 20)
        Me.ipp8.TabIndex = 137
        Me.ipp8.Visible = False
        '
        'rp8
        '
        Me.rp8.Location = New System.Drawing.Point(447, 487)
        Me.rp8.Name = "rp8"
        Me.rp8.Size = New System.Drawing.Size(100, 20)
        Me.rp8.TabIndex = 136
        Me.rp8.Visible = False
        '
        'ipp7
        '
        Me.ipp7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp7.Location = New System.Drawing.Point(326, 495)
        Me.ipp7.Name = "ipp7"
        Me.ipp7.Size = New System.Drawing.Size(100, 20)
        Me.ipp7.TabIndex = 135
        Me.ipp7.Visible = False
        '
        'rp15
        '
        Me.rp15.Location = New System.Drawing.Point(618, 652)
        Me.rp15.Name = "rp15"
        Me.rp15.Size = New System.Drawing.Size(100, 20)
        Me.rp15.TabIndex = 154
        Me.rp15.Visible = False
        '
        'ipp15
        '
        Me.ipp15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp15.Location = New System.Drawing.Point(326, 643)
        Me.ipp15.Name = "ipp15"
        Me.ipp15.Size = New System.Drawing.Size(100, 20)
        Me.ipp15.TabIndex = 153
        Me.ipp15.Visible = False
        '
        'rp11
        '
        Me.rp11.Location = New System.Drawing.Point(447, 551)
        Me.rp11.Name = "rp11"
        Me.rp11.Size = New System.Drawing.Size(100, 20)
        Me.rp11.TabIndex = 152
        Me.rp11.Visible = False
        '
        'ipp10
        '
        Me.ipp10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp10.Location = New System.Drawing.Point(326, 559)
        Me.ipp10.Name = "ipp10"
        Me.ipp10.Size = New System.Drawing.Size(100, 20)
        Me.ipp10.TabIndex = 151
        Me.ipp10.Visible = False
        '
        'rp12
        '
        Me.rp12.Location = New System.Drawing.Point(447, 572)
        Me.rp12.Name = "rp12"
        Me.rp12.Size = New System.Drawing.Size(100, 20)
        Me.rp12.TabIndex = 150
        Me.rp12.Visible = False
        '
        'ipp11
        '
        Me.ipp11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ipp11.Location = New System.Drawing.Point(326, 580)
        Me.ipp11.Name = "ipp11"
        Me.ipp11.Size = New System.Drawing.Size(100, 20)
        Me.ipp11.TabIndex = 149
        Me.ipp11.Visible = False
        '
        'rp14
        '
        Me.rp14.Location = New System.Drawing.Point(447, 610)
    End Sub

End Class
