' V16 room bookings, V17 machines and their bookings, V18 courses and passes, V25 kiosk.
Public Class ReservasYKiosko
    Inherits Prueba

    ' A member the booking tests choose; returns the id.
    Private Function Socio(ByVal nombre As String) As String
        Sql("INSERT INTO usuarios (nombre, apellidos, activo, fechaalta, fecha_limite, departamento, seccion, horario) VALUES (@p0, 'Prueba', 1, CURDATE(), CURDATE(), '0', '0', '0')", nombre)
        Return Valor("SELECT MAX(id) FROM usuarios").ToString
    End Function

    ' Reservas_maquinas as the desk uses it: new booking of the first machine of the type, at hora,
    ' for the member found by nombre (busqu_cli); returns the availability notice.
    Private Function ReservarMaquina(ByVal tipo As String, ByVal nombre As String, ByVal hora As String, ByVal personas As String, Optional ByVal reservar As Boolean = True) As String
        Dim r As Reservas_maquinas = Formularios.Reservas_maquinas
        Dim aviso As String = ""
        Responder(Sub() F1.ToolStripMenuItem5.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Reservas_maquinas Then
                          r.Button2.PerformClick()
                          r.ComboBox2.SelectedIndex = r.ComboBox2.FindString(tipo & " ")
                          r.ComboBox3.SelectedIndex = 1
                          r.hora.Text = hora
                          r.Personas.Text = personas
                          r.Button7.PerformClick()
                          r.Button9.PerformClick()
                          aviso = r.aviso.Text & " " & r.aviso2.Text
                          If reservar Then r.Button10.PerformClick()
                      ElseIf TypeOf d Is busqu_cli Then
                          Dim b As busqu_cli = d
                          b.que.Text = nombre
                          b.Button4.PerformClick()
                          b.DataGrid1.CurrentCell = b.DataGrid1.Rows(0).Cells(0)
                          b.Button1.PerformClick()
                      End If
                  End Sub)
        Return aviso
    End Function

    ' Machine type and machine made through their menus (alta_tipo_maquina, Alta_maquina); returns the type id.
    Private Function Maquina(ByVal tipo As String, ByVal plazas As String) As String
        Responder(Sub() F1.TiposDeMaquinasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Tipos_de_maquinas Then
                          CType(d, Tipos_de_maquinas).Button1.PerformClick()
                      ElseIf TypeOf d Is alta_tipo_maquina Then
                          Dim a As alta_tipo_maquina = d
                          a.descripcion.Text = tipo
                          a.minutos.Text = "30"
                          a.Button1.PerformClick()
                      End If
                  End Sub)
        Dim id As String = Valor("SELECT id FROM tipos_de_maquinas WHERE descripcion = @p0", tipo).ToString
        Responder(Sub() F1.MaquinasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Maquinas Then
                          CType(d, Maquinas).Button1.PerformClick()
                      ElseIf TypeOf d Is Alta_maquina Then
                          Dim a As Alta_maquina = d
                          a.depsec.SelectedIndex = a.depsec.FindString(id & " ")
                          a.descripcion.Text = tipo & " 1"
                          a.numero_maquina.Text = "1"
                          a.usuarios_limite.Text = plazas
                          a.Button1.PerformClick()
                      End If
                  End Sub)
        Return id
    End Function

    ' Pavilion (configsalas) and room (salas) made through their menus, then a room booking
    ' (reservas, "Reservas Sala") for nombre at hora today; returns the booking's messages.
    Private Function ReservarSala(ByVal pabellon As String, ByVal nombre As String, ByVal hora As String) As List(Of String)
        If Valor("SELECT COUNT(*) FROM comedores WHERE descripcion = @p0", pabellon) = 0 Then
            Responder(Sub() F1.ComedoresToolStripMenuItem.PerformClick(),
                      Sub(d)
                          If TypeOf d Is configsalas Then CType(d, configsalas).descdepartamento.Text = pabellon : CType(d, configsalas).Button1.PerformClick()
                      End Sub)
            Responder(Sub() F1.salasToolStripMenuItem1.PerformClick(),
                      Sub(d)
                          If TypeOf d Is salas Then
                              Dim s As salas = d
                              s.depsec.SelectedIndex = s.depsec.FindStringExact(pabellon)
                              s.n_sala.Text = "7"
                              s.descseccion.Text = "Sala " & pabellon
                              s.comensales.Text = "20"
                              s.Button1.PerformClick()
                          End If
                      End Sub)
        End If
        Return Responder(Sub() F1.NuevaReservaToolStripMenuItem.PerformClick(),
                         Sub(d)
                             If TypeOf d Is reservas Then
                                 Dim r As reservas = d
                                 r.ComboBox2.SelectedIndex = r.ComboBox2.FindStringExact(pabellon)
                                 r.ComboBox3.SelectedIndex = 1
                                 r.hora.Text = hora
                                 r.cod_cliente.Text = "1"
                                 r.nombre.Text = nombre
                                 r.Button4.PerformClick()
                             End If
                         End Sub)
    End Function

    <Fact>
    Public Sub V16_SalaDeUnPabellonSeReservaDesdeElMenu()
        Dim vistos As List(Of String) = ReservarSala("Norte", "Marta", "10:00")
        Assert.Contains(vistos, Function(v) v.Contains("Reserva guardada"))
        Assert.Equal("7", Valor("SELECT r.sala FROM reservas r JOIN comedores c ON c.id = r.comedor WHERE c.descripcion = 'Norte' AND r.nombre_cliente = 'Marta' AND r.fecha = CURDATE() AND r.hora = '10:00'"))
    End Sub

    <Fact>
    Public Sub V16_SalaOcupadaALaMismaHoraNoSeReservaDosVeces()
        ReservarSala("Sur", "Pedro", "18:30")
        Dim vistos As List(Of String) = ReservarSala("Sur", "Rosa", "18:30")
        Assert.Contains(vistos, Function(v) v.Contains("sala Ocupada"))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM reservas WHERE nombre_cliente = 'Rosa'")))
    End Sub

    <Fact>
    Public Sub V17_MaquinaReservadaEnElMostradorSeVeEnLaPantallaDeReservas()
        F1()
        Formularios.opciones.max_sanciones.Text = "3"
        Dim tipo As String = Maquina("Remo", "2")
        Dim idSocio As String = Socio("Lucia")
        Assert.Contains("Disponible", ReservarMaquina(tipo, "Lucia", "2359", "1"))
        Assert.Equal(idSocio, Valor("SELECT cod_cliente FROM reservas_maquinas WHERE Tipo_maquina = @p0 AND hora = '23:59:00' AND fecha = CURDATE()", tipo))
        Dim k As kios_vent_reservas_maquinas = Formularios.kios_vent_reservas_maquinas
        k.Timer1.Interval = 100
        k.Show()
        Dim fin As Date = Now.AddSeconds(10)
        While k.u1.Text <> "Lucia Prueba" AndAlso Now < fin
            Application.DoEvents()
        End While
        k.Hide()
        Assert.Equal("Lucia Prueba", k.u1.Text)
        Assert.Equal(tipo, k.idtm1.Text)
    End Sub

    ' Row 28 of the bookings screen shows its own machine type's booking length.
    <Fact>
    Public Sub V17_FilaVeintiochoMuestraLaDuracionDeSuTipo()
        F1()
        Sql("INSERT INTO tipos_de_maquinas (id, descripcion, minutos_duracion_reserva) VALUES (61, 'Remo V17', '45')")
        Dim k As kios_vent_reservas_maquinas = Formularios.kios_vent_reservas_maquinas
        k.idtm28.Text = "61"
        Assert.Equal("Remo V17", k.tm28.Text)
        Assert.Equal("45", k.tr28.Text)
    End Sub

    ' Alta_maquina and Modificar_maquina store the machine's type as its id, as the bookings read it
    ' (a type with a higher id than its place in the list makes the two differ).
    <Fact>
    Public Sub V17_MaquinaGuardaElIdDeSuTipo()
        F1()
        Sql("INSERT INTO tipos_de_maquinas (id, descripcion) VALUES (60, 'Hueco V17')")
        Dim tipo As String = Maquina("Eliptica", "1")
        Assert.Equal(tipo, Valor("SELECT tipo_maquina FROM maquinas WHERE descripcion = 'Eliptica 1'").ToString)
        Dim m As Maquinas = Formularios.Maquinas
        Responder(Sub() F1.MaquinasToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Maquinas Then
                          m.depsec.SelectedIndex = m.depsec.FindString(tipo & " - ")
                          Pulsar(m.DataGrid4, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                          m.Button2.PerformClick()
                      ElseIf TypeOf d Is Modificar_maquina Then
                          Dim x As Modificar_maquina = d
                          Dim fin As Date = Now.AddSeconds(5)
                          While x.descripcion.Text <> "Eliptica 1" AndAlso Now < fin
                              Application.DoEvents()
                          End While
                          x.descripcion.Text = "Eliptica 2"
                          x.Button1.PerformClick()
                      End If
                  End Sub)
        Assert.Equal(tipo, Valor("SELECT tipo_maquina FROM maquinas WHERE descripcion = 'Eliptica 2'").ToString)
    End Sub

    ' A time slot ("mañana", 11) changed from the calendar editor: its empty boxes are saved as 00:00.
    <Fact>
    Public Sub V12_TramoHorarioConHorasVaciasGuardaCeros()
        F1().HorariosToolStripMenuItem1.Enabled = True
        Sql("UPDATE TRAMO_HORARIO SET alias = 'Manana', he1 = '08:00', hs1 = '14:00', he2 = '', hs2 = '' WHERE id = 11")
        Contestar(Of Calendario_Laboral)(Sub() F1().CalendariosPruebasToolStripMenuItem.PerformClick(),
                  Sub(c) Responder(Sub() c.Button18.PerformClick(), Sub(m) If TypeOf m Is Modificar_tramo_horario Then CType(m, Modificar_tramo_horario).Button1.PerformClick()))
        Assert.Equal("08:00|14:00|00:00|00:00", Valor("SELECT CONCAT_WS('|', he1, hs1, he2, hs2) FROM TRAMO_HORARIO WHERE id = 11"))
    End Sub

    ' The code-type edit window keeps the schedule as its position in the list, as Alta stores it and
    ' the code screens read it, with door 2, the digits and "no code" (schedule ids with a gap).
    <Fact>
    Public Sub V13_ModificarTipoDeCodigoGuardaComoElAlta()
        F1()
        VelveNor.My.MySettings.Default.Usar_calendario = False
        Sql("INSERT INTO horarios (id, alias) VALUES (80, 'Tarde V13')")
        Dim posicion As Integer
        Responder(Sub() F1.TiposDeCodigosDeAccesoTemporalToolStripMenuItem.PerformClick(),
                  Sub(t)
                      If TypeOf t Is Tipos_de_codigos_de_acceso_temporal Then
                          Formularios.Tipos_de_codigos_de_acceso_temporal.Button1.PerformClick()
                      ElseIf TypeOf t Is Alta_tipo_de_codigo_de_Acceso_temporal Then
                          With Formularios.Alta_tipo_de_codigo_de_Acceso_temporal
                              .descripcion.Text = "Tarde"
                              .Precio.Text = "3"
                              .puerta_1.SelectedIndex = 2
                              .tipo_limitacion.SelectedItem = "Pases"
                              .hz1.SelectedIndex = .hz1.FindString("80 ")
                              posicion = .hz1.SelectedIndex
                              .n_dig_cod.Text = "6"
                              .CheckBox1.Checked = True
                              .Button1.PerformClick()
                          End With
                      End If
                  End Sub)
        Dim id As String = Valor("SELECT id FROM Tipos_Codigos_de_Acceso_Temporales WHERE descripcion = 'Tarde'").ToString
        Dim alta As String = Valor("SELECT CONCAT_WS('|', puerta_2, calendario_horario, Maximos_digitos_codigo, No_crear_codigo) FROM Tipos_Codigos_de_Acceso_Temporales WHERE id = @p0", id)
        Assert.Equal("|" & posicion & "|6|1", alta)
        Responder(Sub() F1.TiposDeCodigosDeAccesoTemporalToolStripMenuItem.PerformClick(),
                  Sub(t)
                      If TypeOf t Is Tipos_de_codigos_de_acceso_temporal Then
                          Dim g As DataGridView = Formularios.Tipos_de_codigos_de_acceso_temporal.DataGrid4
                          Pulsar(g, "OnCellClick", New DataGridViewCellEventArgs(0, g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = id).Index))
                          Formularios.Tipos_de_codigos_de_acceso_temporal.Button2.PerformClick()
                      ElseIf TypeOf t Is Modificar_tipo_de_codigo_de_Acceso_temporal Then
                          With Formularios.Modificar_tipo_de_codigo_de_Acceso_temporal
                              Dim fin As Date = Now.AddSeconds(5)
                              While .Timer1.Enabled AndAlso Now < fin
                                  Application.DoEvents()
                              End While
                              .descripcion.Text = "Tarde 2"
                              .Button1.PerformClick()
                          End With
                      End If
                  End Sub)
        Assert.Equal(alta, Valor("SELECT CONCAT_WS('|', puerta_2, calendario_horario, Maximos_digitos_codigo, No_crear_codigo) FROM Tipos_Codigos_de_Acceso_Temporales WHERE descripcion = 'Tarde 2'"))
    End Sub

    ' Just after midnight: the half hour before 00:10 starts on the day before, and 00:05 is inside it.
    <Fact>
    Public Sub V17_HuecoDeMaquinaLlenoNoSeReservaDosVeces()
        F1()
        Formularios.opciones.max_sanciones.Text = "3"
        Dim tipo As String = Maquina("Bici", "1")
        Socio("Elena")
        Socio("Jaime")
        ReservarMaquina(tipo, "Elena", "0005", "1")
        Assert.Contains("Pruebe con otra hora", ReservarMaquina(tipo, "Jaime", "0010", "1"))
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM reservas_maquinas WHERE Tipo_maquina = @p0", tipo)))
    End Sub

    <Fact>
    Public Sub V17_SocioConMasSancionesQueElMaximoNoReserva()
        F1()
        Formularios.opciones.max_sanciones.Text = "1"
        Dim tipo As String = Maquina("Eliptica", "5")
        Dim id As String = Socio("Sancho")
        Sql("INSERT INTO sanciones (id_usuario, id_reserva, fecha) VALUES (@p0, 'x1', CURDATE()), (@p0, 'x2', CURDATE())", id)
        Assert.Contains("sobrepaso las sanciones", ReservarMaquina(tipo, "Sancho", "2200", "1"))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM reservas_maquinas WHERE cod_cliente = @p0", id)))
    End Sub

    ' A member chosen, then Reservas (the list panel) and Nueva Reserva again: the chosen member is
    ' cleared, so the availability check stays off and no booking without a member is saved.
    <Fact>
    Public Sub V17_VolverDeLaListaSinSocioNoReserva()
        F1()
        Formularios.opciones.max_sanciones.Text = "3"
        Dim tipo As String = Maquina("Step", "2")
        Socio("Olga")
        Dim r As Reservas_maquinas = Formularios.Reservas_maquinas
        Responder(Sub() F1.ToolStripMenuItem5.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Reservas_maquinas Then
                          r.Button2.PerformClick()
                          r.ComboBox2.SelectedIndex = r.ComboBox2.FindString(tipo & " ")
                          r.ComboBox3.SelectedIndex = 1
                          r.hora.Text = "2330"
                          r.Personas.Text = "1"
                          r.Button7.PerformClick()
                          r.Button1.PerformClick()
                          r.Button2.PerformClick()
                          r.Button9.PerformClick()
                          r.Button10.PerformClick()
                      ElseIf TypeOf d Is busqu_cli Then
                          Dim b As busqu_cli = d
                          b.que.Text = "Olga"
                          b.Button4.PerformClick()
                          b.DataGrid1.CurrentCell = b.DataGrid1.Rows(0).Cells(0)
                          b.Button1.PerformClick()
                      End If
                  End Sub)
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM reservas_maquinas WHERE Tipo_maquina = @p0", tipo)))
    End Sub
    ' Course type made through its menu (tipos_de_cursos); returns its id.
    Private Function TipoCurso(ByVal desc As String, ByVal precio As String, ByVal dias As String) As String
        Responder(Sub() F1.NuevoCursosToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is tipos_de_cursos Then
                          Dim t As tipos_de_cursos = d
                          t.descripcion.Text = desc
                          t.precio.Text = precio
                          t.dias.Text = dias
                          t.Button1.PerformClick()
                      End If
                  End Sub)
        Return Valor("SELECT id FROM tipos_de_cursos WHERE descripcion = @p0", desc).ToString
    End Function

    ' Member id enrolled in course type tipo from the member's card (usuarios > Modificar > listusu
    ' Button1 > Apuntar_usuario_acurso); the ticket closes when the dialog does. Amounts are
    ' written with a decimal comma (poner_ceros_importes), as on the Spanish desks it runs on.
    Private Sub Apuntar(ByVal id As String, ByVal tipo As String)
        Dim cultura = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            Responder(Sub() F1.AltaUsuariosToolStripMenuItem.PerformClick(),
                      Sub(d)
                          If TypeOf d Is usuarios Then
                              CType(d, usuarios).a_modificar = id
                              CType(d, usuarios).Button2.PerformClick()
                          ElseIf TypeOf d Is listusu Then
                              Dim l As listusu = d
                              Esperar(Function() Not l.Timer1.Enabled)
                              l.Button1.PerformClick()
                          ElseIf TypeOf d Is Apuntar_usuario_acurso Then
                              Dim a As Apuntar_usuario_acurso = d
                              a.CURSO.SelectedIndex = a.CURSO.FindString(tipo & " ")
                              a.Button1.PerformClick()
                          End If
                      End Sub)
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub V18_SocioSeApuntaACursoYSeCobraEnUnTicket()
        F1()
        VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja = "0"
        Dim tipo As String = TipoCurso("Pilates", "35", "30")
        Dim id As String = Socio("Ines")
        Apuntar(id, tipo)
        Assert.Equal(35.0, CDbl(Valor("SELECT precio_curso FROM cursos WHERE id_usuario = @p0 AND id_Curso = @p1", id, tipo)))
        Assert.Equal(35.0, CDbl(Valor("SELECT t.importe_total FROM tickets t JOIN l_tickets l ON l.N_ticket = t.N_ticket WHERE t.cliente = @p0 AND l.cod_art = @p1", id, "Curso_" & tipo)))
        Dim li As Listado_de_Cursos_Abonos = Formularios.Listado_de_Cursos_Abonos
        Responder(Sub() F1.ListadoDeCursosAbonosToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If TypeOf d Is Listado_de_Cursos_Abonos Then li.Button1.PerformClick()
                  End Sub)
        Assert.Contains(li.DataGrid4.Rows.Cast(Of DataGridViewRow), Function(r) r.Cells("id_usuario").Value & "" = id)
    End Sub

    <Fact>
    Public Sub V18_CursoDuraSusDiasYAlargaLaBajaDelSocioSinAcortarla()
        F1()
        VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja = "1"
        Dim tipo As String = TipoCurso("Spinning", "20", "10")
        Dim corto As String = Socio("Olga")
        Dim largo As String = Socio("Raul")
        Sql("UPDATE usuarios SET fecha_limite = CURDATE() + INTERVAL 1 YEAR WHERE id = @p0", largo)
        Apuntar(corto, tipo)
        Apuntar(largo, tipo)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM cursos WHERE id_usuario = @p0 AND Fecha_desde = CURDATE() AND FECHA_HASTA = CURDATE() + INTERVAL 10 DAY", corto)))
        Assert.Equal(Today.AddDays(10), CDate(Valor("SELECT fecha_limite FROM usuarios WHERE id = @p0", corto)))
        Assert.Equal(Today.AddYears(1), CDate(Valor("SELECT fecha_limite FROM usuarios WHERE id = @p0", largo)))
    End Sub

    <Fact>
    Public Sub V18_SocioSinFechaDeBajaSeApuntaYSigueSinElla()
        F1()
        VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja = "1"
        Dim tipo As String = TipoCurso("Aquagym", "20", "10")
        Dim sin As String = Socio("Sara")
        Sql("UPDATE usuarios SET fecha_limite = NULL WHERE id = @p0", sin)
        Apuntar(sin, tipo)
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM cursos WHERE id_usuario = @p0", sin)))
        Assert.IsType(Of DBNull)(Valor("SELECT fecha_limite FROM usuarios WHERE id = @p0", sin))
    End Sub

    <Fact>
    Public Sub V18_SocioSinFechaDeBajaSeApuntaEnLaTpvYSigueSinElla()
        F1()
        VelveNor.My.MySettings.Default.auto_actualizar_fecha_baja = "1"
        Dim tipo As String = TipoCurso("Boxeo", "20", "10")
        Dim sin As String = Socio("Tania")
        Sql("UPDATE usuarios SET fecha_limite = NULL WHERE id = @p0", sin)
        Responder(Sub() Pulsar(Formularios.tpv.Button20),
                  Sub(d)
                      If TypeOf d Is Apuntase_a_curso Then
                          Dim a As Apuntase_a_curso = d
                          a.cod.Text = sin
                          a.CURSO.SelectedIndex = a.CURSO.FindString(tipo & " ")
                          a.Button1.PerformClick()
                      End If
                  End Sub)
        ' Mono leaves the forms open under the hidden dialog disabled (the kiosk's among them).
        For Each o As Form In Application.OpenForms
            o.Enabled = True
        Next
        Assert.Equal(1, CInt(Valor("SELECT COUNT(*) FROM cursos WHERE id_usuario = @p0", sin)))
        Assert.IsType(Of DBNull)(Valor("SELECT fecha_limite FROM usuarios WHERE id = @p0", sin))
    End Sub
    ' Waits (running the program's timers) until hecho holds or 10 s pass.
    Private Function Esperar(ByVal hecho As Func(Of Boolean)) As Boolean
        Dim fin As Date = Now.AddSeconds(10)
        While Not hecho() AndAlso Now < fin
            Application.DoEvents()
        End While
        Return hecho()
    End Function

    ' The kiosk from its home screen: identification by code and password; true if the member's data show.
    Private Function EntrarEnKiosko(ByVal id As String, ByVal pass As String) As Boolean
        EnElKiosko(Formularios.Kiosko_inicio.Button1)
        Dim k As Kiosko_identificacion = Formularios.Kiosko_identificacion
        k.ID.Text = id
        k.password.Text = pass
        k.Button1.PerformClick()
        Return Formularios.kiosko_datos_de_usuario.Visible
    End Function

    ' A member with a kiosk password pays course type tipo: the payment page opens; returns the operation.
    Private Function PagarCuota(ByVal nombre As String, ByVal tipo As String) As String
        Dim id As String = Socio(nombre)
        Sql("UPDATE usuarios SET password = '1234' WHERE id = @p0", id)
        Assert.True(EntrarEnKiosko(id, "1234"), "entrar")
        Formularios.kiosko_datos_de_usuario.Button2.PerformClick()
        Dim c As Kiosko_pagar_Cuota = Formularios.Kiosko_pagar_Cuota
        Assert.True(c.Visible, "cuotas")
        c.ListBox1.SelectedIndex = c.ListBox1.FindString(tipo & " ")
        c.Button3.PerformClick()
        Assert.True(Formularios.Kiosko_Navegador.Visible, "pasarela")
        Return Formularios.Kiosko_Navegador.NOP.Text
    End Function

    <Fact>
    Public Sub V25_CuotaPagadaEnLaPasarelaTerminaEnOperacionRealizada()
        F1()
        Dim tipo As String = TipoCurso("Yoga", "12", "30")
        Dim op As String = PagarCuota("Kira", tipo)
        Assert.Equal("Kira", Valor("SELECT nombre_cliente FROM Cursos_a_pagar_por_webs WHERE id = @p0 AND id_curso = @p1 AND pagado = 0", op, tipo))
        ' The payment page stand-in never pays: the kiosk keeps waiting.
        Dim fin As Date = Now.AddSeconds(3)
        While Now < fin
            Application.DoEvents()
        End While
        Assert.True(Formularios.Kiosko_Navegador.Visible)
        Assert.False(Formularios.Kiosko_operacion_realizada.Visible)
        ' As the real payment page does once paid.
        Sql("UPDATE Cursos_a_pagar_por_webs SET pagado = 1 WHERE id = @p0", op)
        Assert.True(Esperar(Function() Formularios.Kiosko_operacion_realizada.Visible), "pagado")
        Assert.False(Formularios.Kiosko_Navegador.Visible)
        Formularios.Kiosko_operacion_realizada.Button1.PerformClick()
        Assert.True(Formularios.Kiosko_inicio.Visible, "inicio")
        Formularios.Kiosko_inicio.Hide()
    End Sub

    <Fact>
    Public Sub V25_PagoCanceladoQuedaSinPagar()
        F1()
        Dim tipo As String = TipoCurso("Zumba", "15", "30")
        Dim op As String = PagarCuota("Luz", tipo)
        Formularios.Kiosko_Navegador.Button1.PerformClick()
        Assert.True(Formularios.Kiosko_operacion_cancelada.Visible)
        Assert.False(Formularios.Kiosko_Navegador.Timer2.Enabled)
        Assert.Equal(0, CInt(Valor("SELECT pagado FROM Cursos_a_pagar_por_webs WHERE id = @p0", op)))
        Formularios.Kiosko_operacion_cancelada.Button3.PerformClick()
        Assert.True(Formularios.Kiosko_identificacion.Visible)
        Formularios.Kiosko_identificacion.Hide()
    End Sub

    <Fact>
    Public Sub V25_KioskoRechazaPasswordErroneo()
        F1()
        Dim id As String = Socio("Mar")
        Sql("UPDATE usuarios SET password = '1234' WHERE id = @p0", id)
        Assert.False(EntrarEnKiosko(id, "9999"))
        Assert.Equal("Usuario o password incorrecto", Formularios.Kiosko_identificacion.resp.Text)
        Assert.False(EntrarEnKiosko("99999", ""))
        Formularios.Kiosko_identificacion.Hide()
    End Sub

    ' The kiosk's Reservar Maquina for a new member (password 1234), on a new machine type of one
    ' place whose machine is chosen; tipo and id are the type's and the member's.
    Private Function ReservaEnElKiosko(ByVal tipoMaquina As String, ByVal nombre As String, ByRef tipo As String, ByRef id As String) As kiosko_reserva_maquina
        F1()
        Formularios.opciones.max_sanciones.Text = "3"
        tipo = Maquina(tipoMaquina, "1")
        id = Socio(nombre)
        Sql("UPDATE usuarios SET password = '1234' WHERE id = @p0", id)
        Assert.True(EntrarEnKiosko(id, "1234"))
        Formularios.kiosko_datos_de_usuario.Button5.PerformClick()
        Dim r As kiosko_reserva_maquina = Formularios.kiosko_reserva_maquina
        Assert.True(r.Visible)
        r.Label2.Text = "0"
        r.ListBox1.SelectedIndex = r.ListBox1.FindString(tipo & " ")
        r.ListBox2.SelectedIndex = 0
        Return r
    End Function

    <Fact>
    Public Sub V25_ReservaDeMaquinaEnElKiosko()
        Dim tipo As String = "", id As String = ""
        Dim r As kiosko_reserva_maquina = ReservaEnElKiosko("Step", "Nuria", tipo, id)
        r.Button1.PerformClick()
        Assert.True(Formularios.Kiosko_operacion_realizada.Visible, r.aviso.Text)
        Assert.Equal("Nuria", Valor("SELECT nombre_cliente FROM reservas_maquinas WHERE cod_cliente = @p0 AND Tipo_maquina = @p1 AND fecha = CURDATE()", id, tipo))
        Formularios.Kiosko_operacion_realizada.Hide()
    End Sub

    ' Moved with the kiosk's hour buttons to 0:10: the check's half hour before it starts on the day
    ' before, and the machine's only place, booked at 23:50 of the same day, stays free for it.
    <Fact>
    Public Sub V25_ReservaDeMaquinaPasadaLaMedianocheEnElKiosko()
        Dim tipo As String = "", id As String = ""
        Dim r As kiosko_reserva_maquina = ReservaEnElKiosko("Banco", "Olga", tipo, id)
        Sql("INSERT INTO reservas_maquinas (maquina, fecha, hora, numero_usuarios) VALUES (@p0, CURDATE(), '23:50:00', 1)", r.cod.Text)
        Try
            While r.hora.Text <> "0" : r.Button12.PerformClick() : End While
            While r.minuto.Text <> "10" : r.Button14.PerformClick() : End While
            r.Button1.PerformClick()
            Assert.True(Formularios.Kiosko_operacion_realizada.Visible, r.aviso.Text)
            Assert.Equal(id, Valor("SELECT cod_cliente FROM reservas_maquinas WHERE maquina = @p0 AND hora = '0:10:00' AND fecha = CURDATE()", r.cod.Text))
        Finally
            Sql("DELETE FROM reservas_maquinas WHERE maquina = @p0", r.cod.Text) ' the kiosk's screen of bookings is another test's
            Formularios.Kiosko_operacion_realizada.Hide()
            r.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub V25_CodigoTemporalCompradoEnElKiosko()
        F1()
        ' Its timetable is the place of the last one in the list (hz1), as the type's form saves it.
        Sql("INSERT INTO horarios (alias) VALUES ('Horario V25')")
        Dim horario As String = Valor("SELECT COUNT(*) FROM horarios").ToString
        Sql("INSERT INTO Tipos_Codigos_de_Acceso_Temporales (descripcion, precio, tipo_limite, valor_limite, puerta, calendario_horario) VALUES ('Dia', 5, 'Dias', '1', '1', @p0)", horario)
        Dim tipo As String = Valor("SELECT MAX(id) FROM Tipos_Codigos_de_Acceso_Temporales").ToString
        EnElKiosko(Formularios.Kiosko_inicio.Button2)
        Dim c As Kiosko_Comprar_Codigo_Acceso_Temporal = Formularios.Kiosko_Comprar_Codigo_Acceso_Temporal
        Assert.True(c.Visible)
        Dim cultura = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
        Try
            c.ListBox1.SelectedIndex = c.ListBox1.FindString(tipo & " ")
            c.Button4.PerformClick()
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Dim op As String = Formularios.Kiosko_Navegador.NOP.Text
        Assert.Equal(c.el_codigo & "|" & horario, Valor("SELECT CONCAT_WS('|', codigo, calendario_horario) FROM Codigos_de_Acceso_Temporales_a_pagar_por_webs WHERE id = @p0 AND pagado = 0", op))
        ' The payment page gets the operation and the amount in cents; a paid pass would print its
        ' code ticket, which needs a printer this host lacks, so the buyer cancels here.
        Assert.Contains("IDOperacion=" & op & "&importeOperacion=500&tipo=codigo", Formularios.Kiosko_Navegador.WebBrowser1.Url)
        Assert.True(Formularios.Kiosko_Navegador.Timer2.Enabled)
        Formularios.Kiosko_Navegador.Button1.PerformClick()
        Assert.True(Formularios.Kiosko_operacion_cancelada.Visible)
        Formularios.Kiosko_operacion_cancelada.Hide()
    End Sub

    <Fact>
    Public Sub V25_IdentificacionPorHuellaEnElKiosko()
        F1()
        Dim id As String = Socio("Pilar")
        Dim plantilla As String = String.Concat(Enumerable.Repeat("A1B2C3D4E5F60789", 51)).Substring(0, 808)
        NSDK.NSDK_AddFIR(plantilla, CInt(id))
        Try
            EntrarEnKiosko("", "")
            Formularios.Kiosko_identificacion.Button2.PerformClick()
            Assert.True(Formularios.Kiosko_identificacion_huella.Visible)
            ' The finger laid on the USB reader (the fingerprint SDK stand-in's reader file).
            IO.File.WriteAllText(IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger"), plantilla)
            Formularios.Kiosko_identificacion_huella.Button1.PerformClick()
            Assert.True(Formularios.kiosko_datos_de_usuario.Visible)
            Assert.Equal("Pilar", Formularios.kiosko_datos_de_usuario.Nombre.Text)
            Formularios.kiosko_datos_de_usuario.Hide()
        Finally
            NSDK.NSDK_DelUser(CInt(id))
        End Try
    End Sub

    <Fact>
    Public Sub V25_TicketsDelTerminalSinConexionPasanAlServidor()
        Dim f As form1 = F1()
        Sql("INSERT INTO tickets_temp (n_Ticket, fecha, local, tpv, cliente, f_pago, hora, importe_total, tipo) VALUES ('7', CURDATE(), '1', '1', '5', 'Contado', '10:00:00', 9.5, 'Venta')")
        Sql("INSERT INTO l_tickets_temp (N_ticket, fecha, cod_Art, desc_Art, num_art, hora, precio_sIva, total_importe) VALUES ('7', CURDATE(), '3', 'Agua', '1', '10:00:00', 9.5, 9.5)")
        Dim siguiente As String = f.ultticket()
        Dim p As principalTermiplus = Formularios.principalTermiplus
        ' A terminal install was on its local server ("2"); on reconnecting the main server answers ("1").
        f.server2.Text = "localhost" : f.port_bd2.Text = f.port_bd.Text : f.password2.Text = f.password.Text
        p.conn.Text = "2"
        VelveNor.My.MySettings.Default.es_Term = True
        Try
            f.Conexion()
        Finally
            VelveNor.My.MySettings.Default.es_Term = False
        End Try
        Assert.Equal("Servidor Principal", p.serv_num.Text)
        Assert.Equal(9.5, CDbl(Valor("SELECT importe_total FROM tickets WHERE n_ticket = @p0", siguiente)))
        Assert.Equal("Agua", Valor("SELECT desc_Art FROM l_tickets WHERE N_ticket = @p0", siguiente))
        Assert.Equal(0, CInt(Valor("SELECT COUNT(*) FROM tickets_temp")))
    End Sub

    <Fact>
    Public Sub V25_SocioCambiaSusDatosEnElKiosko()
        F1()
        Dim id As String = Socio("Sara")
        Sql("UPDATE usuarios SET password = '1234' WHERE id = @p0", id)
        Assert.True(EntrarEnKiosko(id, "1234"))
        Dim d As kiosko_datos_de_usuario = Formularios.kiosko_datos_de_usuario
        d.Telefono.Text = "600111222"
        d.password2.Text = "5678"
        Assert.Contains(Responder(Sub() d.Button1.PerformClick()), Function(v) v.Contains("no coinciden"))
        d.password.Text = "5678"
        d.Button1.PerformClick()
        Assert.Equal("600111222", Valor("SELECT telefono FROM usuarios WHERE id = @p0", id))
        Assert.Equal("5678", Valor("SELECT password FROM usuarios WHERE id = @p0", id))
        d.Hide()
    End Sub

    ' A new install: the start puts My.Settings.maximas_sanciones in Opciones (form1.ArranqueConfiguracion.vb) and
    ' Comprobar Disponibilidad compares the member's sanctions with it.
    <Fact>
    Public Sub V17_MaquinaSeReservaConLosAjustesDeUnaInstalacionNueva()
        F1()
        Formularios.opciones.max_sanciones.Text = VelveNor.My.MySettings.Default.maximas_sanciones
        Dim tipo As String = Maquina("Cinta", "1")
        Dim id As String = Socio("Nieves")
        ReservarMaquina(tipo, "Nieves", "2358", "1")
        Try
            Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM reservas_maquinas WHERE cod_cliente = @p0", id)))
        Finally
            Sql("DELETE FROM reservas_maquinas WHERE cod_cliente = @p0", id) ' the kiosk's screen of bookings is another test's
        End Try
    End Sub
End Class
