' What every VelveNor test stands on: the program's own default instances (My.Forms), started as
' iniciar_todo_termi goes on past the licence check (from "ir:"), on the test database BS_PRO2
' that build-and-test.sh loads fresh from 001_VelveNor/sql/BS_PRO2.sql before the tests.
Friend Module Programa
    Private m_bIniciado As Boolean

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
            Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(Programa).Assembly.Location)
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
            f.server.Text = VelveNor.My.MySettings.Default.servidor
            f.port_bd.Text = If(Environment.GetEnvironmentVariable("VELVENOR_DB_PORT"), VelveNor.My.MySettings.Default.port_servidor_principal)
            f.usu_bd.Text = VelveNor.My.MySettings.Default.usuario_principal
            f.password.Text = VelveNor.My.MySettings.Default.password
            f.KBIOMAXctl1 = New KNet.BioNet
            f.Conexion()
            f.MenuStrip1.Enabled = True
            ' No tray balloons: Mono's NotifyIcon balloon can crash the test domain's unload.
            VelveNor.My.MySettings.Default.no_globos = "1"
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
        Responder(accion, respuesta, vistos, New HashSet(Of Form))
        Return vistos
    End Function

    ' A window opened from inside respuesta (a nested modal loop) is answered by the same respuesta
    ' through a new timer: the running one does not tick again until respuesta returns.
    Private Sub Responder(ByVal accion As Action, ByVal respuesta As Action(Of Form), ByVal vistos As List(Of String), ByVal enCurso As HashSet(Of Form))
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim antes As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not enCurso.Contains(x) AndAlso Not antes.Contains(x))
                               If f Is Nothing Then Exit Sub
                               t.Stop()
                               enCurso.Add(f)
                               Dim oMsg = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                               vistos.Add(f.Text & ": " & If(oMsg IsNot Nothing, oMsg.GetValue(f) & " ", "") & Textos(f))
                               If respuesta IsNot Nothing Then Responder(Sub() respuesta(f), respuesta, vistos, enCurso)
                               If f.Visible Then f.Close()
                               ' Mono leaves a dialog that had a dialog of its own disabled, and Close passes it by.
                               If f.Visible Then f.Hide()
                               enCurso.Remove(f)
                               For Each o As Form In enCurso
                                   o.Enabled = True
                               Next
                               t.Start()
                           End Sub
        t.Start()
        Try
            accion()
        Finally
            t.Stop()
            t.Dispose()
        End Try
    End Sub

    Private Function Textos(ByVal c As Control) As String
        Return String.Join(" ", c.Controls.Cast(Of Control).Select(Function(h) (h.Text & " " & Textos(h)).Trim()).Where(Function(s) s <> ""))
    End Function
End Module
