' What every VelveNor test stands on: the program's own default instances (My.Forms), started as
' iniciar_todo_termi goes on past the licence check (from "ir:"), on the test database BS_PRO2
' that build-and-test.sh loads fresh from 001_VelveNor/sql/BS_PRO2.sql before the tests.
Friend Module Programa
    Private m_bIniciado As Boolean
    ' What the start leaves: the settings, form1's connection fields, the culture.
    Private ReadOnly m_oAjustes As New Dictionary(Of String, Object)
    Private m_oConexion As String(), m_oCultura As Globalization.CultureInfo

    Private Function Conexion(ByVal f As form1) As String()
        Return {f.server.Text, f.port_bd.Text, f.usu_bd.Text, f.password.Text, f.server2.Text, f.port_bd2.Text, f.usu_bd2.Text, f.password2.Text, f.constr}
    End Function

    ''' <summary>Puts back what a test may have changed and the next one relies on, as F1 left it:
    ''' the settings, the database connection, the culture; and the windows a failed test left open.</summary>
    Public Sub Restablecer()
        Dim f As form1 = F1()
        For Each p In m_oAjustes
            If Not Equals(VelveNor.My.MySettings.Default(p.Key), p.Value) Then VelveNor.My.MySettings.Default(p.Key) = p.Value
        Next
        If Not Conexion(f).SequenceEqual(m_oConexion) Then
            f.server.Text = m_oConexion(0) : f.port_bd.Text = m_oConexion(1) : f.usu_bd.Text = m_oConexion(2) : f.password.Text = m_oConexion(3)
            f.server2.Text = m_oConexion(4) : f.port_bd2.Text = m_oConexion(5) : f.usu_bd2.Text = m_oConexion(6) : f.password2.Text = m_oConexion(7)
            f.Conexion()
        End If
        Thread.CurrentThread.CurrentCulture = m_oCultura
        ' A modal window still open here was left by a failed test (no modal loop runs between tests):
        ' the program gets a new one at its next use.
        For Each c As Reflection.PropertyInfo In Formularios.GetType().GetProperties()
            Dim v As Form = TryCast(Formularios.GetType().GetField("m_" & c.Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)?.GetValue(Formularios), Form)
            If v IsNot Nothing AndAlso v IsNot f AndAlso Not v.IsDisposed AndAlso v.Modal Then
                SoltarDueños()
                c.SetValue(Formularios, Nothing)
            End If
        Next
        For Each v As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            v.Owner = Nothing
            v.Dispose()
        Next
        f.Enabled = True
    End Sub

    ''' <summary>Mono gives each dialog the active form as owner; left to the finalizers at the end, the
    ''' owners' layout throws (GDI+) and the run fails: the ties of the program's forms are undone.</summary>
    Public Sub SoltarDueños()
        For Each c As Reflection.FieldInfo In Formularios.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Dim f As Form = TryCast(c.GetValue(Formularios), Form)
            If f Is Nothing Then Continue For
            For Each o As Form In f.OwnedForms
                o.Owner = Nothing
            Next
            f.Owner = Nothing
        Next
    End Sub

    ''' <summary>The program's forms, as its own code reaches them.</summary>
    Public ReadOnly Property Formularios As VelveNor.My.MyProject.MyForms
        Get
            Return VelveNor.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>form1 connected to the database, as the start leaves it behind the licence check.</summary>
    Public Function F1() As form1
        Dim f As form1 = Formularios.form1
        If Not m_bIniciado Then
            m_bIniciado = True
            resolucion.Mostrar_dias_calendarios() ' as resolucion.Main does before any form
            Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Programa).Assembly.Location)
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
            f.server.Text = VelveNor.My.MySettings.Default.servidor
            f.port_bd.Text = If(Environment.GetEnvironmentVariable("VELVENOR_DB_PORT"), VelveNor.My.MySettings.Default.port_servidor_principal)
            f.usu_bd.Text = VelveNor.My.MySettings.Default.usuario_principal
            f.password.Text = VelveNor.My.MySettings.Default.password
            f.KBIOMAXctl1 = New KNet.BioNet
            f.Conexion()
            NSDK.NSDK_Ini() ' the fingerprint SDK, as the start opens it (form1.ArranqueConfiguracion.vb)
            f.MenuStrip1.Enabled = True
            ' No tray balloons: Mono's NotifyIcon balloon can crash the test domain's unload.
            VelveNor.My.MySettings.Default.no_globos = "1"
            For Each p As Configuration.SettingsProperty In VelveNor.My.MySettings.Default.Properties
                m_oAjustes(p.Name) = VelveNor.My.MySettings.Default(p.Name)
            Next
            m_oConexion = Conexion(f)
            m_oCultura = Thread.CurrentThread.CurrentCulture
        End If
        Return f
    End Function

    ''' <summary>Runs a statement on the test database (for a test's own rows and checks).</summary>
    Public Sub Sql(ByVal sTexto As String, ByVal ParamArray oValores() As Object)
        Using c As New MySqlConnection(F1.constr), cmd As New MySqlCommand(sTexto, c)
            For i As Integer = 0 To oValores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, oValores(i))
            Next
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The first column of the first row of a query, or Nothing.</summary>
    Public Function Valor(ByVal sTexto As String, ByVal ParamArray oValores() As Object) As Object
        Using c As New MySqlConnection(F1.constr), cmd As New MySqlCommand(sTexto, c)
            For i As Integer = 0 To oValores.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, oValores(i))
            Next
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs accion as a user would go through it: each modal window it opens (a dialog or a
    ''' message box) is handed to respuesta, which may fill it and click its buttons, and is closed
    ''' if still open. Returns the text of each such window: its title and its controls' texts.</summary>
    Public Function Responder(ByVal accion As Action, Optional ByVal respuesta As Action(Of Form) = Nothing) As List(Of String)
        Dim vistos As New List(Of String)
        Responder(accion, respuesta, vistos, New HashSet(Of Form), Function(x) x.Modal)
        Return vistos
    End Function

    ''' <summary>Responder where only the windows of type T, modal or not, are handed to respuesta;
    ''' the other modal ones are just closed.</summary>
    Public Function Contestar(Of T As Form)(ByVal accion As Action, ByVal respuesta As Action(Of T)) As List(Of String)
        Dim vistos As New List(Of String)
        Responder(accion, Sub(f)
                              If TypeOf f Is T Then respuesta(DirectCast(f, T))
                          End Sub, vistos, New HashSet(Of Form), Function(x) x.Modal OrElse TypeOf x Is T)
        Return vistos
    End Function

    ' The Responder calls running, the last one innermost: only that one answers a new window.
    Private ReadOnly m_oEnCurso As New List(Of Object)

    ' A window opened from inside respuesta (a nested modal loop) is answered by the same respuesta
    ' through a new timer (the running one does not tick again until respuesta returns), unless
    ' respuesta calls Responder itself: then that one answers.
    Private Sub Responder(ByVal accion As Action, ByVal respuesta As Action(Of Form), ByVal vistos As List(Of String), ByVal enCurso As HashSet(Of Form), ByVal cual As Func(Of Form, Boolean))
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim antes As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        AddHandler t.Tick, Sub()
                               If m_oEnCurso.Last() IsNot t Then Exit Sub
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) cual(x) AndAlso x.Visible AndAlso Not enCurso.Contains(x) AndAlso Not antes.Contains(x))
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               enCurso.Add(f)
                               Dim oMsg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               vistos.Add(f.Text & ": " & If(oMsg IsNot Nothing, oMsg.GetValue(f) & " ", "") & Textos(f))
                               If respuesta IsNot Nothing Then Responder(Sub() respuesta(f), respuesta, vistos, enCurso, cual)
                               If f.Visible Then f.Close()
                               ' Mono leaves a dialog that had a dialog of its own disabled, and Close passes it by (it is enabled again below).
                               If f.Visible Then f.Hide()
                               For Each o As Form In enCurso
                                   o.Enabled = True
                               Next
                               enCurso.Remove(f)
                               t.Start()
                           End Sub
        t.Start()
        m_oEnCurso.Add(t)
        Try
            accion()
        Finally
            m_oEnCurso.Remove(t)
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    ''' <summary>A click (or another event: metodo, e) as the user's hand gives it, where PerformClick
    ''' does not reach (a window not shown, a panel, a grid cell).</summary>
    Public Sub Pulsar(ByVal c As Control, Optional ByVal metodo As String = "OnClick", Optional ByVal e As EventArgs = Nothing)
        e = If(e, EventArgs.Empty)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Day d picked on a pop-up calendar as the user's hand picks it: a click on its cell
    ''' (found by HitTest). Returns the dark pixels the cell showed before: its number, if drawn.</summary>
    Public Function ElegirDia(ByVal c As MonthCalendar, ByVal d As Date) As Integer
        Dim celda = (From y In Enumerable.Range(0, c.Height) From x In Enumerable.Range(0, c.Width)
                     Let h = c.HitTest(x, y) Where h.HitArea = MonthCalendar.HitArea.Date AndAlso h.Time.Date = d Select New Drawing.Point(x, y)).ToList()
        Dim b As New Drawing.Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Drawing.Rectangle(0, 0, c.Width, c.Height))
        Dim tinta As Integer = celda.Where(Function(p) b.GetPixel(p.X, p.Y).GetBrightness() < 0.4).Count()
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, celda(celda.Count \ 2).X, celda(celda.Count \ 2).Y, 0)
        Pulsar(c, "OnMouseDown", e)
        Pulsar(c, "OnMouseUp", e)
        Return tinta
    End Function

    Private Function Textos(ByVal c As Control) As String
        Return String.Join(" ", c.Controls.Cast(Of Control).Select(Function(h) (h.Text & " " & Textos(h)).Trim()).Where(Function(s) s <> ""))
    End Function

    ' Opens the till from form1's button as the user does (the opening-notes dialog first), runs
    ' accion on it and leaves it with Salir (enabled again: Mono leaves it disabled after a dialog of its own).
    Public Sub EnLaTpv(ByVal accion As Action(Of tpv))
        Dim f As form1 = F1()
        f.ntpv.Text = "1"
        f.Nlocal.Text = "1"
        Formularios.tpv.Enabled = True
        Responder(Sub() Pulsar(f.Button1), Sub(d)
                                               Dim t = TryCast(d, tpv)
                                               If t Is Nothing Then Exit Sub
                                               accion(t)
                                               t.Enabled = True
                                               t.Button1.PerformClick()
                                           End Sub)
    End Sub

    ' The kiosk's home screen shown alone (the other kiosk windows hidden), then boton of it pressed.
    Public Sub EnElKiosko(ByVal boton As Button)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType.Name.ToLower.StartsWith("kiosko_") Then f.Hide()
        Next
        Formularios.Kiosko_inicio.Show()
        boton.PerformClick()
    End Sub

    ' Usuarios, the member found by sBuscar, Modificar: once the card (listusu) shows sNombre, runs
    ' accion on it.
    Public Sub EnLaFichaDelSocio(ByVal sBuscar As String, ByVal sNombre As String, ByVal accion As Action(Of listusu))
        Dim u As Usuarios = Formularios.Usuarios
        Dim l As listusu = Formularios.listusu
        Responder(Sub() F1.AltaUsuariosToolStripMenuItem.PerformClick(),
                  Sub(d)
                      If d IsNot u Then Exit Sub
                      u.CheckBox1.Checked = False : u.CheckBox3.Checked = False
                      u.que.Text = sBuscar
                      Pulsar(u.DataGrid4, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                      Responder(Sub() u.Modificar.PerformClick(),
                                Sub(v)
                                    If v IsNot l Then Exit Sub
                                    Dim fin As Date = Now.AddSeconds(5)
                                    While l.nombre.Text <> sNombre AndAlso Now < fin
                                        Application.DoEvents()
                                    End While
                                    accion(l)
                                End Sub)
                  End Sub)
    End Sub

    ' The last job id on the queue PDF (0 if none yet).
    Public Function UltimoTrabajo() As Integer
        Return Ejecutar("lpstat", "-W all -o PDF").Split(CChar(vbLf)).Where(Function(l) l.StartsWith("PDF-")).Select(Function(l) CInt(l.Split(" "c)(0).Substring(4))).DefaultIfEmpty(0).Max()
    End Function

    ' The text of the pages of the jobs after job antes, once printed: the queue writes each job to
    ' ~/PDF as a file ending "job_N.pdf", which Ghostscript reads back as text.
    Public Function Impreso(ByVal antes As Integer) As String
        Dim texto As String = ""
        For n As Integer = antes + 1 To UltimoTrabajo()
            Dim fin As Date = Now.AddSeconds(30)
            While Not Ejecutar("lpstat", "-W completed -o PDF").Contains("PDF-" & n & " ") AndAlso Now < fin
                Thread.Sleep(200)
            End While
            For Each f As String In IO.Directory.GetFiles(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"), "*job_" & n & ".pdf")
                texto &= Ejecutar("gs", "-q -sDEVICE=txtwrite -o - " & f)
            Next
        Next
        Return texto
    End Function

    Public Function Ejecutar(ByVal programa As String, ByVal args As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo(programa, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim s As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return s
    End Function
End Module

''' <summary>Every test class: each test starts from the state the start leaves (Restablecer) and
''' undoes the ties between windows when it ends.</summary>
Public MustInherit Class Prueba
    Implements IDisposable

    Public Sub New()
        Restablecer()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SoltarDueños()
    End Sub
End Class
