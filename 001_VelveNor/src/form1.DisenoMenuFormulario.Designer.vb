Partial Class form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        Me.ReservasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaReservaToolStripMenuItem, Me.ListadoDeReservasToolStripMenuItem, Me.ToolStripSeparator35, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripSeparator28, Me.NuevoCursosToolStripMenuItem, Me.ToolStripSeparator27, Me.AToolStripMenuItem, Me.ListadoDeCursosAbonosToolStripMenuItem})
        Me.ReservasToolStripMenuItem.Enabled = False
        Me.ReservasToolStripMenuItem.Image = CType(resources.GetObject("ReservasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReservasToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ReservasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ReservasToolStripMenuItem.Name = "ReservasToolStripMenuItem"
        Me.ReservasToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        Me.ReservasToolStripMenuItem.Text = "Reservas / Cursos"
        Me.ReservasToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'NuevaReservaToolStripMenuItem
        '
        Me.NuevaReservaToolStripMenuItem.Name = "NuevaReservaToolStripMenuItem"
        Me.NuevaReservaToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.NuevaReservaToolStripMenuItem.Text = "Reservas Sala"
        '
        'ListadoDeReservasToolStripMenuItem
        '
        Me.ListadoDeReservasToolStripMenuItem.Name = "ListadoDeReservasToolStripMenuItem"
        Me.ListadoDeReservasToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ListadoDeReservasToolStripMenuItem.Text = "Listado de Reservas Salas"
        Me.ListadoDeReservasToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(276, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(279, 22)
        Me.ToolStripMenuItem5.Text = "Reservas Maquinas"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(279, 22)
        Me.ToolStripMenuItem6.Text = "Listado de Reservas Maquinas"
        Me.ToolStripMenuItem6.Visible = False
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(276, 6)
        '
        'NuevoCursosToolStripMenuItem
        '
        Me.NuevoCursosToolStripMenuItem.Name = "NuevoCursosToolStripMenuItem"
        Me.NuevoCursosToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.NuevoCursosToolStripMenuItem.Text = "Tipos de Cursos ó Abonos"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(276, 6)
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.AToolStripMenuItem.Text = "Apuntarse / Comprar Cursos ó Abonos"
        Me.AToolStripMenuItem.ToolTipText = "Para apuntar a cursos o comprar abono es necesario hacerlo desde la zona de TPV. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Inicie TPV y haga clic en le boton 'A" & _
    "puntarse a Curso'."
        Me.AToolStripMenuItem.Visible = False
        '
        'ListadoDeCursosAbonosToolStripMenuItem
        '
        Me.ListadoDeCursosAbonosToolStripMenuItem.Name = "ListadoDeCursosAbonosToolStripMenuItem"
        Me.ListadoDeCursosAbonosToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ListadoDeCursosAbonosToolStripMenuItem.Text = "Listado de Cursos / Abonos"
        '
        'VentasToolStripMenuItem
        '
        Me.VentasToolStripMenuItem.AutoSize = False
        Me.VentasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoDeTicketsVentasToolStripMenuItem, Me.ListadoDeArqueosToolStripMenuItem, Me.FacturasToolStripMenuItem, Me.ToolStripSeparator5, Me.AnotacionesDeCajaToolStripMenuItem, Me.ToolStripSeparator6, Me.AnalisisSaldosRecargasConsumosToolStripMenuItem, Me.ToolStripSeparator7, Me.InformeArticulosVendidosToolStripMenuItem})
        Me.VentasToolStripMenuItem.Enabled = False
        Me.VentasToolStripMenuItem.Image = CType(resources.GetObject("VentasToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VentasToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.VentasToolStripMenuItem.Name = "VentasToolStripMenuItem"
        Me.VentasToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        Me.VentasToolStripMenuItem.Text = "Ventas / Arqueos"
        Me.VentasToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'ListadoDeTicketsVentasToolStripMenuItem
        '
        Me.ListadoDeTicketsVentasToolStripMenuItem.Name = "ListadoDeTicketsVentasToolStripMenuItem"
        Me.ListadoDeTicketsVentasToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ListadoDeTicketsVentasToolStripMenuItem.Text = "Listado de Tickets/Ventas"
        '
        'ListadoDeArqueosToolStripMenuItem
        '
        Me.ListadoDeArqueosToolStripMenuItem.Name = "ListadoDeArqueosToolStripMenuItem"
        Me.ListadoDeArqueosToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.ListadoDeArqueosToolStripMenuItem.Text = "Listado de Arqueos"
        '
        'FacturasToolStripMenuItem
        '
        Me.FacturasToolStripMenuItem.Name = "FacturasToolStripMenuItem"
        Me.FacturasToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.FacturasToolStripMenuItem.Text = "Listado Facturas"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(262, 6)
        '
        'AnotacionesDeCajaToolStripMenuItem
        '
        Me.AnotacionesDeCajaToolStripMenuItem.Name = "AnotacionesDeCajaToolStripMenuItem"
        Me.AnotacionesDeCajaToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.AnotacionesDeCajaToolStripMenuItem.Text = "Anotaciones de Caja"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(262, 6)
        '
        'AnalisisSaldosRecargasConsumosToolStripMenuItem
        '
        Me.AnalisisSaldosRecargasConsumosToolStripMenuItem.Name = "AnalisisSaldosRecargasConsumosToolStripMenuItem"
        Me.AnalisisSaldosRecargasConsumosToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.AnalisisSaldosRecargasConsumosToolStripMenuItem.Text = "Analisis Saldos/Recargas/Consumos"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(262, 6)
        '
        'InformeArticulosVendidosToolStripMenuItem
        '
        Me.InformeArticulosVendidosToolStripMenuItem.Name = "InformeArticulosVendidosToolStripMenuItem"
        Me.InformeArticulosVendidosToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.InformeArticulosVendidosToolStripMenuItem.Text = "Informe Articulos Vendidos"
        '
        'LocalesYTPVsToolStripMenuItem
        '
        Me.LocalesYTPVsToolStripMenuItem.AutoSize = False
        Me.LocalesYTPVsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoLocalToolStripMenuItem, Me.NuevaTPVToolStripMenuItem})
        Me.LocalesYTPVsToolStripMenuItem.Enabled = False
        Me.LocalesYTPVsToolStripMenuItem.Image = CType(resources.GetObject("LocalesYTPVsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LocalesYTPVsToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LocalesYTPVsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LocalesYTPVsToolStripMenuItem.Name = "LocalesYTPVsToolStripMenuItem"
        Me.LocalesYTPVsToolStripMenuItem.Size = New System.Drawing.Size(211, 33)
        Me.LocalesYTPVsToolStripMenuItem.Text = "Locales / TPV´s"
        Me.LocalesYTPVsToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'NuevoLocalToolStripMenuItem
        '
        Me.NuevoLocalToolStripMenuItem.Name = "NuevoLocalToolStripMenuItem"
        Me.NuevoLocalToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.NuevoLocalToolStripMenuItem.Text = "Locales"
        '
        'NuevaTPVToolStripMenuItem
        '
        Me.NuevaTPVToolStripMenuItem.Name = "NuevaTPVToolStripMenuItem"
        Me.NuevaTPVToolStripMenuItem.Size = New System.Drawing.Size(113, 22)
        Me.NuevaTPVToolStripMenuItem.Text = "TPV´s"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.AutoSize = False
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.salasToolStripMenuItem, Me.ToolStripSeparator36, Me.ToolStripMenuItem7, Me.ToolStripSeparator11, Me.EmpresaToolStripMenuItem, Me.ToolStripSeparator12, Me.ToolStripMenuItem3, Me.ToolStripSeparator8, Me.EtiquetasToolStripMenuItem, Me.ToolStripSeparator13, Me.SeleccionLocalYNªTPVToolStripMenuItem, Me.ToolStripSeparator14, Me.TarifasToolStripMenuItem, Me.ToolStripSeparator15, Me.TarjetaDeusuariosToolStripMenuItem, Me.TiposDeusuariosToolStripMenuItem, Me.ToolStripSeparator16, Me.OpcionesToolStripMenuItem})
        Me.ToolStripMenuItem2.Enabled = False
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripMenuItem2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(211, 33)
        Me.ToolStripMenuItem2.Text = "Configuracion TPV"
        Me.ToolStripMenuItem2.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'salasToolStripMenuItem
        '
        Me.salasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComedoresToolStripMenuItem, Me.salasToolStripMenuItem1})
        Me.salasToolStripMenuItem.Name = "salasToolStripMenuItem"
        Me.salasToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.salasToolStripMenuItem.Text = "Pabellones / Salas"
        '
        'ComedoresToolStripMenuItem
        '
        Me.ComedoresToolStripMenuItem.Name = "ComedoresToolStripMenuItem"
        Me.ComedoresToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ComedoresToolStripMenuItem.Text = "Pabellones"
        '
        'salasToolStripMenuItem1
        '
        Me.salasToolStripMenuItem1.Name = "salasToolStripMenuItem1"
        Me.salasToolStripMenuItem1.Size = New System.Drawing.Size(131, 22)
        Me.salasToolStripMenuItem1.Text = "Salas"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(234, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TiposDeMaquinasToolStripMenuItem, Me.MaquinasToolStripMenuItem})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem7.Text = "Tipos de Maquinas / Maquinas"
        '
        'TiposDeMaquinasToolStripMenuItem
        '
        Me.TiposDeMaquinasToolStripMenuItem.Name = "TiposDeMaquinasToolStripMenuItem"
        Me.TiposDeMaquinasToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.TiposDeMaquinasToolStripMenuItem.Text = "Tipos de Maquinas"
        '
        'MaquinasToolStripMenuItem
        '
        Me.MaquinasToolStripMenuItem.Name = "MaquinasToolStripMenuItem"
        Me.MaquinasToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.MaquinasToolStripMenuItem.Text = "Maquinas"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(234, 6)
        '
        'EmpresaToolStripMenuItem
        '
        Me.EmpresaToolStripMenuItem.Name = "EmpresaToolStripMenuItem"
        Me.EmpresaToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.EmpresaToolStripMenuItem.Text = "Empresa"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(234, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.AutoSize = False
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaDeSeguridadToolStripMenuItem, Me.ToolStripSeparator9, Me.DatosDeConexionToolStripMenuItem, Me.ToolStripSeparator45, Me.ImportarDatosDelServidorPrincipalToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(211, 33)
        Me.ToolStripMenuItem3.Text = "BD Extra"
        '
        'CopiaDeSeguridadToolStripMenuItem
        '
        Me.CopiaDeSeguridadToolStripMenuItem.Name = "CopiaDeSeguridadToolStripMenuItem"
        Me.CopiaDeSeguridadToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.CopiaDeSeguridadToolStripMenuItem.Text = "Copia de Seguridad"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(264, 6)
        '
        'DatosDeConexionToolStripMenuItem
        '
        Me.DatosDeConexionToolStripMenuItem.Name = "DatosDeConexionToolStripMenuItem"
        Me.DatosDeConexionToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.DatosDeConexionToolStripMenuItem.Text = "Datos de Conexion"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(264, 6)
        '
        'ImportarDatosDelServidorPrincipalToolStripMenuItem
        '
        Me.ImportarDatosDelServidorPrincipalToolStripMenuItem.Name = "ImportarDatosDelServidorPrincipalToolStripMenuItem"
        Me.ImportarDatosDelServidorPrincipalToolStripMenuItem.Size = New System.Drawing.Size(267, 22)
        Me.ImportarDatosDelServidorPrincipalToolStripMenuItem.Text = "Importar Datos del Servidor Principal"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(234, 6)
        '
        'EtiquetasToolStripMenuItem
        '
        Me.EtiquetasToolStripMenuItem.Name = "EtiquetasToolStripMenuItem"
        Me.EtiquetasToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.EtiquetasToolStripMenuItem.Text = "Etiquetas"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(234, 6)
        '
        'SeleccionLocalYNªTPVToolStripMenuItem
        '
        Me.SeleccionLocalYNªTPVToolStripMenuItem.Name = "SeleccionLocalYNªTPVToolStripMenuItem"
        Me.SeleccionLocalYNªTPVToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.SeleccionLocalYNªTPVToolStripMenuItem.Text = "Seleccion Local y Nº TPV"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(234, 6)
        '
        'TarifasToolStripMenuItem
        '
        Me.TarifasToolStripMenuItem.Name = "TarifasToolStripMenuItem"
        Me.TarifasToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.TarifasToolStripMenuItem.Text = "Tarifas"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(234, 6)
        '
        'TarjetaDeusuariosToolStripMenuItem
        '
        Me.TarjetaDeusuariosToolStripMenuItem.Name = "TarjetaDeusuariosToolStripMenuItem"
        Me.TarjetaDeusuariosToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.TarjetaDeusuariosToolStripMenuItem.Text = "Tarjeta de usuarios"
        '
        'TiposDeusuariosToolStripMenuItem
        '
        Me.TiposDeusuariosToolStripMenuItem.Name = "TiposDeusuariosToolStripMenuItem"
        Me.TiposDeusuariosToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.TiposDeusuariosToolStripMenuItem.Text = "Tipos de usuarios"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(234, 6)
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(237, 22)
        Me.OpcionesToolStripMenuItem.Text = "Opciones"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AutoSize = False
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcercaDeDCPToolStripMenuItem, Me.AyudaToolStripMenuItem1, Me.RegistrarDCPToolStripMenuItem, Me.VerVentanaEventosInicioToolStripMenuItem, Me.SoporteTécnicoOnlineToolStripMenuItem, Me.ToolStripSeparator38, Me.WebOficialDeVelveNorToolStripMenuItem, Me.ToolStripSeparator39, Me.BuscarActualizacionesToolStripMenuItem, Me.ListadoDeÚltimasActualizacionesToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(211, 33)
        Me.ToolStripMenuItem1.Text = "Ayuda (?)"
        '
        'AcercaDeDCPToolStripMenuItem
        '
        Me.AcercaDeDCPToolStripMenuItem.Name = "AcercaDeDCPToolStripMenuItem"
        Me.AcercaDeDCPToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.AcercaDeDCPToolStripMenuItem.Text = "Acerca de GarriNo PRO 2.2"
        '
        'AyudaToolStripMenuItem1
        '
        Me.AyudaToolStripMenuItem1.Name = "AyudaToolStripMenuItem1"
        Me.AyudaToolStripMenuItem1.Size = New System.Drawing.Size(255, 22)
        Me.AyudaToolStripMenuItem1.Text = "Ayuda"
        '
        'RegistrarDCPToolStripMenuItem
        '
        Me.RegistrarDCPToolStripMenuItem.Name = "RegistrarDCPToolStripMenuItem"
        Me.RegistrarDCPToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.RegistrarDCPToolStripMenuItem.Text = "Registrar GarriNo"
        '
        'VerVentanaEventosInicioToolStripMenuItem
        '
        Me.VerVentanaEventosInicioToolStripMenuItem.Name = "VerVentanaEventosInicioToolStripMenuItem"
        Me.VerVentanaEventosInicioToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.VerVentanaEventosInicioToolStripMenuItem.Text = "Ver ventana eventos inicio"
        '
        'SoporteTécnicoOnlineToolStripMenuItem
        '
        Me.SoporteTécnicoOnlineToolStripMenuItem.Name = "SoporteTécnicoOnlineToolStripMenuItem"
        Me.SoporteTécnicoOnlineToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.SoporteTécnicoOnlineToolStripMenuItem.Text = "Soporte Técnico Online"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(252, 6)
        '
        'WebOficialDeVelveNorToolStripMenuItem
        '
        Me.WebOficialDeVelveNorToolStripMenuItem.Name = "WebOficialDeVelveNorToolStripMenuItem"
        Me.WebOficialDeVelveNorToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.WebOficialDeVelveNorToolStripMenuItem.Text = "Web oficial de GarriNo PRO 2"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(252, 6)
        '
        'BuscarActualizacionesToolStripMenuItem
        '
        Me.BuscarActualizacionesToolStripMenuItem.Name = "BuscarActualizacionesToolStripMenuItem"
        Me.BuscarActualizacionesToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.BuscarActualizacionesToolStripMenuItem.Text = "Buscar actualizaciones disponibles"
        '
        'ListadoDeÚltimasActualizacionesToolStripMenuItem
        '
        Me.ListadoDeÚltimasActualizacionesToolStripMenuItem.Name = "ListadoDeÚltimasActualizacionesToolStripMenuItem"
        Me.ListadoDeÚltimasActualizacionesToolStripMenuItem.Size = New System.Drawing.Size(255, 22)
        Me.ListadoDeÚltimasActualizacionesToolStripMenuItem.Text = "Listado de últimas actualizaciones"
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.LightGreen
        Me.Panel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Controls.Add(Me.Label78)
        Me.Panel10.Location = New System.Drawing.Point(1017, 7)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(7, 7)
        Me.Panel10.TabIndex = 468
        Me.Panel10.Visible = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightGreen
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel11.Controls.Add(Me.Label79)
        Me.Panel11.Location = New System.Drawing.Point(-1, 6)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(7, 7)
        Me.Panel11.TabIndex = 469
        Me.Panel11.Visible = False
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.Location = New System.Drawing.Point(-1, 1)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(0, 7)
        Me.Label79.TabIndex = 0
        Me.Label79.Tag = "adios"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(-1, 1)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(0, 7)
        Me.Label78.TabIndex = 0
        Me.Label78.Tag = "adios"
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.LightGreen
        Me.Panel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel12.Controls.Add(Me.Label80)
        Me.Panel12.Location = New System.Drawing.Point(1017, 17)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(7, 7)
        Me.Panel12.TabIndex = 469
        Me.Panel12.Visible = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.Location = New System.Drawing.Point(-1, 1)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(0, 7)
        Me.Label80.TabIndex = 0
        Me.Label80.Tag = "adios"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(1007, 88)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(46, 20)
        Me.Button23.TabIndex = 470
        Me.Button23.Text = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        Me.Button23.Visible = False
        '
        'form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1260, 737)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Panel12)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.en_dk)
        Me.Controls.Add(Me.usuDK)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ID_L)
        Me.Controls.Add(Me.port_bd2)
        Me.Controls.Add(Me.usu_bd2)
        Me.Controls.Add(Me.port_bd)
        Me.Controls.Add(Me.usu_bd)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.dias_sin_reini)
        Me.Controls.Add(Me.id_usu_lic)
        Me.Controls.Add(Me.avi_inter)
        Me.Controls.Add(Me.initpv)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.h_inicio_desde)
        Me.Controls.Add(Me.simbolo_a)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.el_df)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.IE_rfid_15)
        Me.Controls.Add(Me.IE_rfid_14)
        Me.Controls.Add(Me.IE_rfid_13)
        Me.Controls.Add(Me.IE_rfid_12)
        Me.Controls.Add(Me.IE_rfid_11)
        Me.Controls.Add(Me.IE_rfid_10)
        Me.Controls.Add(Me.IE_rfid_9)
        Me.Controls.Add(Me.IE_rfid_8)
        Me.Controls.Add(Me.IE_rfid_7)
        Me.Controls.Add(Me.IE_rfid_6)
        Me.Controls.Add(Me.IE_rfid_5)
        Me.Controls.Add(Me.IE_rfid_4)
        Me.Controls.Add(Me.IE_rfid_3)
        Me.Controls.Add(Me.IE_rfid_2)
        Me.Controls.Add(Me.IE_rfid_1)
        Me.Controls.Add(Me.z_rfid_15)
        Me.Controls.Add(Me.z_rfid_14)
        Me.Controls.Add(Me.z_rfid_13)
        Me.Controls.Add(Me.z_rfid_12)
        Me.Controls.Add(Me.z_rfid_11)
        Me.Controls.Add(Me.z_rfid_10)
        Me.Controls.Add(Me.z_rfid_9)
        Me.Controls.Add(Me.z_rfid_8)
        Me.Controls.Add(Me.z_rfid_7)
        Me.Controls.Add(Me.z_rfid_6)
        Me.Controls.Add(Me.z_rfid_5)
        Me.Controls.Add(Me.z_rfid_4)
        Me.Controls.Add(Me.z_rfid_3)
        Me.Controls.Add(Me.z_rfid_2)
        Me.Controls.Add(Me.z_rfid_1)
        Me.Controls.Add(Me.rfact_15)
        Me.Controls.Add(Me.rfact_14)
        Me.Controls.Add(Me.rfact_13)
        Me.Controls.Add(Me.rfact_12)
        Me.Controls.Add(Me.rfact_11)
        Me.Controls.Add(Me.rfact_10)
        Me.Controls.Add(Me.rfact_9)
        Me.Controls.Add(Me.rfact_8)
        Me.Controls.Add(Me.rfact_7)
        Me.Controls.Add(Me.rfact_6)
        Me.Controls.Add(Me.rfact_5)
        Me.Controls.Add(Me.rfact_4)
        Me.Controls.Add(Me.rfact_3)
        Me.Controls.Add(Me.rfact_2)
        Me.Controls.Add(Me.rfact_1)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.ayudaa)
        Me.Controls.Add(Me.ayudap)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.estadoterminales)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel_revisando)
        Me.Controls.Add(Me.n_veces_mal)
        Me.Controls.Add(Me.n_veces)
        Me.Controls.Add(Me.stpv)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.dise_per)
        Me.Controls.Add(Me.msgIAD)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.text_def_p_f)
        Me.Controls.Add(Me.simbolo_moneda)
        Me.Controls.Add(Me.IVA_s)
        Me.Controls.Add(Me.index_iva_d)
        Me.Controls.Add(Me.rut_serv2)
        Me.Controls.Add(Me.rut_serv)
        Me.Controls.Add(Me.conn)
        Me.Controls.Add(Me.passwordl)
        Me.Controls.Add(Me.serverl)
        Me.Controls.Add(Me.password2)
        Me.Controls.Add(Me.server2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.otp15)
        Me.Controls.Add(Me.otp14)
        Me.Controls.Add(Me.otp13)
        Me.Controls.Add(Me.otp12)
        Me.Controls.Add(Me.otp11)
        Me.Controls.Add(Me.otp10)
        Me.Controls.Add(Me.otp9)
        Me.Controls.Add(Me.otp8)
        Me.Controls.Add(Me.otp7)
        Me.Controls.Add(Me.otp6)
        Me.Controls.Add(Me.otp5)
        Me.Controls.Add(Me.otp4)
        Me.Controls.Add(Me.otp3)
        Me.Controls.Add(Me.otp2)
        Me.Controls.Add(Me.otp1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.la_ID_IAD)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.iadok)
        Me.Controls.Add(Me.iad)
        Me.Controls.Add(Me.aviso)
        Me.Controls.Add(Me.tt15)
        Me.Controls.Add(Me.tt14)
        Me.Controls.Add(Me.tt13)
        Me.Controls.Add(Me.tt12)
        Me.Controls.Add(Me.tt11)
        Me.Controls.Add(Me.tt10)
        Me.Controls.Add(Me.tt9)
        Me.Controls.Add(Me.tt8)
        Me.Controls.Add(Me.tt7)
        Me.Controls.Add(Me.tt6)
        Me.Controls.Add(Me.tt5)
        Me.Controls.Add(Me.segaper15)
        Me.Controls.Add(Me.segaper14)
        Me.Controls.Add(Me.segaper13)
        Me.Controls.Add(Me.segaper12)
        Me.Controls.Add(Me.segaper11)
        Me.Controls.Add(Me.segaper10)
        Me.Controls.Add(Me.segaper9)
        Me.Controls.Add(Me.segaper8)
        Me.Controls.Add(Me.segaper7)
        Me.Controls.Add(Me.segaper6)
        Me.Controls.Add(Me.segaper5)
        Me.Controls.Add(Me.conv_hex_15)
        Me.Controls.Add(Me.conv_hex_14)
        Me.Controls.Add(Me.conv_hex_13)
        Me.Controls.Add(Me.conv_hex_12)
        Me.Controls.Add(Me.conv_hex_11)
        Me.Controls.Add(Me.conv_hex_10)
        Me.Controls.Add(Me.conv_hex_9)
        Me.Controls.Add(Me.conv_hex_8)
        Me.Controls.Add(Me.conv_hex_7)
        Me.Controls.Add(Me.conv_hex_6)
        Me.Controls.Add(Me.conv_hex_5)
        Me.Controls.Add(Me.rp15)
        Me.Controls.Add(Me.ipp15)
        Me.Controls.Add(Me.rp11)
        Me.Controls.Add(Me.ipp10)
        Me.Controls.Add(Me.rp12)
        Me.Controls.Add(Me.ipp11)
        Me.Controls.Add(Me.rp14)
        Me.Controls.Add(Me.ipp14)
        Me.Controls.Add(Me.rp13)
        Me.Controls.Add(Me.ipp12)
        Me.Controls.Add(Me.rp10)
        Me.Controls.Add(Me.ipp9)
        Me.Controls.Add(Me.rp7)
        Me.Controls.Add(Me.ipp6)
        Me.Controls.Add(Me.rp9)
        Me.Controls.Add(Me.ipp8)
        Me.Controls.Add(Me.rp8)
        Me.Controls.Add(Me.ipp7)
        Me.Controls.Add(Me.estinip15)
        Me.Controls.Add(Me.estinip14)
        Me.Controls.Add(Me.estinip13)
        Me.Controls.Add(Me.estinip12)
        Me.Controls.Add(Me.estinip11)
        Me.Controls.Add(Me.estinip10)
        Me.Controls.Add(Me.estinip9)
        Me.Controls.Add(Me.estinip8)
        Me.Controls.Add(Me.estinip7)
        Me.Controls.Add(Me.estinip6)
        Me.Controls.Add(Me.estinip5)
        Me.Controls.Add(Me.ip11)
        Me.Controls.Add(Me.ip12)
        Me.Controls.Add(Me.ip15)
        Me.Controls.Add(Me.ip14)
        Me.Controls.Add(Me.ip13)
        Me.Controls.Add(Me.ip6)
        Me.Controls.Add(Me.ip7)
        Me.Controls.Add(Me.ip10)
        Me.Controls.Add(Me.ip9)
        Me.Controls.Add(Me.ip8)
        Me.Controls.Add(Me.conv_hex_4)
        Me.Controls.Add(Me.conv_hex_3)
        Me.Controls.Add(Me.conv_hex_2)
        Me.Controls.Add(Me.conv_hex_1)
        Me.Controls.Add(Me.tt4)
        Me.Controls.Add(Me.tt3)
        Me.Controls.Add(Me.tt2)
        Me.Controls.Add(Me.tt1)
        Me.Controls.Add(Me.kbio2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.segaper4)
        Me.Controls.Add(Me.segaper3)
        Me.Controls.Add(Me.segaper2)
        Me.Controls.Add(Me.codadmin)
        Me.Controls.Add(Me.ip1)
        Me.Controls.Add(Me.ip2)
        Me.Controls.Add(Me.ip5)
        Me.Controls.Add(Me.ip4)
        Me.Controls.Add(Me.ip3)
        Me.Controls.Add(Me.codusu)
        Me.Controls.Add(Me.segaper)
        Me.Controls.Add(Me.estinip4)
        Me.Controls.Add(Me.estinip3)
        Me.Controls.Add(Me.estinip2)
        Me.Controls.Add(Me.estinip1)
        Me.Controls.Add(Me.distri)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ver)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.password)
        Me.Controls.Add(Me.server)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ListBox5)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GarriNo PRO 2.2"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.estadoterminales.ResumeLayout(False)
        Me.e_p15.ResumeLayout(False)
        Me.e_p15.PerformLayout()
        Me.e_p14.ResumeLayout(False)
        Me.e_p14.PerformLayout()
        Me.e_p13.ResumeLayout(False)
        Me.e_p13.PerformLayout()
        Me.e_p12.ResumeLayout(False)
        Me.e_p12.PerformLayout()
        Me.e_p11.ResumeLayout(False)
        Me.e_p11.PerformLayout()
        Me.e_p10.ResumeLayout(False)
        Me.e_p10.PerformLayout()
        Me.e_p9.ResumeLayout(False)
        Me.e_p9.PerformLayout()
        Me.e_p8.ResumeLayout(False)
        Me.e_p8.PerformLayout()
        Me.e_p7.ResumeLayout(False)
        Me.e_p7.PerformLayout()
        Me.e_p6.ResumeLayout(False)
        Me.e_p6.PerformLayout()
        Me.e_p5.ResumeLayout(False)
        Me.e_p5.PerformLayout()
        Me.e_p4.ResumeLayout(False)
        Me.e_p4.PerformLayout()
        Me.e_p3.ResumeLayout(False)
        Me.e_p3.PerformLayout()
        Me.e_p2.ResumeLayout(False)
        Me.e_p2.PerformLayout()
        Me.e_p1.ResumeLayout(False)
        Me.e_p1.PerformLayout()
        Me.ayudaa.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.sia4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sia3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sia2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sia1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.noa4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.noa3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.noa2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.noa1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ayudap.ResumeLayout(False)
        Me.ayudap.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.si6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.si5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.si4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.si3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.si2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.si1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.no6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.no5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.no4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.no3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.no2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.no1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.P_Act.ResumeLayout(False)
        Me.P_Act.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_cuidado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_no, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_si, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.asis_nose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel_revisando.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        CType(Me.foto_e, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.PANEL.ResumeLayout(False)
        Me.PANEL.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.avi_inter.ResumeLayout(False)
        Me.avi_inter.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
