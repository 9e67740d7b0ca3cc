' V1: the start, behind the licence check: settings give the connection and the database answers;
' the licence check itself refuses; form1's own Load behind a trial; the trial is not begun again.
' V2: login/logout and menu permissions. V3: staff list/new/edit.
Public Class Arranque
    Inherits Prueba

    ' form1 started once as resolucion.Main starts it (the dialogs' watch, then Show runs its Load):
    ' a new user's first start, whose licence dialog begins the trial (an e-mail and "Version de
    ' Prueba"). The USB reader's loop (hamster_II_Activo) then runs until something ends it: a timer
    ' notes whether form1's Load is still under it and ends it (CancelCapture, and a finger that the
    ' debounce Timer29 leaves alone). True if Load was under the loop (or the loop never ran).
    Private Shared s_bLoadBajoElBucle As Boolean?

    Private Shared Function Arrancar() As Boolean
        If s_bLoadBajoElBucle.HasValue Then Return s_bLoadBajoElBucle.Value
        resolucion.Vigilar_dialogos()
        s_bLoadBajoElBucle = Arrancar(Sub() F1().Show(), Sub(d)
                                                            If d IsNot Formularios.registro OrElse Not Formularios.registro.Button3.Enabled Then Exit Sub
                                                            Formularios.registro.email.Text = "nuevo@g16.example"
                                                            Formularios.registro.Button3.PerformClick()
                                                        End Sub)
        Return s_bLoadBajoElBucle.GetValueOrDefault(True)
    End Function

    ' Login from the menu as the user makes it: the dialog (Identificacion) answered with usuario and
    ' password, Entrar; the messages shown.
    Private Shared Function Entrar(ByVal f As form1, ByVal sUsuario As String, ByVal sPassword As String) As List(Of String)
        f.LoginToolStripMenuItem.Text = "Login"
        Return Responder(Sub() f.LoginToolStripMenuItem.PerformClick(), Sub(d)
                                                                             If d IsNot Formularios.Identificacion Then Exit Sub
                                                                             Formularios.Identificacion.usuario.Text = sUsuario
                                                                             Formularios.Identificacion.password.Text = sPassword
                                                                             Formularios.Identificacion.Button1.PerformClick()
                                                                         End Sub)
    End Function

    ' A start (inicio) whose dialogs respuesta answers, and the USB reader's loop it leaves ended as
    ' above: whether Load was under the loop (Nothing if the loop never ran).
    Private Shared Function Arrancar(ByVal inicio As Action, ByVal respuesta As Action(Of Form)) As Boolean?
        Dim f As form1 = F1(), sDedo As String = IO.Path.Combine(IO.Path.GetTempPath(), "NBioBSP.finger")
        Dim bBajo As Boolean? = Nothing
        Dim t As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim pila = New StackTrace().GetFrames().Select(Function(m) m.GetMethod().Name).ToList()
                               If Not pila.Contains("hamster_II_Activo") Then Exit Sub
                               t.Stop()
                               bBajo = pila.Contains("iniciar_todo_termi")
                               GetType(form1).GetField("CancelCapture", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
                               f.Timer29.Enabled = True
                               IO.File.WriteAllText(sDedo, "0")
                           End Sub
        t.Start()
        Try
            Responder(inicio, respuesta)
            Dim dFin As Date = Now.AddSeconds(30)
            While Not bBajo.HasValue AndAlso Now < dFin
                Application.DoEvents()
            End While
        Finally
            t.Dispose()
            IO.File.Delete(sDedo)
        End Try
        Return bBajo
    End Function

    <Fact>
    Public Sub V1_LoadDeForm1VuelveYLuegoCorreElLectorUSB()
        Assert.False(Arrancar())
    End Sub

    <Fact>
    Public Sub V1_RegistrarDesdeElMenuNoEmpiezaOtraPrueba()
        Dim f As form1 = F1()
        Arrancar()
        Dim r As registro = Formularios.registro
        ' A trial begun five days ago in the licence dialog, then Ayuda > Registrar and "Version de Prueba" again.
        Responder(Sub() r.ShowDialog(), Sub(d)
                                           If d IsNot r Then Exit Sub
                                           r.email.Text = "nuevo@g16.example"
                                           r.Button3.PerformClick()
                                       End Sub)
        Dim dInicio As Date = Now.Date.AddDays(-5)
        VelveNor.My.MySettings.Default.f_prueba = dInicio
        Responder(Sub() f.RegistrarDCPToolStripMenuItem.PerformClick(), Sub(d)
                                                                          If d Is r Then r.Button3.PerformClick()
                                                                      End Sub)
        Assert.Equal(dInicio, VelveNor.My.MySettings.Default.f_prueba)
        Assert.Equal("1", VelveNor.My.MySettings.Default.prueba)
    End Sub

    <Fact>
    Public Sub V1_ConexionAbreLaBaseDeDatos()
        Dim f As form1 = F1()
        f.Conexion()
        Assert.Contains("uid=root;", f.constr)
        Assert.True(f.Timer7.Enabled)
        Assert.True(f.NotifyIcon1.Visible)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM CONFIGURACION WHERE id = 26")))
    End Sub

    <Fact>
    Public Sub V1_SinBaseDeDatosAbreCrearBD()
        Dim f As form1 = F1()
        Dim puerto As String = f.port_bd.Text
        f.port_bd.Text = "1"
        Try
            Dim vistos = Responder(Sub() f.Conexion())
            Assert.Single(vistos)
            Assert.StartsWith(Formularios.CrearBD.Text & ":", vistos(0))
        Finally
            f.port_bd.Text = puerto
            f.Conexion()
        End Try
    End Sub

    <Fact>
    Public Sub V1_ConLosAjustesPorDefectoNoHayRegistroNiPrueba()
        Assert.NotEqual("1", VelveNor.My.MySettings.Default.registrado)
        Assert.NotEqual("1", VelveNor.My.MySettings.Default.prueba)
    End Sub

    <Fact>
    Public Sub V1_ElServidorDeLicenciasRechazaLaActivacion()
        F1()
        Dim r As registro = Formularios.registro
        Dim vistos = Responder(Sub() r.ShowDialog(), Sub(dlg)
                                                          If dlg IsNot r Then Exit Sub
                                                          r.nserie.Text = r.Label9.Text
                                                          r.nmaquina.Text = "PC1"
                                                          r.registradoa.Text = "Empresa"
                                                          r.email.Text = "a@b.c"
                                                          r.Button1.PerformClick()
                                                      End Sub)
        Assert.Equal(2, vistos.Count)
        Assert.Contains("No coinciden con ninguna de las licencias", vistos(1))
        Assert.NotEqual("1", VelveNor.My.MySettings.Default.registrado)
    End Sub

    <Fact>
    Public Sub V2_LoginDaLosMenusDelVendedorYLogoutLosQuita()
        Dim f As form1 = F1()
        Sql("DELETE FROM camareros WHERE usuario = 'ana'")
        Sql("INSERT INTO camareros (id, usuario, nombre, apellidos, activo, encargado, gestion, password, filename, configuracion, ventas) VALUES (901, 'ana', 'Ana', 'Ruiz', '1', '0', '0', 'pw', 'x.jpg', 1, 0)")
        f.MenuStrip1.Enabled = True
        Entrar(f, "ana", "pw")
        ' Once form1 is started (Arrancar), the hidden dialog leaves it disabled until the start's watch ticks.
        Dim dFin As Date = Now.AddSeconds(2)
        While Not f.Enabled AndAlso Now < dFin
            Application.DoEvents()
        End While
        Assert.Equal("Logout", f.LoginToolStripMenuItem.Text)
        Assert.Equal("ana", f.UsuarioToolStripMenuItem.Text)
        Assert.True(f.ConfiguracionToolStripMenuItem.Enabled)
        Assert.False(f.VentasToolStripMenuItem.Enabled)
        f.LoginToolStripMenuItem.PerformClick()
        Assert.Equal("Login", f.LoginToolStripMenuItem.Text)
        Assert.False(f.ConfiguracionToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub V2_PasswordErroneoOVendedorInactivoNoEntran()
        Dim f As form1 = F1()
        Sql("DELETE FROM camareros WHERE usuario IN ('luis', 'eva')")
        Sql("INSERT INTO camareros (id, usuario, activo, password, filename) VALUES (902, 'luis', '1', 'bien', 'x.jpg'), (903, 'eva', '0', 'pw', 'x.jpg')")
        f.MenuStrip1.Enabled = True
        For Each intento In {({"luis", "mal"}), ({"eva", "pw"})}
            Dim msg = Entrar(f, intento(0), intento(1))
            Assert.Contains("Usuario o password incorrecto", String.Join("|", msg))
            Assert.Equal("Login", f.LoginToolStripMenuItem.Text)
        Next
    End Sub

    <Fact>
    Public Sub V3_AltaYModificacionDeVendedorDesdeLaLista()
        Dim f As form1 = F1()
        Sql("DELETE FROM camareros WHERE usuario = 'pepe'")
        f.MenuStrip1.Enabled = True
        f.usuariosCamarerosToolStripMenuItem.Enabled = True
        Dim v As Vendedores = Formularios.Vendedores
        Dim msg As New List(Of String)
        Assert.Single(Responder(Sub() f.usuariosCamarerosToolStripMenuItem.PerformClick()))
        v.Show()
        Try
            msg = Responder(Sub() v.Button2.PerformClick(), Sub(alta)
                                                                If alta IsNot Formularios.altacama Then Exit Sub
                                                                With Formularios.altacama
                                                                    .nombrealta.Text = "Pepe"
                                                                    .apellidosalta.Text = "Gil"
                                                                    .usuario.Text = "pepe"
                                                                    .pw1.Text = "1234"
                                                                    .pw2.Text = "1234"
                                                                    .CheckBox1.Checked = True
                                                                    .v_conf.Checked = True
                                                                    .Button1.PerformClick()
                                                                    .Button2.PerformClick()
                                                                End With
                                                            End Sub)
            Dim fila As Integer = v.DataGrid4.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("nombre").Value) = "Pepe").Index
            Responder(Sub() Pulsar(v.DataGrid4, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, fila)),
                      Sub(edita)
                          If edita IsNot Formularios.listcama Then Exit Sub
                          Formularios.listcama.nombre.Text = "José"
                          Formularios.listcama.guar.PerformClick()
                      End Sub)
        Finally
            v.Hide()
        End Try
        Assert.Single(msg)
        Assert.Equal("José", CStr(Valor("SELECT nombre FROM camareros WHERE usuario = 'pepe'")))
        Assert.Equal("1234", CStr(Valor("SELECT password FROM camareros WHERE usuario = 'pepe'")))
        Assert.Equal(1, CInt(Valor("SELECT configuracion FROM camareros WHERE usuario = 'pepe'")))
    End Sub

    ' V37: the staff member BS_PRO2 ships (admin) opened from Vendedores, its password changed and
    ' saved in listcama; Login admin with the new one enters.
    <Fact>
    Public Sub V37_AdministradorEnviadoSeAbreYCambiaSuPassword()
        Dim f As form1 = F1()
        f.MenuStrip1.Enabled = True
        f.usuariosCamarerosToolStripMenuItem.Enabled = True
        Dim v As Vendedores = Formularios.Vendedores
        Responder(Sub() f.usuariosCamarerosToolStripMenuItem.PerformClick())
        v.Show()
        Try
            Dim fila As Integer = v.DataGrid4.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("nombre").Value) = "Administrador").Index
            Responder(Sub() Pulsar(v.DataGrid4, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, fila)),
                      Sub(edita)
                          If edita IsNot Formularios.listcama Then Exit Sub
                          Formularios.listcama.pw1.Text = "nueva37"
                          Formularios.listcama.pw2.Text = "nueva37"
                          Formularios.listcama.guar.PerformClick()
                      End Sub)
            v.Hide()
            Assert.Equal("nueva37", CStr(Valor("SELECT password FROM camareros WHERE id = 1 AND usuario = 'admin'")))
            Entrar(f, "admin", "nueva37")
            Assert.Equal("Logout", f.LoginToolStripMenuItem.Text)
            f.LoginToolStripMenuItem.PerformClick()
        Finally
            v.Hide()
            Sql("UPDATE camareros SET password = 'admin' WHERE id = 1")
        End Try
    End Sub

    <Fact>
    Public Sub V3_PasswordsDistintosNoDanDeAlta()
        F1()
        Sql("DELETE FROM camareros WHERE usuario = 'rosa'")
        Dim msg = Responder(Sub() Formularios.altacama.ShowDialog(), Sub(alta)
                                                                         If alta IsNot Formularios.altacama Then Exit Sub
                                                                         With Formularios.altacama
                                                                             .ncod.Text = "950"
                                                                             .usuario.Text = "rosa"
                                                                             .pw1.Text = "a"
                                                                             .pw2.Text = "b"
                                                                             .Button1.PerformClick()
                                                                         End With
                                                                     End Sub)
        Assert.Contains("Los passwords no coinciden", String.Join("|", msg))
        Assert.Equal(CLng(0), CLng(Valor("SELECT COUNT(*) FROM camareros WHERE usuario = 'rosa'")))
    End Sub

    ' V30: a later start (the trial running) where adap_22 is answered with "Usar Opciones gestion
    ' deportiva" ticked and Familias / Articulos ticked then unticked, then Listo: it ends with the
    ' menu of a new form1 (disabled until then) usable, the loading picture hidden, the sports menus
    ' as their boxes left them, and Login admin/admin enters.
    <Fact>
    Public Sub V30_ArranqueConGestionDeportivaDejaElMenuUsable()
        Dim f As form1 = F1()
        Arrancar()
        VelveNor.My.MySettings.Default.prueba = "1"
        VelveNor.My.MySettings.Default.f_prueba = Now.Date
        VelveNor.My.MySettings.Default.adaptado_22 = ""
        f.MenuStrip1.Enabled = False
        Try
            Arrancar(Sub() f.iniciar_todo_termi(), Sub(d)
                                                       Dim a As adap_22 = TryCast(d, adap_22)
                                                       If a Is Nothing Then Exit Sub
                                                       a.CheckBox4.Checked = True
                                                       a.v_fa.Checked = True : a.v_fa.Checked = False
                                                       a.Button1.PerformClick()
                                                   End Sub)
            ' The window shown (as a double click on the tray icon does) once the dialogs' watch enables it.
            f.Show()
            Dim dFin As Date = Now.AddSeconds(2)
            While Not f.Enabled AndAlso Now < dFin
                Application.DoEvents()
            End While
            Assert.True(f.MenuStrip1.Enabled)
            Assert.False(f.PictureBox6.Visible)
            Assert.True(f.iadok.Visible)
            Assert.False(f.FamiliasToolStripMenuItem.Available)
            Assert.True(f.VentasToolStripMenuItem.Available)
            Entrar(f, "admin", "admin")
            Assert.Equal("Logout", f.LoginToolStripMenuItem.Text)
            f.LoginToolStripMenuItem.PerformClick()
        Finally
            f.FamiliasToolStripMenuItem.Visible = True
            f.MenuStrip1.Enabled = True
        End Try
    End Sub

    ' V9: Control de Puertas' Cerrar fades it out and shows the main window (loaded by the start): the
    ' dialogs' watch takes the faded window off the screen; shown again from the menu, it is drawn in full.
    <Fact>
    Public Sub V9_CerrarControlDePuertasLaQuitaDeLaPantalla()
        Dim f As form1 = F1()
        Arrancar()
        Dim v As ventcontrol = Formularios.ventcontrol
        f.VerEstadoDePuertasToolStripMenuItem.PerformClick()
        v.Button4.PerformClick()
        Dim dFin As Date = Now.AddSeconds(5)
        While v.Visible AndAlso Now < dFin
            Application.DoEvents()
        End While
        Assert.False(v.Visible, "Control de Puertas still shown")
        Assert.True(f.Visible AndAlso f.Enabled)
        f.VerEstadoDePuertasToolStripMenuItem.PerformClick()
        Assert.True(v.Visible)
        Assert.Equal(1.0, v.Opacity)
        v.Hide()
    End Sub
End Class
