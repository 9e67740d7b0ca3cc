' V5, V8, V9, V28: access control at the terminals, through the stand-in terminal (stubs/Terminal):
' a card, key or finger is presented on its control port (UDP 5599) and reaches form1's KBIOMAXctlN
' handlers; what the program sends back (relay pulses, display lines) is read from its console.
Public Class Terminales
    Inherits Prueba
    Implements IClassFixture(Of Terminales.Terminal)

    ''' <summary>The stand-in terminal, started once for the tests of this class.</summary>
    Public Class Terminal
        Implements IDisposable
        Public ReadOnly Proceso As Process
        Public ReadOnly Lineas As New List(Of String)

        Public Sub New()
            Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Programa).Assembly.Location)
            Proceso = Process.Start(New ProcessStartInfo("mono", "Terminal.exe --stdin") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True})
            AddHandler Proceso.OutputDataReceived, Sub(s, e)
                                                       SyncLock Lineas
                                                           Lineas.Add(e.Data)
                                                       End SyncLock
                                                   End Sub
            Proceso.BeginOutputReadLine()
            Thread.Sleep(1500)
            ' As the start does: the configured terminals are opened, 1, 4 and 9 on their own ports.
            Restablecer()
            Sql("UPDATE confiterminales SET descripcion = CONCAT('Puerta ', id), ip = '127.0.0.1', tipo = '', puerto = '' WHERE id IN (1, 4, 9)")
            F1().KBIOMAXctl1.ClosePort() : F1().KBIOMAXctl4.ClosePort() : F1().KBIOMAXctl9.ClosePort()
            F1().recuperar_confiterminales()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Not Proceso.HasExited Then Proceso.Kill()
        End Sub
    End Class

    Private ReadOnly m_oT As Terminal
    Private ReadOnly f As form1

    Public Sub New(ByVal oT As Terminal)
        m_oT = oT
        f = F1()
        ' What the start reads from CONFIGURACION 27, 12, 16, 5 (form1.ArranqueConfiguracion.vb): access mode, door 1 on terminal 1, relay 1, 3 s.
        f.tipo = "Fichaje"
        f.tt1.Text = "1" : f.ipp1.Text = "1" : f.rp1.Text = "1" : f.segaper.Text = "3"
        f.tt9.Text = "1" : f.ipp9.Text = "9" : f.rp9.Text = "2" : f.segaper9.Text = "2"
        Sql("DELETE FROM usuarios") : Sql("DELETE FROM accesos") : Sql("DELETE FROM fichajes")
        Horario("'00:00:01', '23:59:59'")
        Socio(1, "1234567890")
        SyncLock m_oT.Lineas
            m_oT.Lineas.Clear()
        End SyncLock
    End Sub

    ''' <summary>Schedule 1: every day a working day, first window sVentana1 (he1, hs1), second window closed.</summary>
    Private Sub Horario(ByVal sVentana1 As String)
        Sql("DELETE FROM horarios")
        Sql("INSERT INTO horarios (id, " & String.Join(", ", "lmxjvsd".Select(Function(d) d & "he1, " & d & "hs1, " & d & "he2, " & d & "hs2, " & d & "l")) & ") VALUES (1, " &
            String.Join(", ", Enumerable.Repeat(sVentana1 & ", '00:00:00', '00:00:00', 1", 7)) & ")")
    End Sub

    ''' <summary>An active member with card sTarjeta, allowed on every door with schedule 1.</summary>
    Private Sub Socio(ByVal id As Integer, ByVal sTarjeta As String)
        Sql("INSERT INTO usuarios (id, nombre, apellidos, tarjeta, activo, fecha_limite, password, horario, az1, hz1, az9, hz9, APBDF) VALUES (@p0, 'Juan', 'Prueba', @p1, 1, @p2, '1111', 1, 1, 1, 1, 1, 'F')",
            id, sTarjeta, Now.Date.AddDays(30))
    End Sub

    ''' <summary>A line typed on the stand-in terminal's control port.</summary>
    Private Sub Presentar(ByVal sLinea As String)
        Using u As New Net.Sockets.UdpClient
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(sLinea)
            u.Send(b, b.Length, "127.0.0.1", 5599)
        End Using
    End Sub

    ''' <summary>Pumps the program's messages until bHecho or 12 s; returns the terminal's output so far.</summary>
    Private Function Esperar(ByVal bHecho As Func(Of String, Boolean)) As String
        Dim dFin As Date = Now.AddSeconds(12), sSalida As String = ""
        Do
            Application.DoEvents()
            Thread.Sleep(20)
            SyncLock m_oT.Lineas
                sSalida = String.Join(vbLf, m_oT.Lineas)
            End SyncLock
        Loop Until bHecho(sSalida) OrElse Now > dFin
        Return sSalida
    End Function

    <Fact>
    Public Sub V8_TarjetaEnElTerminal1AbreLaPuertaYAnotaElAcceso()
        Presentar("card 1 $1234567890")
        Dim s As String = Esperar(Function(x) x.Contains("RELAY") AndAlso x.Contains("DISPLAY"))
        Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
        Assert.Contains("Juan Prueba", s)
        Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
    End Sub

    ''' <summary>Member 1's finger sPlantilla put in the search base, as enrolment leaves it; returns a file holding
    ''' the finger as a reader gives it: sLeida, or the same template.</summary>
    Private Function Dedo(ByVal sPlantilla As String, Optional ByVal sLeida As String = Nothing) As String
        NSDK.NSDK_AddFIR(sPlantilla, 1)
        Dim sFichero As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(sFichero, If(sLeida, sPlantilla))
        Return sFichero
    End Function

    ''' <summary>Waits until terminal N is back at its rest screen after sTras and the terminals have been quiet
    ''' for a second (the same round redraws the others), so that no such screen falls into the next case.</summary>
    Private Sub Reposo(ByVal N As Integer, ByVal sTras As String)
        Esperar(Function(x) x.Contains(sTras) AndAlso x.Substring(x.IndexOf(sTras)).Contains("|Puerta " & N))
        Dim iLargo As Integer = -1, dCambio As Date = Now
        Esperar(Function(x)
                    If x.Length <> iLargo Then iLargo = x.Length : dCambio = Now
                    Return Now > dCambio.AddSeconds(1)
                End Function)
    End Sub

    ''' <summary>Presents a card at terminal N and returns what the terminals printed once N's display was written.</summary>
    Private Function Tarjeta(ByVal N As Integer, ByVal sTrack As String) As String
        Presentar("card " & N & " " & sTrack)
        Return Esperar(Function(x) x.Contains("[T" & N & "] DISPLAY"))
    End Function

    <Fact>
    Public Sub V8_TarjetaEnElTerminal9LlegaASuManejadorYAnotaElAcceso()
        Dim s As String = Tarjeta(9, "$1234567890")
        Assert.Contains("[T9] RELAY 1 pulse 2.0 s", s)
        Assert.Contains("Apertura Concedida, ", s)
        Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
    End Sub

    <Fact>
    Public Sub TarjetaDesconocidaNoAbreYLoDiceEnElDisplay()
        Dim s As String = Tarjeta(1, "$9999999999")
        Assert.DoesNotContain("RELAY", s)
        Assert.Contains("USUARIO DESCONOCIDO", s)
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM accesos")))
    End Sub

    ' Web link (Syltek) on door 1: the service answers other cards with an empty body and the member's
    ' card with "1"; after two empty answers the member's card still gets its answer and opens the door.
    <Fact>
    Public Sub EnlaceWebTrasDosRespuestasVaciasAbreAlSocio()
        Dim oServicio As Net.HttpListener = EnlaceWeb(Function(q) If(q("cardCode") = "1234567890", "1", ""))
        Try
            For Each sOtra As String In {"$9999999991", "$9999999992"}
                Tarjeta(1, sOtra)
                SyncLock m_oT.Lineas
                    m_oT.Lineas.Clear()
                End SyncLock
            Next
            Assert.Contains("[T1] RELAY 0 pulse 3.0 s", Tarjeta(1, "$1234567890"))
        Finally
            FinEnlaceWeb(oServicio)
        End Try
    End Sub

    ''' <summary>A stand-in for the web link's service (Syltek) on 127.0.0.1:5598, with the link turned on: each query gets
    ''' the body sRespuesta(its query string). FinEnlaceWeb turns it off again.</summary>
    Private Function EnlaceWeb(ByVal sRespuesta As Func(Of Collections.Specialized.NameValueCollection, String)) As Net.HttpListener
        Dim oServicio As New Net.HttpListener
        oServicio.Prefixes.Add("http://127.0.0.1:5598/")
        oServicio.Start()
        Dim oHilo As New Thread(Sub()
                                    Try
                                        Do
                                            Dim c As Net.HttpListenerContext = oServicio.GetContext()
                                            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(sRespuesta(c.Request.QueryString))
                                            c.Response.ContentLength64 = b.Length
                                            c.Response.OutputStream.Write(b, 0, b.Length)
                                            c.Response.Close()
                                        Loop
                                    Catch ex As Exception
                                    End Try
                                End Sub) With {.IsBackground = True}
        oHilo.Start()
        With VelveNor.My.MySettings.Default
            .sist_web_link = "1" : .tipo_sist_web_link = "Syltek" : .ruta_web_link = "http://127.0.0.1:5598/"
        End With
        Return oServicio
    End Function

    Private Sub FinEnlaceWeb(ByVal oServicio As Net.HttpListener)
        With VelveNor.My.MySettings.Default
            .sist_web_link = "" : .tipo_sist_web_link = "" : .ruta_web_link = ""
        End With
        oServicio.Stop()
    End Sub

    ''' <summary>Configures terminal N (confiterminales, no web link id of its own) and opens it as the start does,
    ''' in the program's synchronization context, which its link keeps for the events it hands over.</summary>
    Private Sub AbrirTerminal(ByVal N As Integer)
        Sql("UPDATE confiterminales SET descripcion = @p0, ip = '127.0.0.1', tipo = '', puerto = '', ID_T_web_lin = '' WHERE id = @p1", "Puerta " & N, N)
        Dim oContexto As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Try
            f.recuperar_confiterminales()
        Finally
            SynchronizationContext.SetSynchronizationContext(oContexto)
        End Try
    End Sub

    ' Web link on, terminal 3 with no service terminal id of its own (confiterminales.ID_T_web_lin
    ' empty): a member's finger at terminal 3 is asked about as terminal 3.
    <Fact>
    Public Sub EnlaceWebSinIdDelTerminal3PreguntaPorElTerminal3()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("2468ACE013579BDF", 51)).Substring(0, 808)
        Dim sFichero As String = Dedo(sPlantilla)
        Dim sTerminal As String = ""
        Dim oServicio As Net.HttpListener = EnlaceWeb(Function(q)
                                                          sTerminal = q("idTerminal")
                                                          Return "0"
                                                      End Function)
        Try
            AbrirTerminal(3)
            Presentar("finger 3 @" & sFichero)
            Esperar(Function(x) x.Contains("ACCESO DENEGADO"))
            Assert.Equal("3", sTerminal)
        Finally
            FinEnlaceWeb(oServicio)
            f.KBIOMAXctl3.ClosePort()
            Sql("UPDATE confiterminales SET descripcion = '', ip = '' WHERE id = 3")
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    ' Web link on door 1: a member's finger at terminal 1 is found, the service lets the member in,
    ' and the log does not call the finger not identified.
    <Fact>
    Public Sub EnlaceWebHuellaEncontradaEnElTerminal1NoSeAnotaComoNoIdentificada()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("0F1E2D3C4B5A6978", 51)).Substring(0, 808)
        Dim sFichero As String = Dedo(sPlantilla)
        Sql("DELETE FROM notificaciones")
        Dim oServicio As Net.HttpListener = EnlaceWeb(Function(q) "1")
        Try
            f.num_menu_term_1 = "0"
            Presentar("key 1 A")
            Esperar(Function(x) x.Contains("FIM16"))
            Presentar("finger 1 @" & sFichero)
            Assert.Contains("[T1] RELAY 0 pulse 3.0 s", Esperar(Function(x) x.Contains("RELAY")))
            Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM notificaciones WHERE notificacion LIKE '%Usuario NO identificado%'")))
        Finally
            FinEnlaceWeb(oServicio)
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    ' Web link on, door 2 on terminal 2: the service lets in a member's card read at terminal 2, and
    ' the display greets that member.
    <Fact>
    Public Sub EnlaceWebTarjetaEnElTerminal2AbreSuPuertaYSaludaAlSocio()
        Sql("INSERT INTO usuarios (id, nombre, apellidos, tarjeta, activo, fecha_limite, password, horario, APBDF) VALUES (2, 'Ana', 'Segunda', '2222222222', 1, @p0, '2222', 1, 'F')", Now.Date.AddDays(30))
        Dim sAntes() As String = {f.tt2.Text, f.ipp2.Text, f.rp2.Text, f.segaper2.Text}
        f.tt2.Text = "1" : f.ipp2.Text = "2" : f.rp2.Text = "1" : f.segaper2.Text = "3"
        Dim oServicio As Net.HttpListener = EnlaceWeb(Function(q) If(q("cardCode") = "2222222222", "1", "0"))
        Try
            AbrirTerminal(2)
            Presentar("card 2 $2222222222")
            Dim s As String = Esperar(Function(x) x.Contains("ACCESO PERMITIDO"))
            Assert.Contains("Ana Segunda", s)
            Assert.Contains("[T2] RELAY 0 pulse 3.0 s", s)
        Finally
            FinEnlaceWeb(oServicio)
            f.KBIOMAXctl2.ClosePort()
            f.tt2.Text = sAntes(0) : f.ipp2.Text = sAntes(1) : f.rp2.Text = sAntes(2) : f.segaper2.Text = sAntes(3)
            Sql("UPDATE confiterminales SET descripcion = '', ip = '' WHERE id = 2")
        End Try
    End Sub

    <Fact>
    Public Sub SocioInactivoNoAbre()
        Sql("UPDATE usuarios SET activo = 0")
        Dim s As String = Tarjeta(1, "$1234567890")
        Assert.DoesNotContain("RELAY", s)
        Assert.Contains("INACTIVO", s)
    End Sub

    ' A member allowed two passes a week who came twice ten days ago opens the door today: only the
    ' last seven days count (buscar_numero_pases_semana).
    <Fact>
    Public Sub V8_LimiteSemanalCuentaSoloLosPasesDeLaSemana()
        Sql("UPDATE usuarios SET Numero_Accesos_maximos_semana = 2")
        Sql("INSERT INTO accesos (codusuario, usuario, fecha, puerta) VALUES ('1', 'Juan Prueba', @p0, '1'), ('1', 'Juan Prueba', @p0, '1')", Now.Date.AddDays(-10))
        Dim s As String = Tarjeta(1, "$1234567890")
        Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
    End Sub

    <Fact>
    Public Sub SocioConFechaDeBajaPasadaNoAbre()
        Sql("UPDATE usuarios SET fecha_limite = @p0", Now.Date.AddDays(-1))
        Dim s As String = Tarjeta(1, "$1234567890")
        Assert.DoesNotContain("RELAY", s)
        Assert.Contains("FECHA DE BAJA", s)
    End Sub

    ' A member with no leave date (fecha_limite NULL, as listusu saves an empty "Valido Hasta") has
    ' no limit: the card opens the door, grace days or not.
    <Fact>
    Public Sub SocioSinFechaDeBajaAbre()
        Sql("UPDATE usuarios SET fecha_limite = NULL, pases_fuera_fecha = '2'")
        Dim s As String = Tarjeta(1, "$1234567890")
        Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
        Assert.DoesNotContain("FECHA DE BAJA", s)
    End Sub

    <Fact>
    Public Sub AntipassbackNoDejaEntrarAQuienYaEstaDentro()
        Sql("UPDATE usuarios SET APBDF = 'D'")
        f.es1.Text = "E"
        VelveNor.My.MySettings.Default.act_antipassback = "1"
        Try
            Dim s As String = Tarjeta(1, "$1234567890")
            Assert.DoesNotContain("RELAY", s)
            Assert.Contains("USTED YA ESTA DENTRO", s)
        Finally
            VelveNor.My.MySettings.Default.act_antipassback = ""
        End Try
    End Sub

    <Fact>
    Public Sub AforoCompletoNoDejaEntrar()
        f.es1.Text = "E"
        Formularios.ult_Acceso.af_act.Text = "5"
        VelveNor.My.MySettings.Default.act_antipassback = "1"
        VelveNor.My.MySettings.Default.aforo_max = 5
        Try
            Dim s As String = Tarjeta(1, "$1234567890")
            Assert.DoesNotContain("RELAY", s)
            Assert.Contains("AFORO MAX. ALCANZADO", s)
        Finally
            VelveNor.My.MySettings.Default.act_antipassback = ""
            VelveNor.My.MySettings.Default.aforo_max = 0
            Formularios.ult_Acceso.af_act.Text = "0"
        End Try
    End Sub

    <Fact>
    Public Sub FueraDeHorarioNoAbre()
        Horario("'00:00:01', '00:00:02'")
        Dim s As String = Tarjeta(1, "$1234567890")
        Assert.DoesNotContain("RELAY", s)
        Assert.Contains("ACCESO DENEGADO", s)
    End Sub

    ''' <summary>Calendar mode, calendar 1 (the member's hz1) giving today the code sCodigo: what terminal 1 answers to the member's card.</summary>
    Private Function TarjetaConCalendario(ByVal sCodigo As String) As String
        Dim sMes As String = {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"}(Now.Month - 1)
        Sql("DELETE FROM CALENDARIO")
        Sql("INSERT INTO CALENDARIO (CODIGO_CALENDARIO, MES, ANO, L___1, LN___1) VALUES ('1', @p0, @p1, @p2, @p3)", sMes, CStr(Now.Year), CStr(Now.Day), sCodigo)
        VelveNor.My.MySettings.Default.Usar_calendario = True
        Try
            Return Tarjeta(1, "$1234567890")
        Finally
            VelveNor.My.MySettings.Default.Usar_calendario = False
        End Try
    End Function

    <Fact>
    Public Sub DiaNoLaborableEnElCalendarioNoAbre()
        ' Slot code 5, i.e. TRAMO_HORARIO 6, a non-working day.
        Sql("UPDATE TRAMO_HORARIO SET he1 = '00:00:01', hs1 = '23:59:59', he2 = '00:00:00', hs2 = '00:00:00', lABORABLE = '0' WHERE ID = 6")
        Dim s As String = TarjetaConCalendario("c5")
        Assert.DoesNotContain("RELAY", s)
        Assert.Contains("ACCESO DENEGADO", s)
    End Sub

    <Fact>
    Public Sub DiaSinColorEnElCalendarioNoAbreYLoDiceEnElDisplay()
        ' The calendar editor stores a day left uncoloured as "H " (H and a space): no slot that day.
        Dim s As String = TarjetaConCalendario("H ")
        Assert.DoesNotContain("RELAY", s)
        Assert.Contains("ACCESO DENEGADO", s)
    End Sub

    ''' <summary>Usuarios > Comprobacion de Tarjetas with sTarjeta; returns the answer shown.</summary>
    Private Function ComprobarTarjeta(ByVal sTarjeta As String) As String
        Dim sResultado As String = ""
        Responder(Sub() f.ComprobacionDeTarjetasToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim c As comprobacion_tarjeta = dlg
                      c.TextBox1.Text = sTarjeta
                      c.Button1.PerformClick()
                      sResultado = c.Label2.Text
                  End Sub)
        Return sResultado
    End Function

    <Fact>
    Public Sub V5_ComprobacionDeTarjetaDiceDeQuienEs()
        Assert.StartsWith("1 - Juan Prueba  (Activo", ComprobarTarjeta("1234567890"))
    End Sub

    <Fact>
    Public Sub V5_ComprobacionDeTarjetaDeSocioSinFechaDeBaja()
        Sql("UPDATE usuarios SET fecha_limite = NULL WHERE id = 1")
        Assert.StartsWith("1 - Juan Prueba  (Activo", ComprobarTarjeta("1234567890"))
    End Sub

    <Fact>
    Public Sub V5_ComprobacionDeHuellaEnElLectorUSB()
        ' The member's finger is in the search base, as enrolment leaves it; the same finger is put on the USB reader.
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("0123456789ABCDEF", 51)).Substring(0, 808)
        Dim sFichero As String = Dedo(sPlantilla)
        Presentar("usb @" & sFichero)
        Esperar(Function(x) x.Contains("[USB]"))
        Try
            f.ComprobacionDeHuellasToolStripMenuItem1.PerformClick()
            Assert.Equal("1", f.textcompro.Text)
            Assert.Equal("Juan Prueba", f.textcompro2.Text)
            Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM accesos")))
        Finally
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    ' A member who logged into the kiosk with a finger on the USB reader then shows a card at
    ' terminal 1 (antipassback off): the kiosk's login leaves its mark in tipo, and the card must
    ' still open the door and be recorded.
    <Fact>
    Public Sub TarjetaTrasEntrarEnElKioskoConHuellaAbreLaPuerta()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("0123456789ABCDEF", 51)).Substring(0, 808)
        Dim sFichero As String = Dedo(sPlantilla)
        Presentar("usb @" & sFichero)
        Esperar(Function(x) x.Contains("[USB]"))
        Try
            Formularios.Kiosko_identificacion_huella.Show()
            Formularios.Kiosko_identificacion_huella.Button1.PerformClick()
            Formularios.kiosko_datos_de_usuario.Hide()
            Dim s As String = Tarjeta(1, "$1234567890")
            Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
            Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
        Finally
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    <Fact>
    Public Sub V8_IdYPasswordEnElTecladoAbreLaPuerta()
        f.num_menu_term_1 = "0"
        Presentar("key 1 C1A1111A")
        Dim s As String = Esperar(Function(x) x.Contains("RELAY") OrElse x.Contains("Incorrect"))
        Assert.Contains("Introduzca su ID:", s)
        Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
        Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
    End Sub

    ' Terminal 9's keypad (A: put your finger) and its fingerprint reply; the finger differs from the
    ' enrolled one in its first bytes, as two reads of one finger do, and is found at level 5.
    <Fact>
    Public Sub V8_HuellaEnElTerminal9DesdeSuTecladoAbreLaPuerta()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("13579BDF02468ACE", 51)).Substring(0, 808)
        Dim sFichero As String = Dedo(sPlantilla, "FFFFFFFF" & sPlantilla.Substring(8))
        Try
            Presentar("key 9 A")
            Esperar(Function(x) x.Contains("FIM16"))
            Presentar("finger 9 @" & sFichero)
            Dim s As String = Esperar(Function(x) x.Contains("RELAY"))
            Assert.Contains("[T9] RELAY 1 pulse 2.0 s", s)
            Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
        Finally
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    <Fact>
    Public Sub PasswordEquivocadoNoAbre()
        f.num_menu_term_1 = "0"
        Presentar("key 1 C1A2222A")
        Dim s As String = Esperar(Function(x) x.Contains("RELAY") OrElse x.Contains("Incorrect"))
        Assert.Contains("Password Incorrecto", s)
        Assert.DoesNotContain("RELAY", s)
    End Sub

    <Fact>
    Public Sub PasswordEquivocadoNoSeMuestraEnElDisplay()
        f.num_menu_term_1 = "0"
        Presentar("key 1 C1A2468A")
        Dim s As String = Esperar(Function(x) x.Contains("Incorrect"))
        Assert.Contains("Password Incorrecto", s)
        Assert.DoesNotContain("2468", s)
    End Sub

    ' Terminal 4 in direct mode with DNI allowed: D opens DNI entry and A with nothing typed goes back to
    ' rest; it must not look up the empty DNI, which is every member's without one (usuarios.dni '').
    <Fact>
    Public Sub V8_DniVacioEnElTerminal4NoAbreLaPuerta()
        Sql("UPDATE usuarios SET az4 = 1, hz4 = 1")
        f.tt4.Text = "1" : f.ipp4.Text = "4" : f.rp4.Text = "1" : f.segaper4.Text = "3"
        VelveNor.My.MySettings.Default.permitir_dni = "1"
        Try
            Presentar("key 4 DAD")
            Dim s As String = Esperar(Function(x) x.Split({"|Introduzca su DNI"}, StringSplitOptions.None).Length > 2)
            Assert.Equal(3, s.Split({"|Introduzca su DNI"}, StringSplitOptions.None).Length)
            Assert.DoesNotContain("RELAY", s)
            Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM accesos")))
        Finally
            VelveNor.My.MySettings.Default.permitir_dni = ""
            f.tt4.Text = ""
        End Try
    End Sub

    ' Terminal 9, menu 2 (timed incident): a letter key on the number screen is no incident number.
    <Fact>
    Public Sub V8_LetraEnLaIncidenciaTemporizadaDelTerminal9NoEsElNumero()
        f.tt9.Text = "0"
        Try
            Presentar("key 9 BDDAC5B")
            Dim s As String = Esperar(Function(x) x.Contains("Incidencia T. N."))
            Assert.Contains("Incidencia T. N. 5", s)
            Assert.DoesNotContain("Incidencia T. N. C", s)
        Finally
            f.tt9.Text = "1"
        End Try
    End Sub

    ' Terminal 1 in attendance mode, menu 2 (timed incident 5, 15 minutes) and the member's card: the
    ' incident is stored already finished.
    <Fact>
    Public Sub V8_IncidenciaTemporizadaEnElTerminal1SeAnota()
        Sql("DELETE FROM incidencias") : Sql("UPDATE tipos_incidencia_temp SET tiempo = '15' WHERE id = 5")
        f.tt1.Text = "0" : f.num_menu_term_1 = "0"
        Try
            Presentar("key 1 1DA5")
            Esperar(Function(x) x.Contains("Incidencia T. N. 5"))
            Presentar("card 1 $1234567890")
            Esperar(Function(x) CLng(Valor("SELECT COUNT(*) FROM incidencias")) > 0)
            Assert.Equal("A5 Finalizada", CStr(Valor("SELECT CONCAT(incidencia, ' ', estado) FROM incidencias WHERE codusuario = '1'")))
            Reposo(1, "OnTrack")
        Finally
            f.tt1.Text = "1"
        End Try
    End Sub

    ' Terminal 1, menu 1 (manual incident): the member's open incident 5 is followed by a finished timed
    ' one (A5); keying 5 again and presenting the card ends the open one, with its type's name, and opens
    ' no other.
    <Fact>
    Public Sub IncidenciaAbiertaTrasUnaTemporizadaSeFinaliza()
        Sql("DELETE FROM incidencias") : Sql("UPDATE tipos_incidencia SET descripcion = 'Recado' WHERE id = 5")
        Sql("INSERT INTO incidencias(codusuario, usuario, fecha, hora_inicio, incidencia, estado) VALUES(1, 'Juan Prueba', '2024-03-05', '09:00:00', '5', 'Iniciada')")
        Sql("INSERT INTO incidencias(codusuario, usuario, fecha, hora_inicio, hora_final, incidencia, estado) VALUES(1, 'Juan Prueba', '2024-03-05', '10:00:00', '10:15:00', 'A5', 'Finalizada')")
        f.tt1.Text = "0" : f.num_menu_term_1 = "0"
        Try
            Presentar("key 1 1A5")
            Esperar(Function(x) x.Contains("Ponga huella"))
            Presentar("card 1 $1234567890")
            Esperar(Function(x) CLng(Valor("SELECT COUNT(*) FROM incidencias WHERE estado = 'Iniciada'")) <> 1)
            Assert.Equal("5 Recado Finalizada 1", CStr(Valor("SELECT CONCAT(incidencia, ' ', Nombre_incidencia, ' ', estado, ' ', hora_final <> '') FROM incidencias ORDER BY id LIMIT 1")))
            Assert.Equal(CLng(2), CLng(Valor("SELECT COUNT(*) FROM incidencias")))
            Reposo(1, "OnTrack")
        Finally
            f.tt1.Text = "1" : f.num_menu_term_1 = "0"
            Sql("DELETE FROM incidencias")
        End Try
    End Sub

    <Fact>
    Public Sub V8_HuellaEnElTerminalAbreLaPuerta()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("FEDCBA9876543210", 51)).Substring(0, 808)
        Dim sFichero As String = Dedo(sPlantilla)
        Try
            f.num_menu_term_1 = "0"
            Presentar("key 1 A")
            Esperar(Function(x) x.Contains("FIM16"))
            Presentar("finger 1 @" & sFichero)
            Dim s As String = Esperar(Function(x) x.Contains("RELAY"))
            Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
            Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
        Finally
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    <Fact>
    Public Sub V8_DisplayVuelveAlReposoYMuestraLaHora()
        f.num_menu_term_1 = "0"
        VelveNor.My.MySettings.Default.mostrar_hora = "1"
        Try
            Tarjeta(1, "$1234567890")
            Dim s As String = Esperar(Function(x) x.Contains("|BS PRO2-1") AndAlso x.Contains("|T1-Puerta 1"))
            Assert.Contains("|BS PRO2-1", s)
            Assert.Contains("|T1-Puerta 1", s)
        Finally
            VelveNor.My.MySettings.Default.mostrar_hora = ""
        End Try
    End Sub

    <Fact>
    Public Sub V9_PanelDePuertasYUltimoAccesoMuestranQuienEntro()
        f.VerEstadoDePuertasToolStripMenuItem.PerformClick()
        VelveNor.My.MySettings.Default.mostrar_ult_reg = "1"
        Try
            Tarjeta(1, "$1234567890")
            Assert.Equal("Juan Prueba", Formularios.ventcontrol.usu1.Text)
            Assert.Equal("Juan Prueba", Formularios.ult_Acceso.usu_e.Text)
            Formularios.ult_Acceso.reubicacion_De_Datos()
            Assert.Equal("Juan Prueba", Formularios.ult_Acceso.USU1.Text)
            Assert.Contains("Apertura Concedida", Formularios.ult_Acceso.DATOS1.Text)
        Finally
            VelveNor.My.MySettings.Default.mostrar_ult_reg = ""
            Formularios.ventcontrol.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub V9_AperturaManualDeLaPuerta9()
        Responder(Sub() f.AperturaManualDePuertasToolStripMenuItem.PerformClick(),
                  Sub(dlg)
                      Dim p As puertas_manual = dlg
                      p.ComboBox1.SelectedIndex = 8
                      p.Button1.PerformClick()
                  End Sub)
        Dim s As String = Esperar(Function(x) x.Contains("RELAY"))
        Assert.Contains("[T9] RELAY 1 pulse 2.0 s", s)
        Assert.Equal("9", CStr(Valor("SELECT Puerta FROM accesos WHERE usuario = 'Apertura Manual'")))
    End Sub

    <Fact>
    Public Sub V28_ArchivoDeTarjetaSeImportaComoUnaLectura()
        ' In file mode a card read is kept as a file "N_<track>" (Escribir_Archivo_tag_normal); Timer31, started with the mode, reads it back.
        Dim sCarpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "g3_tarjetas")
        IO.Directory.CreateDirectory(sCarpeta)
        IO.File.WriteAllText(IO.Path.Combine(sCarpeta, "1.dp"), "1_$1234567890")
        Formularios.Configuracion.direc_tarj.Text = sCarpeta & "/"
        VelveNor.My.MySettings.Default.Modo_Archivo_RFID_normal = "1"
        f.Timer31.Enabled = True
        Try
            Dim s As String = Esperar(Function(x) x.Contains("RELAY"))
            Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
            Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
            Assert.Empty(IO.Directory.GetFiles(sCarpeta))
        Finally
            f.Timer31.Enabled = False
            VelveNor.My.MySettings.Default.Modo_Archivo_RFID_normal = ""
        End Try
    End Sub

    ' A tag read kept as a file by terminal 10's RFID reader (zone, tag and RSSI, battery, inside or
    ' outside, then the terminal's number), as the import (Timer30) hands it over: terminal 10's relay opens.
    <Fact>
    Public Sub V28_ArchivoDeTagDelTerminal10AbreSuRele()
        Sql("UPDATE confiterminales SET descripcion = 'Puerta 10', ip = '127.0.0.1', tipo = '', puerto = '' WHERE id = 10")
        Dim sCarpeta As String = IO.Path.Combine(IO.Path.GetTempPath(), "g47_tags")
        IO.Directory.CreateDirectory(sCarpeta)
        IO.File.WriteAllText(IO.Path.Combine(sCarpeta, "0101202600000120000.dp"), "AE2003412B80201177F0000F110")
        Try
            f.recuperar_confiterminales()
            Formularios.tipo_term.r_rfid_10.Checked = True
            Formularios.tipo_term.n_r_rfid_10.SelectedIndex = 0
            Formularios.tipo_term.s_r_rfid_10.Text = "2"
            f.gestion_lectura_tag_Archivo(sCarpeta & "\0101202600000120000.dp")
            Dim s As String = Esperar(Function(x) x.Contains("RELAY"))
            Assert.Contains("[T10] RELAY 0 pulse 2.0 s", s)
        Finally
            Sql("UPDATE confiterminales SET descripcion = '', ip = '', tipo = '' WHERE id = 10")
        End Try
    End Sub

    <Fact>
    Public Sub V28_TerminalSyrisPorSocket()
        Sql("UPDATE confiterminales SET descripcion = 'Syris', ip = '127.0.0.1', tipo = '1' WHERE id = 2")
        Try
            f.recuperar_confiterminales()
            f.enviar_mensaje("PRUEBA")
            Dim s As String = Esperar(Function(x) x.Contains("<- PRUEBA"))
            Assert.Contains("[Syris 9000] link from", s)
            Assert.Contains("[Syris 9000] <- PRUEBA", s)
        Finally
            Sql("UPDATE confiterminales SET descripcion = '', ip = '', tipo = '' WHERE id = 2")
        End Try
    End Sub

    <Fact>
    Public Sub V9_UltimosRegistrosDesdeElMenu()
        f.UltimosRegistrosToolStripMenuItem.PerformClick()
        Try
            Assert.True(Formularios.ult_Acceso.Visible)
            Assert.True(Formularios.ult_Acceso.TopMost)
        Finally
            Formularios.ult_Acceso.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub V9_VentanaDelUltimoAccesoHastaQueElTerminal1VuelveAlReposo()
        f.num_menu_term_1 = "0"
        VelveNor.My.MySettings.Default.mostrar_ult_reg = "1"
        VelveNor.My.MySettings.Default.mostrar_hora = "1"
        Try
            Tarjeta(1, "$1234567890")
            Assert.True(Formularios.ult_Acceso_2.Visible)
            Assert.Equal("Juan Prueba", Formularios.ult_Acceso_2.usu_e.Text)
            Assert.Contains("Apertura Concedida", Formularios.ult_Acceso_2.datos_e.Text)
            Esperar(Function(x) x.Contains("|T1-Puerta 1"))
            Assert.False(Formularios.ult_Acceso_2.Visible)
        Finally
            VelveNor.My.MySettings.Default.mostrar_ult_reg = ""
            VelveNor.My.MySettings.Default.mostrar_hora = ""
        End Try
    End Sub

    <Fact>
    Public Sub V28_BucleDelLectorUSBFichaCadaHuella()
        Dim sPlantilla As String = String.Concat(Enumerable.Repeat("00112233445566778899", 41)).Substring(0, 808)
        f.num_menu_term_1 = "0" ' the terminal at rest: a finger is a clock-in
        Dim sFichero As String = Dedo(sPlantilla), sDedo As String = IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger")
        ' Nothing in the program ends the loop (CancelCapture, checked once a finger is on the reader):
        ' once the clock-in is written the test sets it and lays a finger that the debounce (Timer29) leaves alone.
        Dim dFin As Date = Now.AddSeconds(20), t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If CLng(Valor("SELECT COUNT(*) FROM fichajes")) > 0 OrElse Now > dFin Then
                                   t.Stop()
                                   GetType(form1).GetField("CancelCapture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
                                   f.Timer29.Enabled = True
                                   IO.File.WriteAllText(sDedo, "0")
                               End If
                           End Sub
        Presentar("usb @" & sFichero)
        t.Start()
        Dim oCultura = Thread.CurrentThread.CurrentCulture
        Try
            ' The clock-in reads today's date as text the Spanish way (anotar_fichaje).
            Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-ES")
            f.iniciar_bar()
            Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM fichajes WHERE codusuario = '1'")))
        Finally
            Thread.CurrentThread.CurrentCulture = oCultura
            IO.File.Delete(sDedo)
            NSDK.NSDK_DelUser(1)
        End Try
    End Sub

    ' The code spells its data folder c:\infobspr2, c:\infoBSPR2 and C:\infoBSPR2: in file mode a card
    ' read is written under C:\infoBSPR2\tarjetas (Escribir_Archivo_tag_normal) and Timer31 reads that
    ' folder (direc_tarj left empty, as on a new install) back as a read of its terminal.
    <Fact>
    Public Sub V28_TarjetaEnModoArchivoPasaPorLaCarpetaDeTarjetas()
        Formularios.Configuracion.direc_tarj.Text = ""
        VelveNor.My.MySettings.Default.Modo_Archivo_RFID_normal = "1"
        f.Timer31.Enabled = True
        Try
            Presentar("card 1 $1234567890")
            Dim s As String = Esperar(Function(x) x.Contains("RELAY"))
            Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
            Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
        Finally
            f.Timer31.Enabled = False
            VelveNor.My.MySettings.Default.Modo_Archivo_RFID_normal = ""
        End Try
    End Sub

    ' Nuevo Horario with the second shift left empty: a card of a member on that schedule at door 1 opens.
    <Fact>
    Public Sub V8_HorarioDeUnSoloTurnoDejaPasarLaTarjeta()
        f.MenuStrip1.Enabled = True
        f.HorariosToolStripMenuItem1.Enabled = True
        Responder(Sub() f.NuevoHorarioToolStripMenuItem1.PerformClick(),
                  Sub(d)
                      Dim n As Nhorario = d
                      n.ali.Text = "Un turno"
                      For i As Integer = 0 To 6
                          n.Controls.Find("hentr1_" & i, True)(0).Text = "00:00"
                          n.Controls.Find("hsal1_" & i, True)(0).Text = "23:59"
                          CType(n.Controls.Find("labo_" & i, True)(0), CheckBox).Checked = True
                      Next
                      n.Button1.PerformClick()
                  End Sub)
        Sql("UPDATE usuarios SET hz1 = (SELECT id FROM horarios WHERE alias = 'Un turno')")
        Assert.Equal("2", CStr(Valor("SELECT hz1 FROM usuarios")))
        Dim s As String = Tarjeta(1, "$1234567890")
        Assert.Contains("[T1] RELAY 0 pulse 3.0 s", s)
        Assert.Equal("Juan Prueba", CStr(Valor("SELECT usuario FROM accesos WHERE codusuario = '1'")))
    End Sub

    ' Tipo de Terminales (Configuracion de terminales): Guardar with the boxes as they open stores type 0;
    ' a type chosen for terminal 2 is what the window shows when it opens again in a new start.
    <Fact>
    Public Sub V7_TipoDeTerminalesSinCambiosGuardaElTipoCeroYElElegidoVuelve()
        Responder(Sub() Pulsar(Formularios.confiterminal.Button1),
                  Sub(d)
                      If TypeOf d Is tipo_term Then CType(d, tipo_term).Button1.PerformClick()
                  End Sub)
        Assert.Equal("0|0|0", CStr(Valor("SELECT GROUP_CONCAT(valor ORDER BY id SEPARATOR '|') FROM configuracion WHERE id IN (28, 30, 89)")))
        Responder(Sub() Pulsar(Formularios.confiterminal.Button1),
                  Sub(d)
                      If TypeOf d Is tipo_term Then CType(d, tipo_term).ComboBox2.SelectedIndex = 2 : CType(d, tipo_term).Button1.PerformClick()
                  End Sub)
        Formularios.tipo_term.Dispose()
        Dim nTipo As Integer = -1
        Try
            Responder(Sub() Pulsar(Formularios.confiterminal.Button1),
                      Sub(d)
                          If TypeOf d Is tipo_term Then nTipo = CType(d, tipo_term).ComboBox2.SelectedIndex
                      End Sub)
            Assert.Equal(2, nTipo)
        Finally
            Sql("UPDATE configuracion SET valor = '0' WHERE id = 28")
        End Try
    End Sub

    ' Terminal 1 keys incident 3 and then terminal 9 keys incident 5 (incidencia, incidencia9, one key a
    ' call: the prompt, then the number); member 1's card at terminal 1 records incident 3.
    <Fact>
    Public Sub IncidenciaDelTerminal9NoCambiaLaDelTerminal1()
        Sql("DELETE FROM incidencias")
        f.incidencia("") : f.incidencia("3")
        f.incidencia9("") : f.incidencia9("5")
        Presentar("card 1 $1234567890")
        Esperar(Function(x) CLng(Valor("SELECT COUNT(*) FROM incidencias")) > 0)
        Assert.Equal("3", CStr(Valor("SELECT incidencia FROM incidencias WHERE codusuario = '1'")))
        Reposo(1, "OnTrack")
    End Sub

    ' Terminal 9 in attendance mode with the late/early text on: member 1 clocks in late, then member 2,
    ' whose schedule 2 has every hour at 00:00 (any clock-in is at or after the end of the second
    ' shift); member 2's line shows no "Llega" text, neither member 1's nor one of its own. Member 1's
    ' card in access mode first leaves terminal 9 idle, whatever an earlier case left it in.
    <Fact>
    Public Sub FichajeTrasElSegundoTurnoNoMuestraElRetrasoDelAnterior()
        Sql("DELETE FROM incidencias")
        Sql("INSERT INTO horarios (id, " & String.Join(", ", "lmxjvsd".Select(Function(d) d & "he1, " & d & "hs1, " & d & "he2, " & d & "hs2, " & d & "l")) & ") VALUES (2, " &
            String.Join(", ", Enumerable.Repeat("'00:00:00', '00:00:00', '00:00:00', '00:00:00', 1", 7)) & ")")
        Socio(2, "2234567890")
        Sql("UPDATE usuarios SET df = 'f'") : Sql("UPDATE usuarios SET horario = 2, nombre = 'Ana' WHERE id = 2")
        Tarjeta(9, "$1234567890")
        Dim sLlt As String = VelveNor.My.MySettings.Default.mostrar_llt_sp
        f.tt9.Text = "0" : VelveNor.My.MySettings.Default.mostrar_llt_sp = "1"
        Try
            Presentar("card 9 $1234567890")
            Dim s As String = Esperar(Function(x) x.Contains("Llega"))
            Presentar("card 9 $2234567890")
            Assert.DoesNotContain("Llega", Esperar(Function(x) x.Contains("Ana Prueba")).Substring(s.Length))
            Reposo(9, "Ana Prueba")
        Finally
            f.tt9.Text = "1" : VelveNor.My.MySettings.Default.mostrar_llt_sp = sLlt
        End Try
    End Sub
End Class
