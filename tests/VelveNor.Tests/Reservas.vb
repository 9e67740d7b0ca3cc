' V16 room bookings, V17 machines and their bookings, V18 courses and passes, V25 kiosk.
Public Class ReservasYKiosko

    ' A member the booking tests choose; returns the id.
    Private Function Socio(ByVal nombre As String) As String
        Sql("INSERT INTO usuarios (nombre, apellidos, activo) VALUES (@p0, 'Prueba', 1)", nombre)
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

    <Fact>
    Public Sub V17_HuecoDeMaquinaLlenoNoSeReservaDosVeces()
        F1()
        Formularios.opciones.max_sanciones.Text = "3"
        Dim tipo As String = Maquina("Bici", "1")
        Socio("Elena")
        Socio("Jaime")
        ReservarMaquina(tipo, "Elena", "2300", "1")
        Assert.Contains("Pruebe con otra hora", ReservarMaquina(tipo, "Jaime", "2310", "1"))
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
End Class
