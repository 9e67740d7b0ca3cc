Imports System.Net
Imports System.Net.Sockets

' V26: database create / backup / cleaning; V27: settings and service (configuration, language,
' notifications, console, e-mail to members through a mail server stand-in on 127.0.0.1, help).
Public Class Servicio
    Private ReadOnly Property Ajustes As VelveNor.My.MySettings
        Get
            Return VelveNor.My.MySettings.Default
        End Get
    End Property

    ' Pulsa el boton "Si" de un MessageBox.
    Private Shared Sub Si(ByVal dlg As Form)
        dlg.Controls.OfType(Of Button).First(Function(b) b.DialogResult = DialogResult.Yes).PerformClick()
    End Sub

    Private Function Menu(ByVal f As form1) As form1
        f.MenuStrip1.Enabled = True
        f.ConfiguracionToolStripMenuItem.Enabled = True
        Return f
    End Function

    <Fact>
    Public Sub V26_CrearBaseDeDatosDesdeElMenu()
        Dim f As form1 = Menu(F1())
        Dim nbd As String = Ajustes.n_bd
        Sql("DROP DATABASE IF EXISTS BS_G1_NUEVA")
        Try
            Responder(Sub() f.CrearBaseDeDatosToolStripMenuItem1.PerformClick(), Sub(dlg)
                                                                                     With Formularios.CrearBD
                                                                                         .serv.Text = f.server.Text
                                                                                         .port.Text = f.port_bd.Text
                                                                                         .usuario.Text = f.usu_bd.Text
                                                                                         .pass.Text = f.password.Text
                                                                                         .Nbd.Text = "BS_G1_NUEVA"
                                                                                         .CheckBox1.Checked = False
                                                                                         .Button1.PerformClick()
                                                                                     End With
                                                                                 End Sub)
            Assert.True(CLng(Valor("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'BS_G1_NUEVA'")) > 50)
            Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = 'BS_G1_NUEVA' AND table_name = 'camareros'")))
        Finally
            Ajustes.n_bd = nbd
            Ajustes.Save()
            Sql("DROP DATABASE IF EXISTS BS_G1_NUEVA")
        End Try
    End Sub

    <Fact>
    Public Sub V26_CopiaDeSeguridadDesdeElMenu()
        Dim f As form1 = Menu(F1())
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "g1_copia.sql")
        IO.File.Delete(ruta)
        Dim msg As New List(Of String)
        Responder(Sub() f.CopiaDeSeguridadDeLaBaseDeDatosToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                               Formularios.copia.TextBox1.Text = ruta
                                                                                               Formularios.copia.TextBox2.Text = ""
                                                                                               msg = Responder(Sub() Formularios.copia.Button1.PerformClick())
                                                                                           End Sub)
        Assert.Contains("Copia de seguridad creada", String.Join("|", msg))
        Assert.Contains("CREATE TABLE `camareros`", IO.File.ReadAllText(ruta))
    End Sub

    <Fact>
    Public Sub V26_LimpiezaVaciaLosArqueosSoloSiSeConfirma()
        Dim f As form1 = Menu(F1())
        Sql("INSERT INTO arqueos (local, tpv) VALUES ('g1', '1')")
        For Each confirma As Boolean In {False, True}
            Responder(Sub() f.LimpiezaDeDatosToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                   Responder(Sub() Formularios.Limpieza_de_datos.Button2.PerformClick(), If(confirma, New Action(Of Form)(AddressOf Si), Nothing))
                                                                               End Sub)
            Assert.Equal(CLng(If(confirma, 0, 1)), CLng(Valor("SELECT COUNT(*) FROM arqueos")))
        Next
    End Sub

    <Fact>
    Public Sub V27_ConfiguracionGuardaElAforo()
        Dim f As form1 = Menu(F1())
        Dim aforo As String = Ajustes.aforo_max
        Try
            Responder(Sub() f.ConfiguracionToolStripMenuItem1.PerformClick(), Sub(dlg)
                                                                                  Formularios.Configuracion.TextBox4.Text = "77"
                                                                                  Formularios.Configuracion.Button4.PerformClick()
                                                                              End Sub)
            Assert.Equal("77", Ajustes.aforo_max)
            Assert.Equal("77", Formularios.ult_Acceso.af_max.Text)
        Finally
            Ajustes.aforo_max = aforo
            Ajustes.Save()
        End Try
    End Sub

    <Fact>
    Public Sub V27_IdiomaEspañolRotulaYGuarda()
        Dim f As form1 = Menu(F1())
        GetType(form1).GetField("postcarga", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
        Dim idioma As String = Ajustes.idioma
        Try
            f.EspañolToolStripMenuItem.Checked = False
            f.EnglishToolStripMenuItem.Checked = True
            f.idioma_2()
            f.EspañolToolStripMenuItem.PerformClick()
            Assert.Equal("1", Ajustes.idioma)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
            Assert.NotEqual("Settings", f.ConfiguracionToolStripMenuItem.Text)
        Finally
            Ajustes.idioma = idioma
            Ajustes.Save()
        End Try
    End Sub

    <Fact>
    Public Sub V27_NotificacionesInternasListaLasDeHoy()
        Dim f As form1 = Menu(F1())
        f.insertar_notificacion("Prueba g1 notificacion", "0")
        Responder(Sub() f.NotificacionesInternasToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                      With Formularios.notificaciones
                                                                                          .fechalistados1.Text = Format(Now.Date, "yyyy/MM/dd")
                                                                                          .fechalistados2.Text = Format(Now.Date, "yyyy/MM/dd")
                                                                                          .que.Text = "Prueba g1"
                                                                                          .Button1.PerformClick()
                                                                                      End With
                                                                                  End Sub)
        Assert.Equal(1, Formularios.notificaciones.Datagrid1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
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
    Public Sub V27_CorreoASociosPorElServidorDeCorreo()
        Dim f As form1 = Menu(F1())
        f.UsuariosToolStripMenuItem1.Enabled = True
        Dim recibido As New Text.StringBuilder
        Dim escucha As New TcpListener(IPAddress.Loopback, 25)
        escucha.Start()
        Dim hilo As New Thread(Sub()
                                   Using c As TcpClient = escucha.AcceptTcpClient(), s = c.GetStream(), r As New IO.StreamReader(s), w As New IO.StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                                       w.WriteLine("220 localhost")
                                       Dim datos As Boolean = False
                                       Do
                                           Dim l As String = r.ReadLine()
                                           If l Is Nothing Then Exit Do
                                           If datos Then
                                               If l = "." Then datos = False : w.WriteLine("250 OK") Else recibido.AppendLine(l)
                                           ElseIf l.StartsWith("DATA") Then
                                               datos = True : w.WriteLine("354 Go")
                                           ElseIf l.StartsWith("QUIT") Then
                                               w.WriteLine("221 Bye") : Exit Do
                                           Else
                                               w.WriteLine("250 OK")
                                           End If
                                       Loop
                                   End Using
                               End Sub) With {.IsBackground = True}
        hilo.Start()
        Try
            Responder(Sub() f.EnviarEmailsToolStripMenuItem.PerformClick(), Sub(dlg)
                                                                                With Formularios.correo
                                                                                    .para.Text = "socio@example.org"
                                                                                    .asunto.Text = "Aviso g1"
                                                                                    .mensaje.Text = "Hola"
                                                                                    .btnEnviar.PerformClick()
                                                                                End With
                                                                            End Sub)
            hilo.Join(5000)
        Finally
            escucha.Stop()
        End Try
        Assert.Equal("Enviado", Formularios.correo.Label8.Text)
        Assert.Contains("Aviso g1", recibido.ToString())
    End Sub

    <Fact>
    Public Sub V27_SoporteTecnicoSinElProgramaAvisa()
        Dim f As form1 = F1()
        Dim vistos = Responder(Sub() f.SoporteTécnicoOnlineToolStripMenuItem.PerformClick())
        Assert.Contains("Error intentando arrancar Soporte Tecnico", String.Join("|", vistos))
    End Sub
End Class
