Partial Class form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart8()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        Button17.Visible = False
        Button18.Location = New System.Drawing.Point(892, 56)
        Button18.Name = "Button18"
        Button18.Size = New System.Drawing.Size(75, 23)
        Button18.TabIndex = 450
        Button18.Text = "Button18"
        Button18.UseVisualStyleBackColor = True
        Button18.Visible = False
        '
        'GroupBox7
        '
        GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        GroupBox7.Controls.Add(Button20)
        GroupBox7.Controls.Add(Button21)
        GroupBox7.ForeColor = System.Drawing.Color.White
        GroupBox7.Location = New System.Drawing.Point(1059, 402)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New System.Drawing.Size(188, 126)
        GroupBox7.TabIndex = 451
        GroupBox7.TabStop = False
        GroupBox7.Text = "Sistema fichaje Hamster II ( USB )"
        GroupBox7.Visible = False
        '
        'Button20
        '
        Button20.BackColor = System.Drawing.Color.Gainsboro
        Button20.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Button20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button20.ForeColor = System.Drawing.Color.Black
        Button20.Location = New System.Drawing.Point(9, 71)
        Button20.Name = "Button20"
        Button20.Size = New System.Drawing.Size(172, 47)
        Button20.TabIndex = 21
        Button20.Text = "Ïncidencia Rapida"
        Button20.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Button21.BackColor = System.Drawing.Color.Gainsboro
        Button21.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Button21.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Button21.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Button21.ForeColor = System.Drawing.Color.Black
        Button21.Location = New System.Drawing.Point(9, 17)
        Button21.Name = "Button21"
        Button21.Size = New System.Drawing.Size(172, 47)
        Button21.TabIndex = 20
        Button21.Text = "Nuevo Fichaje"
        Button21.UseVisualStyleBackColor = False
        '
        'Timer29
        '
        Timer29.Interval = 700
        '
        'Timer33
        '
        Timer33.Interval = 3000
        '
        'Timer34
        '
        Timer34.Interval = 500
        '
        'avi_inter
        '
        avi_inter.BackColor = System.Drawing.Color.White
        avi_inter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        avi_inter.Controls.Add(Label77)
        avi_inter.Location = New System.Drawing.Point(468, 308)
        avi_inter.Name = "avi_inter"
        avi_inter.Size = New System.Drawing.Size(267, 85)
        avi_inter.TabIndex = 452
        avi_inter.Visible = False
        '
        'Label77
        '
        Label77.AutoSize = True
        Label77.Location = New System.Drawing.Point(15, 20)
        Label77.Name = "Label77"
        Label77.Size = New System.Drawing.Size(234, 39)
        Label77.TabIndex = 0
        Label77.Text = "Abriendo el enlace en su navegador de internet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Por favor espere unos seg" & _
            "undos ..."
        Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'id_usu_lic
        '
        id_usu_lic.AutoSize = True
        id_usu_lic.BackColor = System.Drawing.Color.Transparent
        id_usu_lic.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        id_usu_lic.ForeColor = System.Drawing.Color.White
        id_usu_lic.Location = New System.Drawing.Point(256, 5)
        id_usu_lic.Name = "id_usu_lic"
        id_usu_lic.Size = New System.Drawing.Size(8, 12)
        id_usu_lic.TabIndex = 453
        id_usu_lic.Text = "-"
        id_usu_lic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer35
        '
        Timer35.Enabled = True
        Timer35.Interval = 86400000
        '
        'dias_sin_reini
        '
        dias_sin_reini.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        dias_sin_reini.AutoSize = True
        dias_sin_reini.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dias_sin_reini.ForeColor = System.Drawing.Color.White
        dias_sin_reini.Location = New System.Drawing.Point(1068, 696)
        dias_sin_reini.Name = "dias_sin_reini"
        dias_sin_reini.Size = New System.Drawing.Size(35, 12)
        dias_sin_reini.TabIndex = 454
        dias_sin_reini.Text = "Desde:"
        dias_sin_reini.Visible = False
        '
        'Label9
        '
        Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Label9.AutoSize = True
        Label9.ForeColor = System.Drawing.Color.DimGray
        Label9.Location = New System.Drawing.Point(659, 698)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(171, 13)
        Label9.TabIndex = 456
        Label9.Text = "Designed for resolution 1280 x 800"
        '
        'port_bd2
        '
        port_bd2.Location = New System.Drawing.Point(878, 25)
        port_bd2.Name = "port_bd2"
        port_bd2.Size = New System.Drawing.Size(120, 20)
        port_bd2.TabIndex = 462
        port_bd2.Visible = False
        '
        'usu_bd2
        '
        usu_bd2.Location = New System.Drawing.Point(881, 10)
        usu_bd2.Name = "usu_bd2"
        usu_bd2.Size = New System.Drawing.Size(120, 20)
        usu_bd2.TabIndex = 461
        usu_bd2.Visible = False
        '
        'port_bd
        '
        port_bd.Location = New System.Drawing.Point(737, 28)
        port_bd.Name = "port_bd"
        port_bd.Size = New System.Drawing.Size(120, 20)
        port_bd.TabIndex = 460
        port_bd.Visible = False
        '
        'usu_bd
        '
        usu_bd.Location = New System.Drawing.Point(740, 13)
        usu_bd.Name = "usu_bd"
        usu_bd.Size = New System.Drawing.Size(120, 20)
        usu_bd.TabIndex = 459
        usu_bd.Visible = False
        '
        'usuDK
        '
        usuDK.AutoSize = True
        usuDK.BackColor = System.Drawing.Color.Transparent
        usuDK.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        usuDK.ForeColor = System.Drawing.Color.White
        usuDK.Location = New System.Drawing.Point(266, 68)
        usuDK.Name = "usuDK"
        usuDK.Size = New System.Drawing.Size(8, 9)
        usuDK.TabIndex = 466
        usuDK.Text = "-"
        usuDK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.BackColor = System.Drawing.Color.Transparent
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.ForeColor = System.Drawing.Color.White
        Label10.Location = New System.Drawing.Point(219, 68)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(47, 9)
        Label10.TabIndex = 465
        Label10.Text = "Usuario DK:"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.BackColor = System.Drawing.Color.Transparent
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.Color.White
        Label13.Location = New System.Drawing.Point(219, 42)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(45, 9)
        Label13.TabIndex = 464
        Label13.Text = "ID Licencia:"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ID_L
        '
        ID_L.AutoSize = True
        ID_L.BackColor = System.Drawing.Color.Transparent
        ID_L.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ID_L.ForeColor = System.Drawing.Color.White
        ID_L.Location = New System.Drawing.Point(266, 42)
        ID_L.Name = "ID_L"
        ID_L.Size = New System.Drawing.Size(8, 9)
        ID_L.TabIndex = 463
        ID_L.Text = "-"
        ID_L.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'en_dk
        '
        en_dk.AutoSize = True
        en_dk.BackColor = System.Drawing.Color.Transparent
        en_dk.Font = New System.Drawing.Font("Arial Rounded MT Bold", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        en_dk.ForeColor = System.Drawing.Color.MediumSeaGreen
        en_dk.Location = New System.Drawing.Point(255, 23)
        en_dk.Name = "en_dk"
        en_dk.Size = New System.Drawing.Size(98, 10)
        en_dk.TabIndex = 467
        en_dk.Text = "Enlazado con NorroDex"
        en_dk.Visible = False
        '
        'Timer36
        '
        Timer36.Interval = 60000
        '
        'Timer37
        '
        Timer37.Interval = 500
        '
        'PictureBox1
        '
        PictureBox1.Location = New System.Drawing.Point(-23, -46)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(100, 50)
        PictureBox1.TabIndex = 455
        PictureBox1.TabStop = False
        PictureBox1.Visible = False
        '
        'PictureBox4
        '
        PictureBox4.Location = New System.Drawing.Point(276, 224)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(100, 50)
        PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        PictureBox4.TabIndex = 373
        PictureBox4.TabStop = False
        PictureBox4.Visible = False
        '
        'PictureBox7
        '
        PictureBox7.BackColor = System.Drawing.Color.White
        PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        PictureBox7.Location = New System.Drawing.Point(219, 4)
        PictureBox7.Name = "PictureBox7"
        PictureBox7.Size = New System.Drawing.Size(31, 31)
        PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox7.TabIndex = 309
        PictureBox7.TabStop = False
        PictureBox7.Visible = False
        '
        'PictureBox6
        '
        PictureBox6.BackColor = System.Drawing.Color.Transparent
        PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        PictureBox6.Location = New System.Drawing.Point(219, 4)
        PictureBox6.Name = "PictureBox6"
        PictureBox6.Size = New System.Drawing.Size(31, 31)
        PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        PictureBox6.TabIndex = 308
        PictureBox6.TabStop = False
        PictureBox6.Visible = False
        '
        'MenuStrip1
        '
        MenuStrip1.AutoSize = False
        MenuStrip1.BackColor = System.Drawing.Color.Transparent
        MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        MenuStrip1.Dock = System.Windows.Forms.DockStyle.Left
        MenuStrip1.Enabled = False
        MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {UsuarioToolStripMenuItem, LoginToolStripMenuItem, ConfiguracionToolStripMenuItem, usuariosCamarerosToolStripMenuItem, UsuariosToolStripMenuItem1, DepartamentosToolStripMenuItem1, FichajesToolStripMenuItem1, IncidenciasToolStripMenuItem1, ListadoDeAccesosToolStripMenuItem, HorariosToolStripMenuItem1, FamiliasToolStripMenuItem, ToolStripMenuItem9, PuertasYAccesosToolStripMenuItem, OfertasStockToolStripMenuItem, ReservasToolStripMenuItem, VentasToolStripMenuItem, LocalesYTPVsToolStripMenuItem, ToolStripMenuItem2, ToolStripMenuItem1})
        MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        MenuStrip1.Location = New System.Drawing.Point(0, 0)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        MenuStrip1.ShowItemToolTips = True
        MenuStrip1.Size = New System.Drawing.Size(215, 737)
        MenuStrip1.TabIndex = 5
        MenuStrip1.Text = "MenuStrip1"
        '
        'UsuarioToolStripMenuItem
        '
        UsuarioToolStripMenuItem.AutoSize = False
        UsuarioToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        UsuarioToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        UsuarioToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        UsuarioToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        UsuarioToolStripMenuItem.Name = "UsuarioToolStripMenuItem"
        UsuarioToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        UsuarioToolStripMenuItem.Text = "Ninguno"
        UsuarioToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        UsuarioToolStripMenuItem.Visible = False
        '
        'LoginToolStripMenuItem
        '
        LoginToolStripMenuItem.AutoSize = False
        LoginToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        LoginToolStripMenuItem.ForeColor = System.Drawing.Color.DarkRed
        LoginToolStripMenuItem.Image = CType(resources.GetObject("LoginToolStripMenuItem.Image"), System.Drawing.Image)
        LoginToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        LoginToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        LoginToolStripMenuItem.Name = "LoginToolStripMenuItem"
        LoginToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        LoginToolStripMenuItem.Text = "Login"
        LoginToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        LoginToolStripMenuItem.ToolTipText = "Inicie sesion para poder utilizar el menú. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "O cierrela para bloquearlo."
        '
        'ConfiguracionToolStripMenuItem
        '
        ConfiguracionToolStripMenuItem.AutoSize = False
        ConfiguracionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {ConfiguracionToolStripMenuItem1, ToolStripSeparator29, TerminalBiometricoToolStripMenuItem, ParametrosToolStripMenuItem, EnviarMensajeAlTerminalToolStripMenuItem, ToolStripSeparator26, ModificarCodigoAdministradorYUsuarioToolStripMenuItem, ToolStripSeparator25, FichajesEIncidenciasManualesToolStripMenuItem, DistribuidorToolStripMenuItem, SLKServicioLocalizacionToolStripMenuItem, ToolStripSeparator30, NotificacionesInternasToolStripMenuItem, ToolStripSeparator37, IdiomaToolStripMenuItem, ToolStripSeparator41, ToolStripMenuItem8, ToolStripSeparator1, ModuloTarjetasKRD13MToolStripMenuItem, ToolStripSeparator23, BaseDeDatosToolStripMenuItem1, LimpiezaDeDatosToolStripMenuItem, ToolStripSeparator4, AperturaManualDePuertasToolStripMenuItem})
        ConfiguracionToolStripMenuItem.Enabled = False
        ConfiguracionToolStripMenuItem.Image = CType(resources.GetObject("ConfiguracionToolStripMenuItem.Image"), System.Drawing.Image)
        ConfiguracionToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        ConfiguracionToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ConfiguracionToolStripMenuItem.Name = "ConfiguracionToolStripMenuItem"
        ConfiguracionToolStripMenuItem.ShowShortcutKeys = False
        ConfiguracionToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        ConfiguracionToolStripMenuItem.Text = "Configuracion"
        ConfiguracionToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ConfiguracionToolStripMenuItem1
        '
        ConfiguracionToolStripMenuItem1.AutoSize = False
        ConfiguracionToolStripMenuItem1.Name = "ConfiguracionToolStripMenuItem1"
        ConfiguracionToolStripMenuItem1.Size = New System.Drawing.Size(310, 26)
        ConfiguracionToolStripMenuItem1.Text = "Configuracion"
        '
        'ToolStripSeparator29
        '
        ToolStripSeparator29.Name = "ToolStripSeparator29"
        ToolStripSeparator29.Size = New System.Drawing.Size(307, 6)
        '
        'TerminalBiometricoToolStripMenuItem
        '
        TerminalBiometricoToolStripMenuItem.Name = "TerminalBiometricoToolStripMenuItem"
        TerminalBiometricoToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        TerminalBiometricoToolStripMenuItem.Text = "Terminal Biometrico"
        '
        'ParametrosToolStripMenuItem
        '
        ParametrosToolStripMenuItem.Name = "ParametrosToolStripMenuItem"
        ParametrosToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        ParametrosToolStripMenuItem.Text = "Parametros de los Terminales"
        '
        'EnviarMensajeAlTerminalToolStripMenuItem
        '
        EnviarMensajeAlTerminalToolStripMenuItem.Name = "EnviarMensajeAlTerminalToolStripMenuItem"
        EnviarMensajeAlTerminalToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        EnviarMensajeAlTerminalToolStripMenuItem.Text = "Enviar Mensaje al Terminal"
        '
        'ToolStripSeparator26
        '
        ToolStripSeparator26.Name = "ToolStripSeparator26"
        ToolStripSeparator26.Size = New System.Drawing.Size(307, 6)
        '
        'ModificarCodigoAdministradorYUsuarioToolStripMenuItem
        '
        ModificarCodigoAdministradorYUsuarioToolStripMenuItem.Name = "ModificarCodigoAdministradorYUsuarioToolStripMenuItem"
        ModificarCodigoAdministradorYUsuarioToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        ModificarCodigoAdministradorYUsuarioToolStripMenuItem.Text = "Modificar Codigo Administrador y Usuario"
        ModificarCodigoAdministradorYUsuarioToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator25
        '
        ToolStripSeparator25.Name = "ToolStripSeparator25"
        ToolStripSeparator25.Size = New System.Drawing.Size(307, 6)
        ToolStripSeparator25.Visible = False
        '
        'FichajesEIncidenciasManualesToolStripMenuItem
        '
        FichajesEIncidenciasManualesToolStripMenuItem.Name = "FichajesEIncidenciasManualesToolStripMenuItem"
        FichajesEIncidenciasManualesToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        FichajesEIncidenciasManualesToolStripMenuItem.Text = "Fichajes e Incidencias Manuales"
        '
        'DistribuidorToolStripMenuItem
        '
        DistribuidorToolStripMenuItem.Name = "DistribuidorToolStripMenuItem"
        DistribuidorToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        DistribuidorToolStripMenuItem.Text = "Distribuidor"
        '
        'SLKServicioLocalizacionToolStripMenuItem
        '
        SLKServicioLocalizacionToolStripMenuItem.Name = "SLKServicioLocalizacionToolStripMenuItem"
        SLKServicioLocalizacionToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        SLKServicioLocalizacionToolStripMenuItem.Text = "SLK Servicio Localizacion"
        '
        'ToolStripSeparator30
        '
        ToolStripSeparator30.Name = "ToolStripSeparator30"
        ToolStripSeparator30.Size = New System.Drawing.Size(307, 6)
        '
        'NotificacionesInternasToolStripMenuItem
        '
        NotificacionesInternasToolStripMenuItem.Name = "NotificacionesInternasToolStripMenuItem"
        NotificacionesInternasToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        NotificacionesInternasToolStripMenuItem.Text = "Notificaciones Internas"
        '
        'ToolStripSeparator37
        '
        ToolStripSeparator37.Name = "ToolStripSeparator37"
        ToolStripSeparator37.Size = New System.Drawing.Size(307, 6)
        '
        'IdiomaToolStripMenuItem
        '
        IdiomaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {EspañolToolStripMenuItem, EnglishToolStripMenuItem})
        IdiomaToolStripMenuItem.Name = "IdiomaToolStripMenuItem"
        IdiomaToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        IdiomaToolStripMenuItem.Text = "Idioma"
        '
        'EspañolToolStripMenuItem
        '
        EspañolToolStripMenuItem.Checked = True
        EspañolToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        EspañolToolStripMenuItem.Name = "EspañolToolStripMenuItem"
        EspañolToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        EspañolToolStripMenuItem.Text = "Español"
        '
        'EnglishToolStripMenuItem
        '
        EnglishToolStripMenuItem.Enabled = False
        EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        EnglishToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        EnglishToolStripMenuItem.Text = "English"
        '
        'ToolStripSeparator41
        '
        ToolStripSeparator41.Name = "ToolStripSeparator41"
        ToolStripSeparator41.Size = New System.Drawing.Size(307, 6)
        '
        'ToolStripMenuItem8
        '
        ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {LocalesToolStripMenuItem, TPVSToolStripMenuItem, ToolStripSeparator42, SeleccionLocalTPVToolStripMenuItem})
        ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        ToolStripMenuItem8.Size = New System.Drawing.Size(310, 26)
        ToolStripMenuItem8.Text = "Locales / TPV´s"
        '
        'LocalesToolStripMenuItem
        '
        LocalesToolStripMenuItem.Name = "LocalesToolStripMenuItem"
        LocalesToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        LocalesToolStripMenuItem.Text = "Locales"
        '
        'TPVSToolStripMenuItem
        '
        TPVSToolStripMenuItem.Name = "TPVSToolStripMenuItem"
        TPVSToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        TPVSToolStripMenuItem.Text = "TPV´s"
        '
        'ToolStripSeparator42
        '
        ToolStripSeparator42.Name = "ToolStripSeparator42"
        ToolStripSeparator42.Size = New System.Drawing.Size(184, 6)
        '
        'SeleccionLocalTPVToolStripMenuItem
        '
        SeleccionLocalTPVToolStripMenuItem.Name = "SeleccionLocalTPVToolStripMenuItem"
        SeleccionLocalTPVToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        SeleccionLocalTPVToolStripMenuItem.Text = "Seleccion Local / TPV"
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(307, 6)
        '
        'ModuloTarjetasKRD13MToolStripMenuItem
        '
        ModuloTarjetasKRD13MToolStripMenuItem.Name = "ModuloTarjetasKRD13MToolStripMenuItem"
        ModuloTarjetasKRD13MToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        ModuloTarjetasKRD13MToolStripMenuItem.Text = "Modulo Tarjetas KRD13M"
        '
        'ToolStripSeparator23
        '
        ToolStripSeparator23.Name = "ToolStripSeparator23"
        ToolStripSeparator23.Size = New System.Drawing.Size(307, 6)
        '
        'BaseDeDatosToolStripMenuItem1
        '
        BaseDeDatosToolStripMenuItem1.AutoSize = False
        BaseDeDatosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {CrearBaseDeDatosToolStripMenuItem1, ToolStripSeparator24, EliminarBaseDeDatosToolStripMenuItem, ToolStripSeparator44, CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem})
        BaseDeDatosToolStripMenuItem1.Image = CType(resources.GetObject("BaseDeDatosToolStripMenuItem1.Image"), System.Drawing.Image)
        BaseDeDatosToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        BaseDeDatosToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        BaseDeDatosToolStripMenuItem1.Name = "BaseDeDatosToolStripMenuItem1"
        BaseDeDatosToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        BaseDeDatosToolStripMenuItem1.Text = "Base de Datos"
        BaseDeDatosToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'CrearBaseDeDatosToolStripMenuItem1
        '
        CrearBaseDeDatosToolStripMenuItem1.Name = "CrearBaseDeDatosToolStripMenuItem1"
        CrearBaseDeDatosToolStripMenuItem1.Size = New System.Drawing.Size(281, 22)
        CrearBaseDeDatosToolStripMenuItem1.Text = "Crear Base de Datos"
        '
        'ToolStripSeparator24
        '
        ToolStripSeparator24.Name = "ToolStripSeparator24"
        ToolStripSeparator24.Size = New System.Drawing.Size(278, 6)
        '
        'EliminarBaseDeDatosToolStripMenuItem
        '
        EliminarBaseDeDatosToolStripMenuItem.Enabled = False
        EliminarBaseDeDatosToolStripMenuItem.Name = "EliminarBaseDeDatosToolStripMenuItem"
        EliminarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        EliminarBaseDeDatosToolStripMenuItem.Text = "Eliminar Base de Datos y Huellas"
        '
        'ToolStripSeparator44
        '
        ToolStripSeparator44.Name = "ToolStripSeparator44"
        ToolStripSeparator44.Size = New System.Drawing.Size(278, 6)
        '
        'CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem
        '
        CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.Name = "CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem"
        CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.Text = "Copia de Seguridad de la Base de Datos"
        '
        'LimpiezaDeDatosToolStripMenuItem
        '
        LimpiezaDeDatosToolStripMenuItem.Name = "LimpiezaDeDatosToolStripMenuItem"
        LimpiezaDeDatosToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        LimpiezaDeDatosToolStripMenuItem.Text = "Limpieza de datos"
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(307, 6)
        '
        'AperturaManualDePuertasToolStripMenuItem
        '
        AperturaManualDePuertasToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        AperturaManualDePuertasToolStripMenuItem.Name = "AperturaManualDePuertasToolStripMenuItem"
        AperturaManualDePuertasToolStripMenuItem.Size = New System.Drawing.Size(310, 26)
        AperturaManualDePuertasToolStripMenuItem.Text = "Apertura manual de puertas"
        '
        'usuariosCamarerosToolStripMenuItem
        '
        usuariosCamarerosToolStripMenuItem.AutoSize = False
        usuariosCamarerosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {NuevoCamareroToolStripMenuItem, ListadoDeCamarerosToolStripMenuItem})
        usuariosCamarerosToolStripMenuItem.Enabled = False
        usuariosCamarerosToolStripMenuItem.Image = CType(resources.GetObject("usuariosCamarerosToolStripMenuItem.Image"), System.Drawing.Image)
        usuariosCamarerosToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        usuariosCamarerosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        usuariosCamarerosToolStripMenuItem.Name = "usuariosCamarerosToolStripMenuItem"
        usuariosCamarerosToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        usuariosCamarerosToolStripMenuItem.Text = "Staff ( Login users )"
        usuariosCamarerosToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'NuevoCamareroToolStripMenuItem
        '
        NuevoCamareroToolStripMenuItem.Name = "NuevoCamareroToolStripMenuItem"
        NuevoCamareroToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        NuevoCamareroToolStripMenuItem.Text = "Nuevo Vendedor"
        NuevoCamareroToolStripMenuItem.Visible = False
        '
        'ListadoDeCamarerosToolStripMenuItem
        '
        ListadoDeCamarerosToolStripMenuItem.Name = "ListadoDeCamarerosToolStripMenuItem"
        ListadoDeCamarerosToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        ListadoDeCamarerosToolStripMenuItem.Text = "Listado de Vendedores"
        ListadoDeCamarerosToolStripMenuItem.Visible = False
        '
        'UsuariosToolStripMenuItem1
        '
        UsuariosToolStripMenuItem1.AutoSize = False
        UsuariosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {AltaUsuariosToolStripMenuItem, ToolStripSeparator17, ComprobacionDeHuellasToolStripMenuItem1, ComprobacionDeTarjetasToolStripMenuItem, ToolStripSeparator32, EnviarEmailsToolStripMenuItem})
        UsuariosToolStripMenuItem1.Enabled = False
        UsuariosToolStripMenuItem1.Image = CType(resources.GetObject("UsuariosToolStripMenuItem1.Image"), System.Drawing.Image)
        UsuariosToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        UsuariosToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        UsuariosToolStripMenuItem1.Name = "UsuariosToolStripMenuItem1"
        UsuariosToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        UsuariosToolStripMenuItem1.Text = "Usuarios"
        UsuariosToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'AltaUsuariosToolStripMenuItem
        '
        AltaUsuariosToolStripMenuItem.Name = "AltaUsuariosToolStripMenuItem"
        AltaUsuariosToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        AltaUsuariosToolStripMenuItem.Text = "Usuarios"
        '
        'ToolStripSeparator17
        '
        ToolStripSeparator17.Name = "ToolStripSeparator17"
        ToolStripSeparator17.Size = New System.Drawing.Size(211, 6)
        '
        'ComprobacionDeHuellasToolStripMenuItem1
        '
        ComprobacionDeHuellasToolStripMenuItem1.Name = "ComprobacionDeHuellasToolStripMenuItem1"
        ComprobacionDeHuellasToolStripMenuItem1.Size = New System.Drawing.Size(214, 22)
        ComprobacionDeHuellasToolStripMenuItem1.Text = "Comprobacion de Huellas"
        '
        'ComprobacionDeTarjetasToolStripMenuItem
        '
        ComprobacionDeTarjetasToolStripMenuItem.Name = "ComprobacionDeTarjetasToolStripMenuItem"
        ComprobacionDeTarjetasToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        ComprobacionDeTarjetasToolStripMenuItem.Text = "Comprobacion de Tarjetas"
        '
        'ToolStripSeparator32
        '
        ToolStripSeparator32.Name = "ToolStripSeparator32"
        ToolStripSeparator32.Size = New System.Drawing.Size(211, 6)
        '
        'EnviarEmailsToolStripMenuItem
        '
        EnviarEmailsToolStripMenuItem.Name = "EnviarEmailsToolStripMenuItem"
        EnviarEmailsToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        EnviarEmailsToolStripMenuItem.Text = "Enviar Emails"
        '
        'DepartamentosToolStripMenuItem1
        '
        DepartamentosToolStripMenuItem1.AutoSize = False
        DepartamentosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {DepartamentoToolStripMenuItem, SeccionesToolStripMenuItem1})
        DepartamentosToolStripMenuItem1.Enabled = False
        DepartamentosToolStripMenuItem1.Image = CType(resources.GetObject("DepartamentosToolStripMenuItem1.Image"), System.Drawing.Image)
        DepartamentosToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        DepartamentosToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        DepartamentosToolStripMenuItem1.Name = "DepartamentosToolStripMenuItem1"
        DepartamentosToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        DepartamentosToolStripMenuItem1.Text = "Departamentos"
        DepartamentosToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'DepartamentoToolStripMenuItem
        '
        DepartamentoToolStripMenuItem.Name = "DepartamentoToolStripMenuItem"
        DepartamentoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        DepartamentoToolStripMenuItem.Text = "Departamento"
        '
        'SeccionesToolStripMenuItem1
        '
        SeccionesToolStripMenuItem1.Name = "SeccionesToolStripMenuItem1"
        SeccionesToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
        SeccionesToolStripMenuItem1.Text = "Secciones"
        '
        'FichajesToolStripMenuItem1
        '
        FichajesToolStripMenuItem1.AutoSize = False
        FichajesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {ListadoDeFichajesToolStripMenuItem, ListadoDeFichajesEmparejadosToolStripMenuItem1, ListadoDeFichajesTotalesToolStripMenuItem, ToolStripSeparator18, EmpleadosTrabajandoActualmenteToolStripMenuItem1, ToolStripSeparator33, ListadoDeEventosEspecialesToolStripMenuItem})
        FichajesToolStripMenuItem1.Enabled = False
        FichajesToolStripMenuItem1.Image = CType(resources.GetObject("FichajesToolStripMenuItem1.Image"), System.Drawing.Image)
        FichajesToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        FichajesToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        FichajesToolStripMenuItem1.Name = "FichajesToolStripMenuItem1"
        FichajesToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        FichajesToolStripMenuItem1.Text = "Listados de Fichajes"
        FichajesToolStripMenuItem1.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ListadoDeFichajesToolStripMenuItem
        '
        ListadoDeFichajesToolStripMenuItem.Name = "ListadoDeFichajesToolStripMenuItem"
        ListadoDeFichajesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        ListadoDeFichajesToolStripMenuItem.Text = "Listado de Fichajes"
        '
        'ListadoDeFichajesEmparejadosToolStripMenuItem1
        '
        ListadoDeFichajesEmparejadosToolStripMenuItem1.Name = "ListadoDeFichajesEmparejadosToolStripMenuItem1"
        ListadoDeFichajesEmparejadosToolStripMenuItem1.Size = New System.Drawing.Size(266, 22)
        ListadoDeFichajesEmparejadosToolStripMenuItem1.Text = "Listado de Fichajes Emparejados"
        '
        'ListadoDeFichajesTotalesToolStripMenuItem
        '
        ListadoDeFichajesTotalesToolStripMenuItem.Name = "ListadoDeFichajesTotalesToolStripMenuItem"
        ListadoDeFichajesTotalesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        ListadoDeFichajesTotalesToolStripMenuItem.Text = "Listado de Fichajes Totales"
        '
        'ToolStripSeparator18
        '
        ToolStripSeparator18.Name = "ToolStripSeparator18"
        ToolStripSeparator18.Size = New System.Drawing.Size(263, 6)
        '
        'EmpleadosTrabajandoActualmenteToolStripMenuItem1
        '
        EmpleadosTrabajandoActualmenteToolStripMenuItem1.Name = "EmpleadosTrabajandoActualmenteToolStripMenuItem1"
        EmpleadosTrabajandoActualmenteToolStripMenuItem1.Size = New System.Drawing.Size(266, 22)
        EmpleadosTrabajandoActualmenteToolStripMenuItem1.Text = "Empleados Trabajando Actualmente"
        '
        'ToolStripSeparator33
        '
        ToolStripSeparator33.Name = "ToolStripSeparator33"
        ToolStripSeparator33.Size = New System.Drawing.Size(263, 6)
        '
        'ListadoDeEventosEspecialesToolStripMenuItem
        '
        ListadoDeEventosEspecialesToolStripMenuItem.Name = "ListadoDeEventosEspecialesToolStripMenuItem"
        ListadoDeEventosEspecialesToolStripMenuItem.Size = New System.Drawing.Size(266, 22)
        ListadoDeEventosEspecialesToolStripMenuItem.Text = "Listado de Eventos Especiales"
        '
        'IncidenciasToolStripMenuItem1
        '
        IncidenciasToolStripMenuItem1.AutoSize = False
        IncidenciasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {TiposDeIncidenciasToolStripMenuItem, TiposDeIncidenciasTemporizadasToolStripMenuItem, ToolStripSeparator19, ListadoDeIncidenciasToolStripMenuItem1, ListadoDeIncidenciasTotalesToolStripMenuItem, ToolStripSeparator20, EmpleadosEnIncidenciaActualementeToolStripMenuItem})
        IncidenciasToolStripMenuItem1.Enabled = False
        IncidenciasToolStripMenuItem1.Image = CType(resources.GetObject("IncidenciasToolStripMenuItem1.Image"), System.Drawing.Image)
        IncidenciasToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        IncidenciasToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        IncidenciasToolStripMenuItem1.Name = "IncidenciasToolStripMenuItem1"
        IncidenciasToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        IncidenciasToolStripMenuItem1.Text = "Listados de Incidencias"
        '
        'TiposDeIncidenciasToolStripMenuItem
        '
        TiposDeIncidenciasToolStripMenuItem.Name = "TiposDeIncidenciasToolStripMenuItem"
        TiposDeIncidenciasToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        TiposDeIncidenciasToolStripMenuItem.Text = "Tipos de Incidencias"
        '
        'TiposDeIncidenciasTemporizadasToolStripMenuItem
        '
        TiposDeIncidenciasTemporizadasToolStripMenuItem.Name = "TiposDeIncidenciasTemporizadasToolStripMenuItem"
        TiposDeIncidenciasTemporizadasToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        TiposDeIncidenciasTemporizadasToolStripMenuItem.Text = "Tipos de Incidencias Temporizadas"
        TiposDeIncidenciasTemporizadasToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator19
        '
        ToolStripSeparator19.Name = "ToolStripSeparator19"
        ToolStripSeparator19.Size = New System.Drawing.Size(273, 6)
        '
        'ListadoDeIncidenciasToolStripMenuItem1
        '
        ListadoDeIncidenciasToolStripMenuItem1.Name = "ListadoDeIncidenciasToolStripMenuItem1"
        ListadoDeIncidenciasToolStripMenuItem1.Size = New System.Drawing.Size(276, 22)
        ListadoDeIncidenciasToolStripMenuItem1.Text = "Listado de Incidencias"
        '
        'ListadoDeIncidenciasTotalesToolStripMenuItem
        '
        ListadoDeIncidenciasTotalesToolStripMenuItem.Name = "ListadoDeIncidenciasTotalesToolStripMenuItem"
        ListadoDeIncidenciasTotalesToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        ListadoDeIncidenciasTotalesToolStripMenuItem.Text = "Listado de Incidencias Totales"
        '
        'ToolStripSeparator20
        '
        ToolStripSeparator20.Name = "ToolStripSeparator20"
        ToolStripSeparator20.Size = New System.Drawing.Size(273, 6)
        '
        'EmpleadosEnIncidenciaActualementeToolStripMenuItem
        '
        EmpleadosEnIncidenciaActualementeToolStripMenuItem.Name = "EmpleadosEnIncidenciaActualementeToolStripMenuItem"
        EmpleadosEnIncidenciaActualementeToolStripMenuItem.Size = New System.Drawing.Size(276, 22)
        EmpleadosEnIncidenciaActualementeToolStripMenuItem.Text = "Empleados en Incidencia Actualmente"
        '
        'ListadoDeAccesosToolStripMenuItem
        '
        ListadoDeAccesosToolStripMenuItem.AutoSize = False
        ListadoDeAccesosToolStripMenuItem.Enabled = False
        ListadoDeAccesosToolStripMenuItem.Image = CType(resources.GetObject("ListadoDeAccesosToolStripMenuItem.Image"), System.Drawing.Image)
        ListadoDeAccesosToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        ListadoDeAccesosToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ListadoDeAccesosToolStripMenuItem.Name = "ListadoDeAccesosToolStripMenuItem"
        ListadoDeAccesosToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        ListadoDeAccesosToolStripMenuItem.Text = "Listados de Accesos"
        ListadoDeAccesosToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'HorariosToolStripMenuItem1
        '
        HorariosToolStripMenuItem1.AutoSize = False
        HorariosToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {NuevoHorarioToolStripMenuItem1, ListadoDeHorariosToolStripMenuItem1, CalendariosPruebasToolStripMenuItem})
        HorariosToolStripMenuItem1.Enabled = False
        HorariosToolStripMenuItem1.Image = CType(resources.GetObject("HorariosToolStripMenuItem1.Image"), System.Drawing.Image)
        HorariosToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        HorariosToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        HorariosToolStripMenuItem1.Name = "HorariosToolStripMenuItem1"
        HorariosToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        HorariosToolStripMenuItem1.Text = "Horarios / Calendarios"
        '
        'NuevoHorarioToolStripMenuItem1
        '
        NuevoHorarioToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        NuevoHorarioToolStripMenuItem1.Name = "NuevoHorarioToolStripMenuItem1"
        NuevoHorarioToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        NuevoHorarioToolStripMenuItem1.Text = "Nuevo Horario"
        '
        'ListadoDeHorariosToolStripMenuItem1
        '
        ListadoDeHorariosToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        ListadoDeHorariosToolStripMenuItem1.Name = "ListadoDeHorariosToolStripMenuItem1"
        ListadoDeHorariosToolStripMenuItem1.Size = New System.Drawing.Size(238, 22)
        ListadoDeHorariosToolStripMenuItem1.Text = "Listado de Horarios"
        '
        'CalendariosPruebasToolStripMenuItem
        '
        CalendariosPruebasToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        CalendariosPruebasToolStripMenuItem.Name = "CalendariosPruebasToolStripMenuItem"
        CalendariosPruebasToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        CalendariosPruebasToolStripMenuItem.Text = "Calendarios Laborales / Acceso"
        '
        'FamiliasToolStripMenuItem
        '
        FamiliasToolStripMenuItem.AutoSize = False
        FamiliasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {NuevaFamiliaToolStripMenuItem, ListadoDeFamiliasToolStripMenuItem, ToolStripSeparator10, GruposDeFamiliasToolStripMenuItem, ToolStripSeparator43, NuevoArticuloToolStripMenuItem, ListadoDeArticulosToolStripMenuItem, BuscarArticuloPorCodigoDeBarrasToolStripMenuItem, ToolStripSeparator2, NuevoIngredienteToolStripMenuItem, ListadoDeIngredientesToolStripMenuItem})
        FamiliasToolStripMenuItem.Enabled = False
        FamiliasToolStripMenuItem.Image = CType(resources.GetObject("FamiliasToolStripMenuItem.Image"), System.Drawing.Image)
        FamiliasToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        FamiliasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        FamiliasToolStripMenuItem.Name = "FamiliasToolStripMenuItem"
        FamiliasToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        FamiliasToolStripMenuItem.Text = "Familias / Articulos "
        FamiliasToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'NuevaFamiliaToolStripMenuItem
        '
        NuevaFamiliaToolStripMenuItem.Name = "NuevaFamiliaToolStripMenuItem"
        NuevaFamiliaToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        NuevaFamiliaToolStripMenuItem.Text = "Nueva Familia"
        '
        'ListadoDeFamiliasToolStripMenuItem
        '
        ListadoDeFamiliasToolStripMenuItem.Name = "ListadoDeFamiliasToolStripMenuItem"
        ListadoDeFamiliasToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        ListadoDeFamiliasToolStripMenuItem.Text = "Listado de Familias"
        '
        'ToolStripSeparator10
        '
        ToolStripSeparator10.Name = "ToolStripSeparator10"
        ToolStripSeparator10.Size = New System.Drawing.Size(265, 6)
        '
        'GruposDeFamiliasToolStripMenuItem
        '
        GruposDeFamiliasToolStripMenuItem.Name = "GruposDeFamiliasToolStripMenuItem"
        GruposDeFamiliasToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        GruposDeFamiliasToolStripMenuItem.Text = "Grupos de Familias"
        '
        'ToolStripSeparator43
        '
        ToolStripSeparator43.Name = "ToolStripSeparator43"
        ToolStripSeparator43.Size = New System.Drawing.Size(265, 6)
        '
        'NuevoArticuloToolStripMenuItem
        '
        NuevoArticuloToolStripMenuItem.Name = "NuevoArticuloToolStripMenuItem"
        NuevoArticuloToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        NuevoArticuloToolStripMenuItem.Text = "Nuevo Articulo"
        '
        'ListadoDeArticulosToolStripMenuItem
        '
        ListadoDeArticulosToolStripMenuItem.Name = "ListadoDeArticulosToolStripMenuItem"
        ListadoDeArticulosToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        ListadoDeArticulosToolStripMenuItem.Text = "Listado de Articulos"
        '
        'BuscarArticuloPorCodigoDeBarrasToolStripMenuItem
        '
        BuscarArticuloPorCodigoDeBarrasToolStripMenuItem.Name = "BuscarArticuloPorCodigoDeBarrasToolStripMenuItem"
        BuscarArticuloPorCodigoDeBarrasToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        BuscarArticuloPorCodigoDeBarrasToolStripMenuItem.Text = "Buscar Articulo por Codigo de Barras"
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(265, 6)
        '
        'NuevoIngredienteToolStripMenuItem
        '
        NuevoIngredienteToolStripMenuItem.Name = "NuevoIngredienteToolStripMenuItem"
        NuevoIngredienteToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        NuevoIngredienteToolStripMenuItem.Text = "Nuevo Ingrediente"
        '
        'ListadoDeIngredientesToolStripMenuItem
        '
        ListadoDeIngredientesToolStripMenuItem.Name = "ListadoDeIngredientesToolStripMenuItem"
        ListadoDeIngredientesToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        ListadoDeIngredientesToolStripMenuItem.Text = "Listado de Ingredientes"
        '
        'ToolStripMenuItem9
        '
        ToolStripMenuItem9.AutoSize = False
        ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {TiposDeCodigosDeAccesoTemporalToolStripMenuItem, CodigosDeAccesosTemporalesToolStripMenuItem})
        ToolStripMenuItem9.Enabled = False
        ToolStripMenuItem9.Image = CType(resources.GetObject("ToolStripMenuItem9.Image"), System.Drawing.Image)
        ToolStripMenuItem9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        ToolStripMenuItem9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        ToolStripMenuItem9.Size = New System.Drawing.Size(211, 33)
        ToolStripMenuItem9.Text = "Codigos de Acceso Temporal"
        '
        'TiposDeCodigosDeAccesoTemporalToolStripMenuItem
        '
        TiposDeCodigosDeAccesoTemporalToolStripMenuItem.Name = "TiposDeCodigosDeAccesoTemporalToolStripMenuItem"
        TiposDeCodigosDeAccesoTemporalToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        TiposDeCodigosDeAccesoTemporalToolStripMenuItem.Text = "Tipos de Codigos de Acceso Temporal"
        '
        'CodigosDeAccesosTemporalesToolStripMenuItem
        '
        CodigosDeAccesosTemporalesToolStripMenuItem.Name = "CodigosDeAccesosTemporalesToolStripMenuItem"
        CodigosDeAccesosTemporalesToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        CodigosDeAccesosTemporalesToolStripMenuItem.Text = "Codigos de Accesos Temporales"
        '
        'PuertasYAccesosToolStripMenuItem
        '
        PuertasYAccesosToolStripMenuItem.AutoSize = False
        PuertasYAccesosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {VerEstadoDePuertasToolStripMenuItem, ToolStripSeparator21, ToolStripSeparator22, ToolStripSeparator31, UltimosRegistrosToolStripMenuItem, ToolStripSeparator34, ToolStripSeparator40})
        PuertasYAccesosToolStripMenuItem.Enabled = False
        PuertasYAccesosToolStripMenuItem.Name = "PuertasYAccesosToolStripMenuItem"
        PuertasYAccesosToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        PuertasYAccesosToolStripMenuItem.Text = "Puertas y Accesos"
        PuertasYAccesosToolStripMenuItem.Visible = False
        '
        'VerEstadoDePuertasToolStripMenuItem
        '
        VerEstadoDePuertasToolStripMenuItem.Name = "VerEstadoDePuertasToolStripMenuItem"
        VerEstadoDePuertasToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        VerEstadoDePuertasToolStripMenuItem.Text = "Control de Puertas"
        '
        'ToolStripSeparator21
        '
        ToolStripSeparator21.Name = "ToolStripSeparator21"
        ToolStripSeparator21.Size = New System.Drawing.Size(169, 6)
        '
        'ToolStripSeparator22
        '
        ToolStripSeparator22.Name = "ToolStripSeparator22"
        ToolStripSeparator22.Size = New System.Drawing.Size(169, 6)
        '
        'ToolStripSeparator31
        '
        ToolStripSeparator31.Name = "ToolStripSeparator31"
        ToolStripSeparator31.Size = New System.Drawing.Size(169, 6)
        '
        'UltimosRegistrosToolStripMenuItem
        '
        UltimosRegistrosToolStripMenuItem.Name = "UltimosRegistrosToolStripMenuItem"
        UltimosRegistrosToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        UltimosRegistrosToolStripMenuItem.Text = "Ultimos Registros"
        '
        'ToolStripSeparator34
        '
        ToolStripSeparator34.Name = "ToolStripSeparator34"
        ToolStripSeparator34.Size = New System.Drawing.Size(169, 6)
        '
        'ToolStripSeparator40
        '
        ToolStripSeparator40.Name = "ToolStripSeparator40"
        ToolStripSeparator40.Size = New System.Drawing.Size(169, 6)
        '
        'OfertasStockToolStripMenuItem
        '
        OfertasStockToolStripMenuItem.AutoSize = False
        OfertasStockToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {NuevaOfertaToolStripMenuItem, ToolStripSeparator3, AñadirStockDeIngredientesToolStripMenuItem, ToolStripMenuItem4})
        OfertasStockToolStripMenuItem.Enabled = False
        OfertasStockToolStripMenuItem.Image = CType(resources.GetObject("OfertasStockToolStripMenuItem.Image"), System.Drawing.Image)
        OfertasStockToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        OfertasStockToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        OfertasStockToolStripMenuItem.Name = "OfertasStockToolStripMenuItem"
        OfertasStockToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        OfertasStockToolStripMenuItem.Text = "Ofertas / Stock"
        OfertasStockToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'NuevaOfertaToolStripMenuItem
        '
        NuevaOfertaToolStripMenuItem.Name = "NuevaOfertaToolStripMenuItem"
        NuevaOfertaToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        NuevaOfertaToolStripMenuItem.Text = "Ofertas"
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(222, 6)
        '
        'AñadirStockDeIngredientesToolStripMenuItem
        '
        AñadirStockDeIngredientesToolStripMenuItem.Name = "AñadirStockDeIngredientesToolStripMenuItem"
        AñadirStockDeIngredientesToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        AñadirStockDeIngredientesToolStripMenuItem.Text = "Añadir Stock de Ingredientes"
        '
        'ToolStripMenuItem4
        '
        ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        ToolStripMenuItem4.Size = New System.Drawing.Size(225, 22)
        ToolStripMenuItem4.Text = "Consulta de Stock"
        '
        'ReservasToolStripMenuItem
        '
        ReservasToolStripMenuItem.AutoSize = False
    End Sub
End Class
