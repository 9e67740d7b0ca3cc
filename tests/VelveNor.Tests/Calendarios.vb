' V12 calendarios, tramos y horarios; V13 codigos de acceso temporal: por los menus de form1 y los
' botones de sus ventanas, con los dialogos que abren contestados por Responder.
Public Class Calendarios
    Inherits Prueba

    ' Abre el editor desde Horarios / Calendarios > Calendarios Laborales / Acceso (menu habilitado como tras el login).
    Private Shared Function Editor(ByVal respuesta As Action(Of Calendario_Laboral)) As List(Of String)
        F1().MenuStrip1.Enabled = True
        F1().HorariosToolStripMenuItem1.Enabled = True
        Return Contestar(Sub() F1().CalendariosPruebasToolStripMenuItem.PerformClick(), respuesta)
    End Function

    ' Elige el calendario en la lista y espera a que Timer1 (COLOREAR) pinte sus dias.
    Private Shared Sub Elegir(ByVal c As Calendario_Laboral, ByVal nombre As String)
        c.calendario.SelectedItem = nombre
        Dim fin As Date = Now.AddSeconds(10)
        While c.Timer1.Enabled AndAlso Now < fin
            Application.DoEvents()
        End While
    End Sub

    ' Guardar como Nuevo Calendario sobre el calendario mostrado (o ninguno), para 2016 u otro año.
    Private Shared Function NuevoCalendario(ByVal c As Calendario_Laboral, ByVal nombre As String, Optional ByVal año As String = "2016") As List(Of String)
        Dim vistos As New List(Of String)
        Responder(Sub() c.Button13.PerformClick(), Sub(g)
                                                        Formularios.Guardar_como_Nuevo_Calendario.calendario.Text = nombre
                                                        Formularios.Guardar_como_Nuevo_Calendario.año_Calendario.Text = año
                                                        vistos.AddRange(Responder(Sub() Formularios.Guardar_como_Nuevo_Calendario.Button1.PerformClick()))
                                                    End Sub)
        Return vistos
    End Function

    Private Shared Function Codigo(ByVal nombre As String) As String
        Return CStr(Valor("SELECT codigo_calendario FROM listado_calendarios WHERE nombre_Calendario = @p0", nombre))
    End Function

    <Fact>
    Public Sub V12_GuardarComoNuevoCalendarioCopiaLosDias()
        Editor(Sub(c) NuevoCalendario(c, "Base V12"))
        Editor(Sub(c)
                   Elegir(c, "Base V12")
                   Pulsar(c.op_3)
                   Pulsar(c.datagrid1, "OnCellClick", New DataGridViewCellEventArgs(15, 0))
                   NuevoCalendario(c, "Copia V12")
               End Sub)
        Assert.Equal(CLng(12), CLng(Valor("SELECT COUNT(*) FROM calendario WHERE codigo_calendario = @p0 AND ANO = '2016'", Codigo("Copia V12"))))
        ' 4-1-2016 (LN___2) pintado con el tramo 4 pasa a la copia; el resto guarda los dias del original (1-1 festivo).
        Assert.Equal("H3", Valor("SELECT LN___2 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Copia V12")))
        Assert.Equal("H0", Valor("SELECT VN___1 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Copia V12")))
        Assert.Equal("H1", Valor("SELECT LN___2 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Base V12")))
    End Sub

    ' Un calendario nuevo de 2016 descansa (H0) todos los domingos, el 15 de mayo tambien.
    <Fact>
    Public Sub V12_CalendarioNuevoDescansaLosDomingos()
        Editor(Sub(c) NuevoCalendario(c, "Domingos V12"))
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM calendario WHERE codigo_calendario = @p0 AND (" &
            String.Join(" OR ", Enumerable.Range(1, 6).Select(Function(k) "(D___" & k & " <> ' ' AND DN___" & k & " <> 'H0')")) & ")", Codigo("Domingos V12"))))
    End Sub

    ' Con el nombre de la base de datos (n_bd) en otra base, copia de BS_PRO2 y conectada como al
    ' arrancar, se hace el alta; despues vuelve a BS_PRO2.
    Private Shared Sub EnOtraBase(ByVal alta As Action)
        Sql("DROP DATABASE IF EXISTS BS_OTRA")
        Sql("CREATE DATABASE BS_OTRA")
        For Each t As String In CStr(Valor("SET SESSION group_concat_max_len = 65536; SELECT GROUP_CONCAT(table_name) FROM information_schema.tables WHERE table_schema = DATABASE()")).Split(","c)
            Sql("CREATE TABLE BS_OTRA.`" & t & "` LIKE `" & t & "`")
            Sql("INSERT INTO BS_OTRA.`" & t & "` SELECT * FROM `" & t & "`")
        Next
        VelveNor.My.MySettings.Default.n_bd = "BS_OTRA"
        Try
            F1().Conexion()
            alta()
        Finally
            VelveNor.My.MySettings.Default.n_bd = ""
            F1().Conexion()
        End Try
    End Sub

    ' El calendario nuevo queda en el listado de la base configurada junto con sus meses.
    <Fact>
    Public Sub V12_CalendarioNuevoVaALaBaseDeDatosConfigurada()
        EnOtraBase(Sub() Editor(Sub(c) NuevoCalendario(c, "Otra Base V12")))
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM BS_OTRA.listado_calendarios WHERE nombre_Calendario = 'Otra Base V12'")))
        Assert.Equal(CLng(12), CLng(Valor("SELECT COUNT(*) FROM BS_OTRA.calendario WHERE nombre_Calendario = 'Otra Base V12' AND ANO = '2016'")))
    End Sub

    ' Y el horario nuevo, dado de alta desde el listado de horarios.
    <Fact>
    Public Sub V12_HorarioNuevoVaALaBaseDeDatosConfigurada()
        F1().MenuStrip1.Enabled = True
        F1().HorariosToolStripMenuItem1.Enabled = True
        EnOtraBase(Sub() Responder(Sub() F1().ListadoDeHorariosToolStripMenuItem1.PerformClick(), Sub(l)
                                                                                                   Responder(Sub() Formularios.listhorarios.Button1.PerformClick(), Sub(n)
                                                                                                                                                                        Formularios.Nhorario.ali.Text = "Otra Base V12"
                                                                                                                                                                        Formularios.Nhorario.hentr1_0.Text = "09:00"
                                                                                                                                                                        Formularios.Nhorario.Button1.PerformClick()
                                                                                                                                                                    End Sub)
                                                                                               End Sub))
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM BS_OTRA.horarios WHERE alias = 'Otra Base V12'")))
    End Sub

    <Fact>
    Public Sub V12_NombreRepetidoNoCreaOtroCalendario()
        Dim vistos As List(Of String) = Nothing
        Editor(Sub(c)
                   NuevoCalendario(c, "Unico V12")
                   vistos = NuevoCalendario(c, "Unico V12")
               End Sub)
        Assert.Contains(vistos, Function(s) s.Contains("Ya existe un Calendario con ese Nombre"))
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM listado_calendarios WHERE nombre_Calendario = 'Unico V12'")))
    End Sub

    <Fact>
    Public Sub V12_DiaPintadoSeGuardaYSeLeeDeNuevo()
        Dim color, leido As System.Drawing.Color
        Editor(Sub(c) NuevoCalendario(c, "Pintado V12"))
        Editor(Sub(c)
                   Elegir(c, "Pintado V12")
                   Pulsar(c.op_2)
                   Pulsar(c.datagrid1, "OnCellClick", New DataGridViewCellEventArgs(15, 0))
                   Responder(Sub() c.Button11.PerformClick())
                   color = c.op_2.BackColor
               End Sub)
        Assert.Equal("H2", Valor("SELECT LN___2 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Pintado V12")))
        Assert.Equal("H0", Valor("SELECT VN___1 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Pintado V12")))
        Editor(Sub(c)
                   Elegir(c, "Pintado V12")
                   leido = c.datagrid1.Rows(0).Cells(15).Style.BackColor
               End Sub)
        Assert.Equal(color, leido)
    End Sub

    ' Guardar tras pulsar un dia de la tercera semana (la rejilla se desplaza a su columna) vuelve a
    ' "Seleccione Calendario" con la rejilla vacia, que se pinta, y avisa de lo guardado.
    <Fact>
    Public Sub V12_GuardarTrasPulsarUnDiaVaciaYPintaLaRejilla()
        Dim vistos As List(Of String) = Nothing
        Editor(Sub(c) NuevoCalendario(c, "Guardado V12"))
        Editor(Sub(c)
                   Elegir(c, "Guardado V12")
                   c.datagrid1.CurrentCell = c.datagrid1(61, 0)
                   vistos = Responder(Sub() c.Button11.PerformClick())
                   Assert.Equal(0, c.datagrid1.ColumnCount)
                   Using b As New System.Drawing.Bitmap(c.datagrid1.Width, c.datagrid1.Height), g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(b)
                       Pulsar(c.datagrid1, "OnPaint", New PaintEventArgs(g, c.datagrid1.ClientRectangle))
                   End Using
               End Sub)
        Assert.Contains(vistos, Function(s) s.Contains("Cambios Guardados"))
    End Sub

    <Fact>
    Public Sub V12_ModificarTramoHorarioDesdeElCalendario()
        Dim alias_en_calendario As String = Nothing
        Editor(Sub(c)
                   Responder(Sub() c.Button2.PerformClick(), Sub(m)
                                                                  Formularios.Modificar_tramo_horario.ali.Text = "Manana"
                                                                  Formularios.Modificar_tramo_horario.hentr1_0.Text = "08:00"
                                                                  Formularios.Modificar_tramo_horario.hsal1_0.Text = "14:00"
                                                                  Formularios.Modificar_tramo_horario.labo_0.Checked = True
                                                                  Responder(Sub() Formularios.Modificar_tramo_horario.Button1.PerformClick())
                                                              End Sub)
                   alias_en_calendario = c.desc_op_1.Text
               End Sub)
        Assert.Equal("Manana|08:00|14:00|1", Valor("SELECT CONCAT_WS('|', alias, he1, hs1, laborable) FROM tramo_horario WHERE id = 2"))
        Assert.Equal("Manana", alias_en_calendario)
    End Sub

    <Fact>
    Public Sub V12_MigrarCalendarioCopiaLosDiasSobreOtro()
        Dim vistos As List(Of String) = Nothing
        Editor(Sub(c)
                   NuevoCalendario(c, "Origen V12")
                   NuevoCalendario(c, "Destino V12")
                   Sql("UPDATE calendario SET LN___2 = 'H5' WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Origen V12"))
                   Responder(Sub() c.Button19.PerformClick(), Sub(m)
                                                                   Formularios.migracion_Calendario.calendario.SelectedItem = "Origen V12"
                                                                   Formularios.migracion_Calendario.calendario2.SelectedItem = "Destino V12"
                                                                   vistos = Responder(Sub() Formularios.migracion_Calendario.Button1.PerformClick(), Sub(d) d.DialogResult = DialogResult.Yes)
                                                               End Sub)
               End Sub)
        Assert.Contains(vistos, Function(s) s.Contains("Migración finalizada"))
        Assert.Equal("H5", Valor("SELECT LN___2 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Destino V12")))
    End Sub

    ' 4-1-2016 (lunes) pasa al 4-1-2017 (miercoles) de un calendario de 2017 sin filas: se hacen sus 12 meses.
    <Fact>
    Public Sub V12_MigrarLlevaCadaDiaASuFechaYHaceLosMeses()
        Dim vistos As List(Of String) = Nothing
        Editor(Sub(c)
                   NuevoCalendario(c, "Origen 2016")
                   NuevoCalendario(c, "Destino 2017", "2017")
                   Sql("UPDATE calendario SET LN___2 = 'H5' WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Origen 2016"))
                   Responder(Sub() c.Button19.PerformClick(), Sub(m)
                                                                   Formularios.migracion_Calendario.calendario.SelectedItem = "Origen 2016"
                                                                   Formularios.migracion_Calendario.calendario2.SelectedItem = "Destino 2017"
                                                                   vistos = Responder(Sub() Formularios.migracion_Calendario.Button1.PerformClick(), Sub(d) d.DialogResult = DialogResult.Yes)
                                                               End Sub)
               End Sub)
        Assert.Contains(vistos, Function(s) s.Contains("Migración finalizada"))
        Assert.Equal(CLng(12), CLng(Valor("SELECT COUNT(*) FROM calendario WHERE codigo_calendario = @p0 AND ANO = '2017'", Codigo("Destino 2017"))))
        Assert.Equal("1 H0|4 H5|5 H1", Valor("SELECT CONCAT_WS('|', CONCAT(D___1, ' ', DN___1), CONCAT(X___2, ' ', XN___2), CONCAT(J___2, ' ', JN___2)) FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Destino 2017")))
    End Sub

    ' Los tipos 26 a 28 (op_p, op_q, op_r) se eligen y pintan su dia, que se guarda con su codigo.
    <Fact>
    Public Sub V12_TiposVeintiseisAVeintiochoPintanYSeGuardan()
        Editor(Sub(c) NuevoCalendario(c, "Tipos V12"))
        Editor(Sub(c)
                   Elegir(c, "Tipos V12")
                   Dim tipos() As Panel = {c.op_p, c.op_q, c.op_r}
                   For i As Integer = 0 To 2
                       Pulsar(tipos(i))
                       Pulsar(c.datagrid1, "OnCellClick", New DataGridViewCellEventArgs(15 + 2 * i, 0))
                   Next
                   Responder(Sub() c.Button11.PerformClick())
               End Sub)
        Assert.Equal("Hp|Hq|Hr", Valor("SELECT CONCAT_WS('|', LN___2, MN___2, XN___2) FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("Tipos V12")))
    End Sub

    <Fact>
    Public Sub V12_HorarioNuevoYModificadoDesdeElListado()
        Dim leido As String = Nothing
        F1().MenuStrip1.Enabled = True
        F1().HorariosToolStripMenuItem1.Enabled = True
        Responder(Sub() F1().ListadoDeHorariosToolStripMenuItem1.PerformClick(), Sub(l)
                                                                                     Responder(Sub() Formularios.listhorarios.Button1.PerformClick(), Sub(n)
                                                                                                                                                          Formularios.Nhorario.ali.Text = "Turno V12"
                                                                                                                                                          Formularios.Nhorario.hentr1_0.Text = "09:00"
                                                                                                                                                          Formularios.Nhorario.labo_0.Checked = True
                                                                                                                                                          Formularios.Nhorario.Button1.PerformClick()
                                                                                                                                                      End Sub)
                                                                                     Dim lh = Formularios.listhorarios
                                                                                     lh.snhorario.SelectedIndex = lh.snhorario.Items.Count - 1
                                                                                     leido = lh.hentr1_0.Text
                                                                                     lh.hsal1_0.Text = "13:00"
                                                                                     lh.labo_6.Checked = True
                                                                                     lh.Button2.PerformClick()
                                                                                 End Sub)
        Assert.Equal("09:00", leido)
        Assert.Equal("09:00|13:00|1|1", Valor("SELECT CONCAT_WS('|', lhe1, lhs1, ll, dl) FROM horarios WHERE alias = 'Turno V12'"))
    End Sub

    ' ---- V13 ----

    ' Alta de un tipo desde Codigos de Acceso Temporal > Tipos de Codigos > Añadir, con un horario.
    Private Shared Function NuevoTipo(ByVal descripcion As String, ByVal limite As String, ByVal cuantos As String) As String
        Sql("INSERT INTO horarios (alias) VALUES ('Horario V13')")
        Responder(Sub() F1().TiposDeCodigosDeAccesoTemporalToolStripMenuItem.PerformClick(), Sub(t)
                                                                                               Responder(Sub() Formularios.Tipos_de_codigos_de_acceso_temporal.Button1.PerformClick(), Sub(a)
                                                                                                                                                                                             With Formularios.Alta_tipo_de_codigo_de_Acceso_temporal
                                                                                                                                                                                                 .descripcion.Text = descripcion
                                                                                                                                                                                                 .Precio.Text = "2,50"
                                                                                                                                                                                                 .puerta_1.SelectedIndex = 1
                                                                                                                                                                                                 .tipo_limitacion.SelectedItem = limite
                                                                                                                                                                                                 .valor_limitacion.Text = cuantos
                                                                                                                                                                                                 .hz1.SelectedIndex = .hz1.Items.Count - 1
                                                                                                                                                                                                 Responder(Sub() .Button1.PerformClick())
                                                                                                                                                                                             End With
                                                                                                                                                                                         End Sub)
                                                                                           End Sub)
        Return CStr(Valor("SELECT id FROM Tipos_Codigos_de_Acceso_Temporales WHERE descripcion = @p0", descripcion))
    End Function

    <Fact>
    Public Sub V13_AltaDeTipoDeCodigoDesdeElMenu()
        Dim id As String = NuevoTipo("Bono V13", "Pases", "10")
        Assert.Equal("Pases|10|1|2.5", Valor("SELECT CONCAT_WS('|', tipo_limite, valor_limite, puerta, precio) FROM Tipos_Codigos_de_Acceso_Temporales WHERE id = @p0", id))
        Assert.Equal(CStr(Valor("SELECT MAX(id) FROM horarios")), CStr(Valor("SELECT calendario_horario FROM Tipos_Codigos_de_Acceso_Temporales WHERE id = @p0", id)))
    End Sub

    ' Modificar un tipo conserva su clase de limite tal como la lee el control de acceso ("Dias").
    <Fact>
    Public Sub V13_ModificarTipoConservaElLimite()
        Dim id As String = NuevoTipo("Semana V13", "Dias", "7")
        Responder(Sub() F1().TiposDeCodigosDeAccesoTemporalToolStripMenuItem.PerformClick(), Sub(t)
                                                                                               Dim g As DataGridView = Formularios.Tipos_de_codigos_de_acceso_temporal.DataGrid4
                                                                                               Pulsar(g, "OnCellClick", New DataGridViewCellEventArgs(0, g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = id).Index))
                                                                                               Responder(Sub() Formularios.Tipos_de_codigos_de_acceso_temporal.Button2.PerformClick(), Sub(m)
                                                                                                                                                                                             Dim fin As Date = Now.AddSeconds(5)
                                                                                                                                                                                             While Formularios.Modificar_tipo_de_codigo_de_Acceso_temporal.Timer1.Enabled AndAlso Now < fin
                                                                                                                                                                                                 Application.DoEvents()
                                                                                                                                                                                             End While
                                                                                                                                                                                             Formularios.Modificar_tipo_de_codigo_de_Acceso_temporal.valor_limite.Text = "14"
                                                                                                                                                                                             Formularios.Modificar_tipo_de_codigo_de_Acceso_temporal.Button1.PerformClick()
                                                                                                                                                                                         End Sub)
                                                                                           End Sub)
        Assert.Equal("Dias|14", Valor("SELECT CONCAT_WS('|', tipo_limite, valor_limite) FROM Tipos_Codigos_de_Acceso_Temporales WHERE id = @p0", id))
    End Sub

    <Fact>
    Public Sub V13_CrearCodigosEnLaTpvConLosLimitesDelTipo()
        Dim id As String = NuevoTipo("Entrada V13", "Pases y Dias", "3")
        Dim codigos As New List(Of String)
        ' Los importes del programa llevan coma decimal (poner_ceros_importes): se vende con la cultura es-ES.
        Dim cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
        Responder(Sub() Pulsar(Formularios.tpv.Button33), Sub(c)
                                                                     With Formularios.Crear_codigos_de_acceso_temporal
                                                                         .ListBox1.SelectedItem = .ListBox1.Items.Cast(Of String).First(Function(s) s.StartsWith(id & " "))
                                                                         .Button9.PerformClick()
                                                                         .Button7.PerformClick()
                                                                         codigos.AddRange(.ListBox2.Items.Cast(Of String))
                                                                     End With
                                                                 End Sub)
        Dim nuevos = codigos.Skip(codigos.Count - 2).ToList()
        Assert.Equal(2, nuevos.Distinct().Count())
        For Each cod As String In nuevos
            Assert.Equal(10, cod.Length)
            Assert.Equal("Pases y Dias|3|1|0", Valor("SELECT CONCAT_WS('|', tipo_limite, valor_limite, puerta, pases_consumidos) FROM Codigos_de_Acceso_Temporales WHERE codigo = @p0", cod))
        Next
        Assert.Contains(Formularios.tpv.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CStr(r.Cells(0).Value) = "C_AC_" & id AndAlso CDbl(r.Cells(3).Value) = 5)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub V13_ListadoDeCodigosPorFecha()
        Sql("INSERT INTO Codigos_de_Acceso_Temporales (codigo, fecha, tipo_limite, valor_limite) VALUES ('LST13', CURDATE(), 'Pases', '1')")
        Dim filas As Integer = 0
        Responder(Sub() F1().CodigosDeAccesosTemporalesToolStripMenuItem.PerformClick(), Sub(l)
                                                                                            Formularios.Listado_de_codigos_De_acceso_temporal.Button1.PerformClick()
                                                                                            filas = Formularios.Listado_de_codigos_De_acceso_temporal.DataGrid4.Rows.Cast(Of DataGridViewRow).Count(Function(r) CStr(r.Cells("codigo").Value) = "LST13")
                                                                                        End Sub)
        Assert.Equal(1, filas)
    End Sub
    ' Listado de Fichajes: both dates picked on the pop-up calendars, whose day grid is drawn
    ' (Mono's showed none), land in their boxes as yyyy-MM-dd, and that day's clock-ins are listed.
    <Fact>
    Public Sub V10_DiaElegidoEnElCalendarioDelListadoDeFichajes()
        Dim d As New Date(Today.Year, Today.Month, If(Today.Day = 10, 11, 10))
        Sql("DELETE FROM fichajes WHERE codusuario = 902")
        Sql("DELETE FROM usuarios WHERE id = 902")
        Sql("INSERT INTO usuarios(id, nombre, apellidos, horario, activo, df, departamento, seccion) VALUES(902, 'Luis', 'Mes', 0, 1, '', '0', '0')")
        Sql("INSERT INTO fichajes(codusuario, usuario, fecha, hora, ES) VALUES(902, 'Luis Mes', @p0, '09:00:00', 'Entrada'), (902, 'Luis Mes', @p1, '09:00:00', 'Entrada')", d, d.AddDays(1))
        Dim tinta As Integer = 0, textos As String = "", filas As Integer = -1
        Responder(Sub() F1().ListadoDeFichajesToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As listfich = Formularios.listfich
                      f.usuarioslistados.SelectedItem = "902 - Luis Mes"
                      Pulsar(f.fechalistados1)
                      tinta = ElegirDia(f.MC1, d)
                      Pulsar(f.fechalistados2)
                      ElegirDia(f.MC2, d)
                      textos = f.fechalistados1.Text & " " & f.fechalistados2.Text
                      f.Button1.PerformClick()
                      filas = CType(f.DataGrid4.DataSource, DataView).Count
                  End Sub)
        Assert.True(tinta > 0, "the day's cell is blank")
        Assert.Equal(d.ToString("yyyy-MM-dd") & " " & d.ToString("yyyy-MM-dd"), textos)
        Assert.Equal(1, filas)
    End Sub

    ' Una instalacion nueva trae el calendario "General" (2016): se abre, se pinta un dia y se guarda,
    ' se guarda como nuevo con el nombre y el año que propone, y se migra sobre la copia.
    <Fact>
    Public Sub V12_CalendarioInicialSeAbreCopiaYMigra()
        Dim vistos As List(Of String) = Nothing
        Editor(Sub(c)
                   Elegir(c, "General")
                   Pulsar(c.op_3)
                   Pulsar(c.datagrid1, "OnCellClick", New DataGridViewCellEventArgs(15, 0))
                   Responder(Sub() c.Button11.PerformClick())
                   Elegir(c, "General")
                   Responder(Sub() c.Button13.PerformClick(), Sub(g) Responder(Sub() Formularios.Guardar_como_Nuevo_Calendario.Button1.PerformClick()))
                   Responder(Sub() c.Button19.PerformClick(), Sub(m)
                                                                   Formularios.migracion_Calendario.calendario.SelectedItem = "General"
                                                                   Formularios.migracion_Calendario.calendario2.SelectedItem = "General_Nuevo"
                                                                   vistos = Responder(Sub() Formularios.migracion_Calendario.Button1.PerformClick(), Sub(d) d.DialogResult = DialogResult.Yes)
                                                               End Sub)
               End Sub)
        Assert.Equal(CLng(12), CLng(Valor("SELECT COUNT(*) FROM calendario WHERE codigo_calendario = @p0 AND ANO = '2016'", Codigo("General_Nuevo"))))
        Assert.Equal("H3", Valor("SELECT LN___2 FROM calendario WHERE codigo_calendario = @p0 AND MES = 'ENERO'", Codigo("General_Nuevo")))
        Assert.Contains(vistos, Function(s) s.Contains("Migración finalizada"))
    End Sub
End Class
