' Dialogs under Mono, as the start watches them (resolucion.Vigilar_dialogos).
Public Class Dialogos
    Inherits Prueba

    ' A one-shot timer: accion runs after ms, in the message loop that is running then.
    Private Sub Luego(ByVal ms As Integer, ByVal accion As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = ms}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               accion()
                           End Sub
        t.Start()
    End Sub

    ' A timer of its own for a step: accion runs once cond holds, in the message loop running then.
    Private Sub Cuando(ByVal cond As Func(Of Boolean), ByVal accion As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Not cond() Then Exit Sub
                               t.Stop()
                               accion()
                           End Sub
        t.Start()
    End Sub

    ' Lets the program's timers (the watch's too) run until cond holds, at most 5 s.
    Private Function Esperar(ByVal cond As Func(Of Boolean)) As Boolean
        Dim fin As Date = Now.AddSeconds(5)
        While Not cond() AndAlso Now < fin
            Application.DoEvents()
            Thread.Sleep(20)
        End While
        Return cond()
    End Function

    ' V4/V18: Añadir → Apuntarle a Curso o Abono → the course dialog's Cancelar: altausuario hides itself
    ' while the course dialog left it disabled; Añadir and Modificar open their windows again after it.
    <Fact>
    Public Sub V4_AltaTrasElDialogoDeCursoDejaAbrirAñadirYModificar()
        F1()
        resolucion.Vigilar_dialogos()
        Sql("INSERT INTO departamentos (id, descripcion) VALUES (1, 'Sala') ON DUPLICATE KEY UPDATE descripcion = 'Sala'")
        Sql("INSERT INTO secciones (id, seccion, ndepartamento) VALUES (1, 'Musculacion', '1') ON DUPLICATE KEY UPDATE seccion = 'Musculacion', ndepartamento = '1'")
        Sql("INSERT INTO listado_calendarios (nombre_Calendario, codigo_calendario, ANO) VALUES ('Invierno', '0007', @p0)", CStr(Now.Year))
        VelveNor.My.MySettings.Default.Usar_calendario = True
        Dim u = Formularios.Usuarios, a = Formularios.altausuario, c = Formularios.Apuntar_usuario_acurso, l = Formularios.listusu
        Dim paso As Integer = 0, fallo As Boolean, vistos As New List(Of String)
        Dim Pulsa = Sub(b As ToolStripItem)
                        Try
                            b.PerformClick()
                        Catch ex As InvalidOperationException
                            vistos.Add(ex.Message)
                            fallo = True
                        End Try
                    End Sub
        Cuando(Function() paso = 0 AndAlso u.Visible, Sub()
                                                           paso = 1
                                                           Pulsa(u.Añadir)
                                                       End Sub)
        Cuando(Function() paso = 1 AndAlso a.Visible, Sub()
                                                           paso = 2
                                                           a.nombrealta.Text = "Lola V4"
                                                           a.departamentoALTA.SelectedIndex = 1
                                                           a.seccionalta.SelectedIndex = 1
                                                           a.calendario.SelectedItem = "Invierno"
                                                           a.fecha_hasta.Text = "2030-12-31"
                                                           ' The course dialog's Cancelar; the saved member's message is closed.
                                                           Responder(Sub() a.Button4.PerformClick(), Sub(d)
                                                                                                         If d Is c Then c.Button2.PerformClick()
                                                                                                     End Sub)
                                                       End Sub)
        Cuando(Function() paso = 2 AndAlso Not a.Visible, Sub()
                                                               paso = 3
                                                               ' A user's next click, not within the watch's 100 ms.
                                                               Luego(500, Sub() Pulsa(u.Añadir))
                                                           End Sub)
        Cuando(Function() paso = 3 AndAlso a.Visible, Sub()
                                                           paso = 4
                                                           vistos.Add("altausuario " & a.Enabled)
                                                           a.Button3.PerformClick()
                                                       End Sub)
        Cuando(Function() paso = 4 AndAlso Not a.Visible, Sub()
                                                               paso = 5
                                                               u.a_modificar = Valor("SELECT id FROM usuarios WHERE nombre = 'Lola V4'").ToString
                                                               Pulsa(u.Modificar)
                                                           End Sub)
        Cuando(Function() paso = 5 AndAlso l.Visible AndAlso Not l.Timer1.Enabled, Sub()
                                                           paso = 6
                                                           vistos.Add("listusu " & l.Enabled)
                                                           l.Hide()
                                                       End Sub)
        Cuando(Function() paso = 6 AndAlso Not l.Visible, Sub() u.Hide())
        Cuando(Function() fallo, Sub() u.Hide())
        F1.AltaUsuariosToolStripMenuItem.PerformClick()
        Assert.Equal({"altausuario True", "listusu True"}, vistos)
    End Sub

    ' V27: Ayuda > Ver ventana eventos inicio shows the start window, which closes itself as at the start.
    <Fact>
    Public Sub V27_VentanaEventosInicioSeCierraSola()
        F1.VerVentanaEventosInicioToolStripMenuItem.PerformClick()
        Assert.True(Formularios.inicio.Visible)
        Assert.True(Esperar(Function() Not Formularios.inicio.Visible), "inicio still shown")
    End Sub

    ' V1: Salir (registro) and closing the main window run salir before End: it takes the tray icon
    ' away, which Mono's finalizer otherwise removes at the End from a thread that waits for good.
    <Fact>
    Public Sub V1_SalirQuitaElIconoDeLaBandeja()
        Dim f = F1()
        Assert.True(f.NotifyIcon1.Visible)
        Try
            f.salir()
            Assert.False(f.NotifyIcon1.Visible)
        Finally
            f.NotifyIcon1.Visible = True
        End Try
    End Sub

    <Fact>
    Public Sub V14_PosfamOcultoDevuelveNuevaFamilia()
        F1()
        resolucion.Vigilar_dialogos()
        Dim a = Formularios.altafamilia, vistos As New List(Of String)
        ' Nueva Familia (ShowDialog) → its page box opens Posfam (ShowDialog) → Posfam's Aceptar hides it.
        Luego(500, Sub()
                       Pulsar(a.pag)
                       vistos.Add("Posfam devuelto")
                   End Sub)
        Luego(1000, Sub()
                        Formularios.Posfam.pag.Text = "3"
                        Formularios.Posfam.Button1.PerformClick()
                    End Sub)
        ' Nueva Familia takes input again: its Cancelar hides it.
        Luego(1500, Sub()
                        vistos.Add("Nueva Familia " & a.Enabled)
                        a.Button3.PerformClick()
                    End Sub)
        Luego(3000, Sub() a.Hide())
        a.ShowDialog()
        vistos.Add("Nueva Familia devuelta")
        Assert.Equal({"Posfam devuelto", "Nueva Familia True", "Nueva Familia devuelta"}, vistos)
        Assert.Equal("3", a.pag.Text)
    End Sub
End Class
