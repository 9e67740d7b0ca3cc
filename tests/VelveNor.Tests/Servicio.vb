Imports System.Net
Imports System.Net.Sockets

' V26: database create / backup / cleaning / connection data; V27: settings and service
' (configuration, language, distributor, notifications, console, e-mail to members through a mail
' server stand-in on 127.0.0.1, update check, help).
Public Class Servicio
    Inherits Prueba

    Private ReadOnly Property Ajustes As VelveNor.My.MySettings
        Get
            Return VelveNor.My.MySettings.Default
        End Get
    End Property

    ' Pulsa el boton "Si" de un MessageBox (Mono's has no DialogResult on it, only its text).
    Private Shared Sub Si(ByVal dlg As Form)
        dlg.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.Yes OrElse b.Text = "Yes").PerformClick()
    End Sub

    Private Function Menu(ByVal f As form1) As form1
        f.MenuStrip1.Enabled = True
        f.ConfiguracionToolStripMenuItem.Enabled = True
        f.ToolStripMenuItem2.Enabled = True
        ' The installation's folder for the settings files (insertar_Configuracion).
        IO.Directory.CreateDirectory("c:/infobspr2/configuracion")
        Return f
    End Function

    <Fact>
    Public Sub V26_CrearBaseDeDatosDesdeElMenu()
        Dim f As form1 = Menu(F1())
        Dim nbd As String = Ajustes.n_bd
        Sql("DROP DATABASE IF EXISTS BS_G1_NUEVA")
        Try
            Responder(Sub() f.CrearBaseDeDatosToolStripMenuItem1.PerformClick(), Sub(dlg)
                                                                                     If dlg IsNot Formularios.CrearBD Then Exit Sub
                                                                                     With Formularios.CrearBD
                                                                                         .port.Text = f.port_bd.Text
                                                                                         .usuario.Text = f.usu_bd.Text
                                                                                         .Nbd.Text = "BS_G1_NUEVA"
                                                                                         .CheckBox1.Checked = False
                                                                                         .Button1.PerformClick()
                                                                                     End With
                                                                                 End Sub)
            Assert.Equal("BS_G1_NUEVA", Ajustes.n_bd)
            Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'BS_G1_NUEVA' AND table_name = 'camareros'")))
            Dim tablas As Integer = Split(IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Programa).Assembly.Location), "BS_PRO2.sql")), "CREATE TABLE IF NOT EXISTS").Length - 1
            Assert.Equal(CLng(tablas), CLng(Valor("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'BS_G1_NUEVA'")))
        Finally
            Ajustes.n_bd = nbd
            Sql("DROP DATABASE IF EXISTS BS_G1_NUEVA")
        End Try
    End Sub

    <Fact>
    Public Sub V26_SoloMemorizarDatosNoCreaLaBaseDeDatos()
        Dim f As form1 = Menu(F1())
        Dim nbd As String = Ajustes.n_bd
        Sql("DROP DATABASE IF EXISTS BS_G1_OTRA")
        Try
            Responder(Sub() f.CrearBaseDeDatosToolStripMenuItem1.PerformClick(), Sub(dlg)
                                                                                     If dlg IsNot Formularios.CrearBD Then Exit Sub
                                                                                     Formularios.CrearBD.Nbd.Text = "BS_G1_OTRA"
                                                                                     Formularios.CrearBD.CheckBox1.Checked = True
                                                                                     Formularios.CrearBD.Button1.PerformClick()
                                                                                 End Sub)
            Assert.Equal("BS_G1_OTRA", Ajustes.n_bd)
            Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM information_schema.schemata WHERE schema_name = 'BS_G1_OTRA'")))
        Finally
            Formularios.CrearBD.CheckBox1.Checked = False
            Ajustes.n_bd = nbd
        End Try
    End Sub

    <Fact>
    Public Sub V26_CopiaDeSeguridadDesdeElMenu()
        Dim f As form1 = Menu(F1())
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "g1_copia.sql")
        IO.File.Delete(ruta)
        Dim vistos = Responder(Sub() f.CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                                            If dlg IsNot Formularios.copia Then Exit Sub
                                                                                                            Formularios.copia.TextBox1.Text = ruta
                                                                                                            Formularios.copia.TextBox2.Text = ""
                                                                                                            Formularios.copia.Button1.PerformClick()
                                                                                                        End Sub)
        Assert.Contains("Copia de seguridad creada", String.Join("|", vistos))
        Assert.Contains("CREATE TABLE `camareros`", IO.File.ReadAllText(ruta))
    End Sub

    <Fact>
    Public Sub V26_LimpiezaVaciaLosArqueosSoloSiSeConfirma()
        Dim f As form1 = Menu(F1())
        Sql("DELETE FROM arqueos")
        Sql("INSERT INTO arqueos (local, tpv) VALUES ('g1', '1')")
        For Each confirma As Boolean In {False, True}
            Responder(Sub() f.LimpiezaDeDatosToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                   If dlg Is Formularios.Limpieza_de_datos Then
                                                                                       Formularios.Limpieza_de_datos.Button2.PerformClick()
                                                                                   ElseIf confirma Then
                                                                                       Si(dlg)
                                                                                   End If
                                                                               End Sub)
            Assert.Equal(CLng(If(confirma, 0, 1)), CLng(Valor("SELECT COUNT(*) FROM arqueos")))
        Next
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM notificaciones WHERE Notificacion = 'Limpiada y vaciada tabla Arqueos'")))
    End Sub

    ' The data saved is what the next start reads (servidor, password, port, user, database).
    <Fact>
    Public Sub V26_DatosDeConexionQuedanParaElArranque()
        Dim f As form1 = Menu(F1())
        Dim antes = {Ajustes.servidor, Ajustes.password, Ajustes.port_servidor_principal, Ajustes.usuario_principal, Ajustes.n_bd}
        Try
            Responder(Sub() f.DatosDeConexionToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                   If dlg IsNot Formularios.datcon Then Exit Sub
                                                                                   With Formularios.datcon
                                                                                       .serv.Text = "127.0.0.1"
                                                                                       .pass.Text = "clave"
                                                                                       .port.Text = f.port_bd.Text
                                                                                       .usuario.Text = "root"
                                                                                       .nbd.Text = "BS_PRO2"
                                                                                       .Button1.PerformClick()
                                                                                   End With
                                                                               End Sub)
            Assert.Equal({"127.0.0.1", "clave", f.port_bd.Text, "root", "BS_PRO2"}, {Ajustes.servidor, Ajustes.password, Ajustes.port_servidor_principal, Ajustes.usuario_principal, Ajustes.n_bd})
            Assert.Equal("clave", f.password.Text)
        Finally
            Ajustes.servidor = antes(0) : Ajustes.password = antes(1) : Ajustes.port_servidor_principal = antes(2) : Ajustes.usuario_principal = antes(3) : Ajustes.n_bd = antes(4)
            f.password.Text = antes(1)
        End Try
    End Sub

    <Fact>
    Public Sub V27_ConfiguracionEstableceElAforo()
        Dim f As form1 = Menu(F1())
        Dim aforo As String = Ajustes.aforo_max
        Try
            Responder(Sub() f.ConfiguracionToolStripMenuItem1.PerformClick(), Sub(dlg)
                                                                                  If dlg IsNot Formularios.Configuracion Then Exit Sub
                                                                                  With Formularios.Configuracion
                                                                                      .TabControl1.SelectedTab = .TabPage2
                                                                                      .TextBox4.Text = "77"
                                                                                      .Button4.PerformClick()
                                                                                  End With
                                                                              End Sub)
            Assert.Equal("77", Ajustes.aforo_max)
            Assert.Equal("77", Formularios.ult_Acceso.af_max.Text)
        Finally
            Ajustes.aforo_max = aforo
        End Try
    End Sub

    <Fact>
    Public Sub V27_IdiomaEspañolGuardaYRotula()
        Dim f As form1 = Menu(F1())
        ' The start sets postcarga last: only then does the menu save the language.
        GetType(form1).GetField("postcarga", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
        Dim idioma As String = Ajustes.idioma
        Try
            Ajustes.idioma = "2"
            f.EnglishToolStripMenuItem.Checked = True
            Formularios.Actualizacion.Text = "x"
            f.EspañolToolStripMenuItem.PerformClick()
            Assert.Equal("2", Ajustes.idioma)
            f.EspañolToolStripMenuItem.PerformClick()
            Assert.True(f.EspañolToolStripMenuItem.Checked)
            Assert.Equal("1", Ajustes.idioma)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
            Assert.Equal("     Actualización", Formularios.Actualizacion.Text)
        Finally
            Ajustes.idioma = idioma
        End Try
    End Sub

    <Fact>
    Public Sub V27_DistribuidorMuestraElDistribuidor()
        Dim f As form1 = Menu(F1())
        ' The distributor as the start loads it (configuration 2 and 3); the licensee is another.
        f.distri.Text = "Distribuciones g1"
        f.distrib = "g1.example"
        Ajustes.empresa = "Empresa licenciataria"
        Dim vistos = String.Join("|", Responder(Sub() f.DistribuidorToolStripMenuItem.PerformClick()))
        Assert.Contains("Distribuciones g1", vistos)
        Assert.Contains("g1.example", vistos)
        Assert.DoesNotContain("Empresa licenciataria", vistos)
    End Sub

    <Fact>
    Public Sub V27_NotificacionesInternasBuscaLasDeHoy()
        Dim f As form1 = Menu(F1())
        f.insertar_notificacion("Prueba g1 notificacion", "0")
        Responder(Sub() f.NotificacionesInternasToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                      If dlg IsNot Formularios.notificaciones Then Exit Sub
                                                                                      With Formularios.notificaciones
                                                                                          .fechalistados1.Text = Format(Now.Date, "yyyy-MM-dd")
                                                                                          .fechalistados2.Text = Format(Now.Date, "yyyy-MM-dd")
                                                                                          .que.Text = "Prueba g1"
                                                                                          .Button1.PerformClick()
                                                                                      End With
                                                                                  End Sub)
        Dim filas = Formularios.notificaciones.Datagrid1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
        Assert.Single(filas)
        Assert.Equal("Prueba g1 notificacion", CStr(filas(0).Cells("Notificacion").Value))
    End Sub

    ' A mail server stand-in on 127.0.0.1, on a free port: offers AUTH LOGIN, answers 220/250/334/235/354/221
    ' and keeps what it is told.
    Private Function ServidorDeCorreo(ByVal recibido As Text.StringBuilder) As TcpListener
        Dim escucha As New TcpListener(IPAddress.Loopback, 0)
        escucha.Start()
        Dim hilo As New Thread(Sub()
                                   Try
                                       Using c As TcpClient = escucha.AcceptTcpClient(), s = c.GetStream(), r As New IO.StreamReader(s), w As New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                                           w.WriteLine("220 localhost")
                                           Dim datos As Boolean = False, login As Integer = 0
                                           Do
                                               Dim l As String = r.ReadLine()
                                               If l Is Nothing Then Exit Do
                                               SyncLock recibido
                                                   recibido.AppendLine(l)
                                               End SyncLock
                                               If datos Then
                                                   If l = "." Then datos = False : w.WriteLine("250 OK")
                                               ElseIf l.StartsWith("EHLO") Then
                                                   w.WriteLine("250-localhost") : w.WriteLine("250 AUTH LOGIN")
                                               ElseIf l.StartsWith("AUTH LOGIN") Then
                                                   login = 2 : w.WriteLine("334 VXNlcm5hbWU6")
                                               ElseIf login > 0 Then
                                                   login -= 1 : w.WriteLine(If(login > 0, "334 UGFzc3dvcmQ6", "235 OK"))
                                               ElseIf l.StartsWith("DATA") Then
                                                   datos = True : w.WriteLine("354 Go")
                                               ElseIf l.StartsWith("QUIT") Then
                                                   w.WriteLine("221 Bye") : Exit Do
                                               Else
                                                   w.WriteLine("250 OK")
                                               End If
                                           Loop
                                       End Using
                                   Catch ex As Exception
                                   End Try
                               End Sub) With {.IsBackground = True}
        hilo.Start()
        Return escucha
    End Function

    ' The mail server set in correo's "Configuración" (server, port, login) carries a message with a CC.
    <Fact>
    Public Sub V27_CorreoASociosPorElServidorDeCorreo()
        Dim f As form1 = Menu(F1())
        f.UsuariosToolStripMenuItem1.Enabled = True
        Dim recibido As New Text.StringBuilder
        Dim escucha As TcpListener = ServidorDeCorreo(recibido)
        Try
            Responder(Sub() f.EnviarEmailsToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                If dlg Is Formularios.configuracion_correo Then
                                                                                    With Formularios.configuracion_correo
                                                                                        .TextBox1.Text = "127.0.0.1"
                                                                                        .TextBox2.Text = CStr(CType(escucha.LocalEndpoint, IPEndPoint).Port)
                                                                                        .CheckBox1.Checked = True
                                                                                        .TextBox3.Text = "club"
                                                                                        .TextBox4.Text = "clave"
                                                                                        .Button1.PerformClick()
                                                                                        .Button2.PerformClick()
                                                                                    End With
                                                                                End If
                                                                                If dlg IsNot Formularios.correo Then Exit Sub
                                                                                With Formularios.correo
                                                                                    .Button8.PerformClick()
                                                                                    .TextBox2.Text = "club@example.org"
                                                                                    .TextBox1.Text = "Club"
                                                                                    .Button3.PerformClick()
                                                                                    .para.Text = "socio@example.org"
                                                                                    .cc.Text = "copia@example.org"
                                                                                    .asunto.Text = "Aviso g1"
                                                                                    .mensaje.Text = "Hola"
                                                                                    .btnEnviar.PerformClick()
                                                                                End With
                                                                            End Sub)
        Finally
            escucha.Stop()
        End Try
        Assert.Equal("Enviado", Formularios.correo.Label8.Text)
        Assert.Equal("club@example.org", Ajustes.correo_desde)
        SyncLock recibido
            Assert.Contains(String.Join(Environment.NewLine, "AUTH LOGIN", "Y2x1Yg==", "Y2xhdmU="), recibido.ToString())
            Assert.Contains("RCPT TO:<socio@example.org>", recibido.ToString())
            Assert.Contains("RCPT TO:<copia@example.org>", recibido.ToString())
            Assert.Contains("Aviso g1", recibido.ToString())
        End SyncLock
    End Sub

    ' The update server is outside and refuses: no update is offered.
    <Fact>
    Public Sub V27_BuscarActualizacionesSinServidorNoOfreceNinguna()
        Dim f As form1 = Menu(F1())
        f.ToolStripMenuItem1.Enabled = True
        f.P_Act.Visible = True
        f.BuscarActualizacionesToolStripMenuItem.PerformClick()
        Assert.False(f.P_Act.Visible)
        Formularios.Actualizacion.ver.Text = ""
        Formularios.Actualizacion.Show()
        Try
            Dim vistos = Responder(Sub() Formularios.Actualizacion.Button1.PerformClick())
            Assert.Contains("No hay ninguna actualización disponible", String.Join("|", vistos))
        Finally
            Formularios.Actualizacion.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub V27_ConsolaPideSuCodigo()
        Dim f As form1 = F1()
        Dim codigo As String = Hex(Replace(Now.Date & Now.Hour, "/", ""))
        For Each bueno As Boolean In {False, True}
            Dim vistos = Responder(Sub() f.ToolStripSplitButton1.PerformClick(), Sub(dlg)
                                                                                     If dlg Is Formularios.consola Then
                                                                                         Formularios.consola.comando.Text = "numero maquina"
                                                                                         Formularios.consola.Button1.PerformClick()
                                                                                     ElseIf dlg.Controls.OfType(Of TextBox).Any() Then
                                                                                         dlg.Controls.OfType(Of TextBox).First().Text = If(bueno, codigo, "X")
                                                                                         dlg.AcceptButton.PerformClick()
                                                                                     End If
                                                                                 End Sub)
            Assert.Equal(Not bueno, String.Join("|", vistos).Contains("Codigo de Acceso a Consola Erroneo"))
            Assert.Equal(bueno, Formularios.consola.TextBox2.Text.Contains("El numero de maquina es"))
        Next
    End Sub

    <Fact>
    Public Sub V27_SoporteTecnicoSinElProgramaAvisa()
        Dim f As form1 = F1()
        Dim vistos = Responder(Sub() f.SoporteTécnicoOnlineToolStripMenuItem.PerformClick())
        Assert.Contains("Error intentando arrancar Soporte Tecnico", String.Join("|", vistos))
    End Sub

    ' V7: the kiosk's administrator opens the terminal setup and saves the main server's data: the
    ' program reconnects, and the server and password stay for the next start.
    <Fact>
    Public Sub V7_ConfiguracionDelTerminalDesdeElKiosko()
        Dim f As form1 = F1()
        Ajustes.servidor = "x" : Ajustes.password = "y"
        ' As kiosko_datos_de_usuario's "configuracion" button shows it.
        Formularios.Kiosko_configuracion.Show()
        Responder(Sub() Formularios.Kiosko_configuracion.Button1.PerformClick(), Sub(dlg)
                                                                                     If dlg IsNot Formularios.termi_configuracion Then Exit Sub
                                                                                     With Formularios.termi_configuracion
                                                                                         .serv.Text = "127.0.0.1"
                                                                                         .pass.Text = f.password.Text
                                                                                         .nbd.Text = "BS_PRO2"
                                                                                         .Button3.PerformClick()
                                                                                     End With
                                                                                 End Sub)
        Assert.Equal({"127.0.0.1", f.password.Text, "BS_PRO2"}, {Ajustes.servidor, Ajustes.password, Ajustes.n_bd})
        Assert.Contains("server=127.0.0.1;", f.constr)
        Assert.False(Formularios.termi_configuracion.Visible)
        Formularios.Kiosko_configuracion.Hide()
    End Sub

    ' V10: employee 903 still in (df "d") whose shift ended at 00:01, or 904 not in (df "f") whose
    ' shift began at 00:01; horario 903/904 the same every day.
    Private Sub Turno(ByVal id As Integer, ByVal df As String, ByVal he1 As String, ByVal hs1 As String)
        For Each t As String In {"fichajes", "monitorizacion", "monitorizacion_ent", "eventos_especiales"}
            Sql("DELETE FROM " & t & " WHERE codusuario = @p0", id)
        Next
        Sql("DELETE FROM horarios WHERE id = @p0", id)
        Dim dias As String() = {"l", "m", "x", "j", "v", "s", "d"}
        Dim cols As String = String.Join(", ", dias.Select(Function(d) d & "he1, " & d & "hs1, " & d & "he2, " & d & "hs2, " & d & "l"))
        Sql("INSERT INTO horarios(id, " & cols & ") VALUES(@p0, " & String.Join(", ", dias.Select(Function(d) "@p1, @p2, '00:00', '00:00', '1'")) & ")", id, he1, hs1)
        Sql("DELETE FROM usuarios WHERE id = @p0", id)
        Sql("INSERT INTO usuarios(id, nombre, apellidos, horario, activo, df) VALUES(@p0, 'Eva', 'Sanz', @p0, 1, @p1)", id, df)
        Ajustes.Usar_calendario = False
        ' Alarms fire only in the minute the delay equals their threshold: keep clear of a minute's end.
        If Now.Second > 50 Then Thread.Sleep((61 - Now.Second) * 1000)
    End Sub

    ' Minutes late since 00:01, worked out as the monitoring does (sTiempo_minutos on the time of day).
    Private Function Retraso() As Integer
        Return CInt(DateDiff(DateInterval.Minute, CDate("00:01"), CDate(Now.TimeOfDay.ToString)))
    End Function

    ' One tick of form1's Timer26, the monitoring timer the start enables when monitorizar_salidas is on.
    Private Sub Timer26(ByVal f As form1)
        GetType(form1).GetMethod("Timer26_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.Timer26, EventArgs.Empty})
    End Sub

    ' Late exit: listed once past the tolerance; alarm 1 clocks the employee out only in its own minute.
    <Fact>
    Public Sub V10_AlarmaDeSalidaTardiaFichaLaSalida()
        Dim f As form1 = F1()
        Turno(903, "d", "00:00", "00:01")
        With Formularios.Configuracion
            .CheckBox3.Checked = False : .CheckBox3.Checked = True
            .CheckBox12.Checked = False : .CheckBox12.Checked = True
            .TextBox1.Text = "0"
            .TextBox6.Text = "-1"
            For Each enSuMinuto As Boolean In {False, True}
                .TextBox5.Text = CStr(Retraso() + If(enSuMinuto, 0, 5))
                Timer26(f)
                Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM monitorizacion WHERE codusuario = '903'")))
                Assert.Equal(CLng(If(enSuMinuto, 1, 0)), CLng(Valor("SELECT COUNT(*) FROM fichajes WHERE codusuario = 903 AND ES = 'Salida' AND tipo = 'A' AND fecha = CURDATE()")))
            Next
        End With
    End Sub

    ' Late entry (monitorizar_entradas on): alarm 1 of the entries clocks the employee in.
    <Fact>
    Public Sub V10_AlarmaDeEntradaTardiaFichaLaEntrada()
        Dim f As form1 = F1()
        Turno(904, "f", "00:01", "23:59")
        Ajustes.monitorizar_entradas = "1"
        With Formularios.Configuracion
            .CheckBox43.Checked = False : .CheckBox43.Checked = True
            .TextBox16.Text = "0"
            .TextBox14.Text = "-1"
            .TextBox15.Text = CStr(Retraso())
        End With
        Timer26(f)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM monitorizacion_ent WHERE codusuario = '904'")))
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM fichajes WHERE codusuario = 904 AND ES = 'Entrada' AND tipo = 'A' AND fecha = CURDATE()")))
    End Sub

    ' V27: adap_22 at the start until its Listo: a menu unticked there stays hidden at the next start.
    <Fact>
    Public Sub V27_MenuOcultoEnAdap22SigueOcultoTrasReiniciar()
        Dim f As form1 = F1()
        Ajustes.adaptado_22 = ""
        Try
            Dim vistos As List(Of String) = Contestar(Of adap_22)(Sub() f.adaptaciones(), Sub(d)
                                                                                              d.v_u.Checked = True : d.v_u.Checked = False
                                                                                              d.Button1.PerformClick()
                                                                                          End Sub)
            ' The next start: a new form1 shows every menu until the start applies the choices.
            f.UsuariosToolStripMenuItem1.Visible = True
            vistos.AddRange(Responder(Sub() f.adaptaciones()))
            Assert.Equal(1, vistos.Where(Function(v) v.StartsWith("Adaptacion a version 2.2")).Count)
            Assert.False(f.UsuariosToolStripMenuItem1.Available)
            Assert.True(f.DepartamentosToolStripMenuItem1.Available)
        Finally
            f.UsuariosToolStripMenuItem1.Visible = True
        End Try
    End Sub

    ' V27: the VAT assistant at the start: "Si", one decimal, Finalizar: an article's price with VAT is
    ' its price without VAT plus the rate its iva picks (3: 21%), rounded, and 131 records it done.
    <Fact>
    Public Sub V27_AsistenteIvaRecalculaElPrecioConIva()
        Dim f As form1 = F1()
        Ajustes.adaptado_22 = "1"
        f.UPDATE_CONFIGURACION("0", 131)
        Sql("DELETE FROM articulos WHERE ID = 9027")
        Sql("INSERT INTO articulos (ID, descripcion, ps1, pc1, iva) VALUES (9027, 'Menu V27', 10.33, 0, 3)")
        Contestar(Of Adaptacion_IVA)(Sub() f.adaptaciones(), Sub(d)
                                                               d.Button1.PerformClick()
                                                               d.Button7.PerformClick()
                                                               d.Button3.PerformClick()
                                                           End Sub)
        Assert.Equal(12.5, CDbl(Valor("SELECT pc1 FROM articulos WHERE ID = 9027")))
        Assert.Equal("1", CStr(Valor("SELECT valor FROM configuracion WHERE id = 131")))
    End Sub
End Class
