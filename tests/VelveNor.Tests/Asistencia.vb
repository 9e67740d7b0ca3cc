' V7 terminals, V10 attendance, V11 access listing: run from form1's menus on the test database.
Public Class Asistencia
    Inherits Prueba
    ' Employee 901 "Ana Ruiz" with no clock-ins, incidences, accesses or events; staff member g4,
    ' with every permission, logged in.
    Private Function Empleado() As String
        Sql("DELETE FROM camareros WHERE usuario = 'g4'")
        Sql("INSERT INTO camareros(usuario, nombre, apellidos, activo, encargado, gestion, password, filename, usuarios, configuracion, vendedores, departamentos, fichajes, incidencias, accesos, horarios, codigos, familias, ofertas, reservas, ventas, locales, configuracion_tpv) VALUES('g4', 'G', 'Cuatro', '1', '1', '1', '', '', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)")
        F1().MenuStrip1.Enabled = True ' as the end of the start leaves it (form1.ArranqueConfiguracion.vb:417)
        If F1().KBIOMAXctl1 Is Nothing Then F1().KBIOMAXctl1 = New KNet.BioNet ' as the start makes it (form1.ArranqueConfiguracion.vb:28)
        F1().identificacion_usuario("g4")
        For Each t As String In {"fichajes", "incidencias", "accesos", "eventos_especiales", "monitorizacion", "monitorizacion_ent"}
            Sql("DELETE FROM " & t & " WHERE codusuario = 901")
        Next
        Sql("DELETE FROM usuarios WHERE id = 901")
        Sql("INSERT INTO usuarios(id, nombre, apellidos, horario, activo, df, departamento, seccion) VALUES(901, 'Ana', 'Ruiz', 0, 1, '', '0', '0')")
        Return "901 - Ana Ruiz"
    End Function

    Private Sub Fichaje(ByVal fecha As String, ByVal hora As String, ByVal es As String)
        Sql("INSERT INTO fichajes(codusuario, usuario, fecha, hora, ES) VALUES(901, 'Ana Ruiz', @p0, @p1, @p2)", fecha, hora, es)
    End Sub

    Private Shared Function Filas(ByVal g As DataGridView) As Integer
        Return CType(g.DataSource, DataView).Count
    End Function

    <Fact>
    Public Sub V10_ListadoDeFichajesPorUsuarioYFechas()
        Dim usu As String = Empleado()
        Fichaje("2024-03-05", "09:00:00", "Entrada")
        Fichaje("2024-03-05", "17:00:00", "Salida")
        Fichaje("2024-04-02", "09:00:00", "Entrada")
        Dim n As Integer = -1
        Responder(Sub() F1().ListadoDeFichajesToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As listfich = Formularios.listfich
                      f.usuarioslistados.SelectedItem = usu
                      f.fechalistados1.Text = "2024-03-01"
                      f.fechalistados2.Text = "2024-03-31"
                      f.Button1.PerformClick()
                      n = Filas(f.DataGrid4)
                  End Sub)
        Assert.Equal(2, n)
    End Sub

    <Fact>
    Public Sub V10_FichajesTotalesSumanLasHorasDeCadaPar()
        Empleado()
        Fichaje("2024-03-05", "09:00:00", "Entrada")
        Fichaje("2024-03-05", "13:30:00", "Salida")
        Fichaje("2024-03-06", "08:00:00", "Entrada")
        Fichaje("2024-03-06", "12:15:00", "Salida")
        Responder(Sub() F1().ListadoDeFichajesTotalesToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As fichtotal = Formularios.fichtotal
                      f.fechalistadosemp1.Text = "2024-03-01"
                      f.fechalistadosemp2.Text = "2024-03-31"
                      f.Button1.PerformClick()
                  End Sub)
        Assert.Equal("08:45:00", Valor("SELECT Horas_Trabajadas FROM temporal_total WHERE codusuario = '901'"))
    End Sub

    ' The totals pair each exit with the entry before it in time, whatever order the rows were
    ' stored in (here the exit first, as a manual entry may be), with hora as the terminals store it.
    <Fact>
    Public Sub V10_FichajesTotalesEmparejanPorLaHora()
        Empleado()
        Fichaje("2024-03-05", "17:30:00", "Salida")
        Fichaje("2024-03-05", "9:00:00", "Entrada")
        Responder(Sub() F1().ListadoDeFichajesTotalesToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Formularios.fichtotal.fechalistadosemp1.Text = "2024-03-01"
                      Formularios.fichtotal.fechalistadosemp2.Text = "2024-03-31"
                      Formularios.fichtotal.Button1.PerformClick()
                  End Sub)
        Assert.Equal("08:30:00", Valor("SELECT Horas_Trabajadas FROM temporal_total WHERE codusuario = '901'"))
    End Sub

    <Fact>
    Public Sub V10_FichajesEmparejados()
        Dim usu As String = Empleado()
        Fichaje("2024-03-05", "09:00:00", "Entrada")
        Fichaje("2024-03-05", "17:00:00", "Salida")
        Responder(Sub() F1().ListadoDeFichajesEmparejadosToolStripMenuItem1.PerformClick(),
                  Sub(dlg)
                      Dim f As fichemp = Formularios.fichemp
                      f.usuariosempa.SelectedItem = usu
                      f.fechalistadosemp1.Value = New Date(2024, 3, 1)
                      f.fechalistadosemp2.Value = New Date(2024, 3, 31)
                      f.Button1.PerformClick()
                  End Sub)
        Assert.Equal("8:00:00", Valor("SELECT Horas_Trabajadas FROM temporal WHERE Codusuario = '901'"))
        Assert.Equal("08:00:00", Valor("SELECT Total_Horas_Trabajadas FROM temporal WHERE Usuario LIKE '%Total%'"))
    End Sub

    ' The member's own clock-ins (Usuarios > Modificar, Fichajes tab) pair each exit with the entry
    ' before it in time, whatever order the rows were stored in (here the entry was stored after
    ' the exit, as a manual one may be), with hora as the terminals store it ("9:00:00").
    <Fact>
    Public Sub V10_FichajesDelUsuarioSeEmparejanPorLaHora()
        Empleado()
        Fichaje("2024-03-05", "17:30:00", "Salida")
        Fichaje("2024-03-05", "9:00:00", "Entrada")
        Sql("UPDATE usuarios SET fechaalta = '2024-01-01', fecha_limite = '2030-12-31' WHERE id = 901") ' the member's sheet shows them
        EnLaFichaDelSocio("Ruiz", "Ana", Sub(l)
                                             l.TabControl1.SelectedTab = l.TabPage5
                                             l.fechalistadosemp1.Text = "2024-03-01"
                                             l.fechalistadosemp2.Text = "2024-03-31"
                                             l.Button18.PerformClick()
                                         End Sub)
        Assert.Equal("8:30:00", Valor("SELECT GROUP_CONCAT(Horas_Trabajadas) FROM temporal WHERE codusuario = '901'"))
    End Sub

    <Fact>
    Public Sub V10_FichajeEIncidenciaManuales()
        Dim usu As String = Empleado()
        Sql("UPDATE tipos_incidencia SET descripcion = IF(ID = 2, 'Medico', '')")
        Contestar(Of fich_man)(Sub() F1().FichajesEIncidenciasManualesToolStripMenuItem.PerformClick(),
                  Sub(f)
                      f.usuarioslistados.SelectedItem = usu
                      f.fechalistados3.Value = New Date(2024, 3, 5)
                      f.hora.Value = New Date(2024, 3, 5, 9, 0, 0)
                      f.Button1.PerformClick()
                      f.linci.SelectedIndex = 3 ' "3 - ", a type with no name: refused
                      f.Button3.PerformClick()
                      f.linci.SelectedIndex = 2
                      f.Button3.PerformClick()
                      f.hora.Value = New Date(2024, 3, 5, 10, 30, 0)
                      f.Button4.PerformClick()
                  End Sub)
        Assert.Equal("Entrada M 09:00:00", Valor("SELECT CONCAT(ES, ' ', tipo, ' ', hora) FROM fichajes WHERE codusuario = 901"))
        Assert.Equal("d", Valor("SELECT DF FROM usuarios WHERE id = 901")) ' in, as after an entry at a terminal
        Assert.Equal("2 Medico Finalizada 09:00:00 10:30:00", Valor("SELECT GROUP_CONCAT(CONCAT(incidencia, ' ', Nombre_incidencia, ' ', estado, ' ', hora_inicio, ' ', hora_final)) FROM incidencias WHERE codusuario = 901"))
    End Sub

    <Fact>
    Public Sub V10_TiposDeIncidenciaSeLeenYSeGuardan()
        F1()
        Sql("UPDATE tipos_incidencia SET descripcion = CONCAT('Tipo ', id)")
        Responder(Sub() F1().TiposDeIncidenciasToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As tipoinici = Formularios.tipoinici
                      f.t3.Text = "Medico"
                      f.Button1.PerformClick()
                  End Sub)
        Assert.Equal("Tipo 1|Medico|Tipo 9", Valor("SELECT CONCAT_WS('|', (SELECT descripcion FROM tipos_incidencia WHERE id = 1), (SELECT descripcion FROM tipos_incidencia WHERE id = 3), (SELECT descripcion FROM tipos_incidencia WHERE id = 9))"))
    End Sub

    <Fact>
    Public Sub V10_ListadoDeIncidenciasDeUnEmpleado()
        Dim usu As String = Empleado()
        Sql("INSERT INTO incidencias(codusuario, usuario, fecha, hora_inicio, Fecha_Final, hora_final, incidencia, estado) VALUES(901, 'Ana Ruiz', '2024-03-05', '09:00:00', '2024-03-05', '10:30:00', '2', 'Finalizada')")
        Dim n As Integer = -1
        Responder(Sub() F1().ListadoDeIncidenciasToolStripMenuItem1.PerformClick(),
                  Sub(dlg)
                      Dim f As Listadoinci = Formularios.Listadoinci
                      f.usuariosempa.SelectedItem = usu
                      f.fechalistadosemp1.Value = New Date(2024, 3, 1)
                      f.fechalistadosemp2.Value = New Date(2024, 3, 31)
                      f.Button1.PerformClick()
                      n = Filas(f.DataGrid4)
                  End Sub)
        Assert.Equal(1, n)
    End Sub

    <Fact>
    Public Sub V10_IncidenciasTotales()
        Empleado()
        Sql("INSERT INTO incidencias(codusuario, usuario, fecha, hora_inicio, Fecha_Final, hora_final, incidencia, estado) VALUES(901, 'Ana Ruiz', '2024-03-05', '09:00:00', '2024-03-05', '10:30:00', '2', 'Finalizada')")
        Sql("INSERT INTO incidencias(codusuario, usuario, fecha, hora_inicio, Fecha_Final, hora_final, incidencia, estado) VALUES(901, 'Ana Ruiz', '2024-03-06', '12:00:00', '2024-03-06', '12:20:00', '2', 'Finalizada')")
        Dim n As Integer = -1
        Responder(Sub() F1().ListadoDeIncidenciasTotalesToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As inctotsl = Formularios.inctotsl
                      f.fechalistadosemp1.Value = New Date(2024, 3, 1)
                      f.fechalistadosemp2.Value = New Date(2024, 3, 31)
                      f.Button1.PerformClick()
                      n = Filas(f.DataGrid4)
                  End Sub)
        Assert.True(n >= 1)
    End Sub

    <Fact>
    Public Sub V10_EmpleadosEnIncidencia()
        Empleado()
        Sql("UPDATE tipos_incidencia SET descripcion = 'Medico' WHERE id = 2")
        Sql("INSERT INTO incidencias(codusuario, usuario, fecha, hora_inicio, incidencia, estado) VALUES(901, 'Ana Ruiz', CURDATE(), '09:00:00', '2', 'Iniciada')")
        Dim vistos As String = ""
        Responder(Sub() F1().EmpleadosEnIncidenciaActualementeToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      ' As shown: no window manager under Xvfb, so no activation.
                      vistos = String.Join("|", Formularios.empleinci.ListBox1.Items.Cast(Of Object))
                  End Sub)
        Assert.Equal("Ana Ruiz" & vbTab & "Medico", vistos)
    End Sub

    <Fact>
    Public Sub V10_ListadoDeEventosEspeciales()
        Dim usu As String = Empleado()
        Sql("INSERT INTO eventos_especiales(lafecha, codusuario, fecha, ID_USUARIO, USUARIO, EVENTO) VALUES('2024-03-05', '901', '2024-03-05', '901', 'Ana Ruiz', 'Salida tarde')")
        Dim n As Integer = -1
        Responder(Sub() F1().ListadoDeEventosEspecialesToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As Listado_Eventos_especiales = Formularios.Listado_Eventos_especiales
                      f.usuarioslistados.SelectedItem = usu
                      f.fechalistados1.Text = "2024-03-01"
                      f.fechalistados2.Text = "2024-03-31"
                      f.Button1.PerformClick()
                      n = Filas(f.DataGrid4)
                  End Sub)
        Assert.Equal(1, n)
    End Sub

    <Fact>
    Public Sub V10_EmpleadosTrabajandoMuestraLasSalidasTardias()
        Empleado()
        Sql("INSERT INTO monitorizacion(codusuario, retraso, usuario, fecha, hora) VALUES('901', '25', 'Ana Ruiz', CURDATE(), '17:00')")
        Dim n As Integer = -1
        Responder(Sub() F1().EmpleadosTrabajandoActualmenteToolStripMenuItem1.PerformClick(),
                  Sub(dlg) n = Filas(Formularios.Monitorizazion_de_Empleados.DataGrid4))
        Assert.Equal(1, n)
    End Sub

    <Fact>
    Public Sub V11_ListadoDeAccesos()
        Dim usu As String = Empleado()
        Sql("INSERT INTO accesos(codusuario, usuario, fecha, hora, puerta, resultado) VALUES('901', 'Ana Ruiz', '2024-03-05', '09:00:00', '1', 'Permitido')")
        Sql("INSERT INTO accesos(codusuario, usuario, fecha, hora, puerta, resultado) VALUES('901', 'Ana Ruiz', '2024-04-05', '09:00:00', '1', 'Permitido')")
        Dim n As Integer = -1
        Responder(Sub() F1().ListadoDeAccesosToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As listacc = Formularios.listacc
                      f.usuarioslistados.SelectedItem = usu
                      f.fechalistados1.Value = New Date(2024, 3, 1)
                      f.fechalistados2.Value = New Date(2024, 3, 31)
                      f.Button1.PerformClick()
                      n = Filas(f.DataGrid4)
                  End Sub)
        Assert.Equal(1, n)
    End Sub

    <Fact>
    Public Sub V7_AltaYModificacionDeTerminal()
        Empleado()
        Sql("UPDATE confiterminales SET descripcion = '', ip = '', mac = '', tipo = '', puerto = '', RSSI = '', ID_T_web_lin = '', tarjmaspass = ''")
        Dim cargado As String = ""
        Responder(Sub() F1().TerminalBiometricoToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As confiterminal = Formularios.confiterminal
                      f.coddepartamento.Text = ""
                      f.descdepartamento.Text = "Puerta principal"
                      f.TextBox1.Text = "127.0.0.1"
                      f.puerto.Text = "1001"
                      f.ComboBox1.SelectedIndex = 0
                      f.Button3.PerformClick()
                      ' A click on the first terminal of the list loads it for editing.
                      Pulsar(f.DataGrid2, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                      cargado = f.coddepartamenton.Text & " " & f.TextBox2.Text
                      f.descdepartamenton.Text = "Puerta norte"
                      f.puerto_m.Text = "1002"
                      f.guardep.PerformClick()
                  End Sub)
        Assert.Equal("1 127.0.0.1", cargado)
        Assert.Equal("Puerta norte 127.0.0.1 1002", Valor("SELECT CONCAT(descripcion, ' ', ip, ' ', puerto) FROM confiterminales WHERE id = 1"))
    End Sub

    <Fact>
    Public Sub V7_TipoDeTerminalSeGuarda()
        Empleado()
        Responder(Sub() F1().TerminalBiometricoToolStripMenuItem.PerformClick(),
                  Sub(dlg) Responder(Sub() Formularios.confiterminal.Button1.PerformClick(),
                                     Sub(d2)
                                         Formularios.tipo_term.ComboBox3.SelectedIndex = 1
                                         Responder(Sub() Formularios.tipo_term.Button1.PerformClick())
                                     End Sub))
        Assert.Equal("1", Valor("SELECT valor FROM configuracion WHERE id = 29"))
    End Sub

    <Fact>
    Public Sub V7_ParametrosDePuertasSeLeenYSeGuardan()
        Empleado()
        Sql("UPDATE configuracion SET valor = '7' WHERE id = 5")
        Sql("UPDATE configuracion SET valor = '3' WHERE id = 23")
        Dim leido As String = ""
        Responder(Sub() F1().ParametrosToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim f As parametros = Formularios.parametros
                      leido = f.TextBox1.Text
                      f.TextBox2.Text = "9"
                      Responder(Sub() f.Button1.PerformClick())
                  End Sub)
        Formularios.parametros.Dispose() ' else Mono's finalizer fails on it when the tests end
        Assert.Equal("7", leido)
        Assert.Equal("7|9", Valor("SELECT CONCAT((SELECT valor FROM configuracion WHERE id = 5), '|', (SELECT valor FROM configuracion WHERE id = 23))"))
    End Sub

    ' What parametros saved for door 2 is back after a restart: the start reads it again.
    <Fact>
    Public Sub V7_LaPuerta2VuelveConSuReleYSusSegundosAlArrancar()
        Empleado()
        Responder(Sub() F1().ParametrosToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Formularios.parametros.ComboBox6.SelectedIndex = 3
                      Formularios.parametros.TextBox2.Text = "4"
                      Responder(Sub() Formularios.parametros.Button1.PerformClick())
                  End Sub)
        Formularios.parametros.Dispose()
        F1().rp2.Text = "" : F1().segaper2.Text = ""
        F1().recuperar_configuracion_terminales()
        Formularios.parametros.Dispose()
        Assert.Equal("3 4", F1().rp2.Text & " " & F1().segaper2.Text)
    End Sub

    <Fact>
    Public Sub V7_MensajeAlTerminal()
        F1()
        Dim ruta As String = "c:\infobspr2\Mensaje.txt"
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ruta)) ' the program's data folder
        Responder(Sub() F1().EnviarMensajeAlTerminalToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      dlg.Controls.OfType(Of TextBox).First().Text = "Cerrado a las 20h"
                      dlg.AcceptButton.PerformClick()
                  End Sub)
        Assert.Equal("Cerrado a las 20h", IO.File.ReadAllText(ruta))
    End Sub

    ' Late exit: an employee still in (df "d") past the end of today's shift plus the tolerance
    ' goes to the monitoring list the program's Timer26 rebuilds; one whose shift ends later doesn't.
    <Fact>
    Public Sub V10_SalidaTardiaSeDetectaPasadaLaTolerancia()
        Empleado()
        Dim dias As String() = {"l", "m", "x", "j", "v", "s", "d"}
        Dim cols As String = String.Join(", ", dias.Select(Function(d) d & "he1, " & d & "hs1, " & d & "he2, " & d & "hs2, " & d & "l"))
        Dim turno As String = String.Join(", ", dias.Select(Function(d) "'00:00', @p0, '00:00', '00:00', '1'"))
        ' Numbered as the program numbers them (one after the other): code types keep a timetable's place in the list.
        Sql("INSERT INTO horarios(" & cols & ") VALUES(" & turno & ")", "00:01")
        Sql("UPDATE usuarios SET df = 'd', horario = (SELECT MAX(id) FROM horarios) WHERE id = 901")
        Sql("INSERT INTO horarios(" & cols & ") VALUES(" & turno & ")", "23:59")
        Sql("INSERT INTO usuarios(id, nombre, apellidos, horario, activo, df) VALUES(902, 'Luis', 'Gil', (SELECT MAX(id) FROM horarios), 1, 'd') ON DUPLICATE KEY UPDATE horario = VALUES(horario), df = 'd'")
        Dim cultura = Thread.CurrentThread.CurrentCulture
        Dim calendario As Boolean = VelveNor.My.MySettings.Default.Usar_calendario
        Try
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            VelveNor.My.MySettings.Default.Usar_calendario = False
            Formularios.Configuracion.TextBox1.Text = "0"
            Formularios.Configuracion.TextBox5.Text = "-1"
            Formularios.Configuracion.TextBox6.Text = "-1"
            F1().monitorizar_salidas()
        Finally
            Thread.CurrentThread.CurrentCulture = cultura
            VelveNor.My.MySettings.Default.Usar_calendario = calendario
            Sql("DELETE FROM usuarios WHERE id = 902")
        End Try
        Assert.Equal("901", String.Join(",", Valor("SELECT GROUP_CONCAT(codusuario) FROM monitorizacion")))
    End Sub

    ' Alarm 1 of a late exit (as Timer26's check fires it), set to clock out: a "Salida", and the
    ' employee is out (f), as after an exit at a terminal.
    <Fact>
    Public Sub V10_AlarmaDeSalidaTardiaFichaLaSalida()
        Empleado()
        Sql("UPDATE usuarios SET df = 'd' WHERE id = 901")
        VelveNor.My.MySettings.Default.monitorizar_Salidas_alarma1_op_fichar_sal = "1"
        F1().accion_alarma_1("901", "Ana Ruiz", "17:00", "30")
        Assert.Equal("Salida f", Valor("SELECT CONCAT(f.ES, ' ', u.DF) FROM fichajes f JOIN usuarios u ON u.id = f.codusuario WHERE f.codusuario = 901"))
    End Sub
End Class
