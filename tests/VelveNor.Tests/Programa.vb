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
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
            f.server.Text = VelveNor.My.MySettings.Default.servidor
            f.port_bd.Text = If(Environment.GetEnvironmentVariable("VELVENOR_DB_PORT"), VelveNor.My.MySettings.Default.port_servidor_principal)
            f.usu_bd.Text = VelveNor.My.MySettings.Default.usuario_principal
            f.password.Text = VelveNor.My.MySettings.Default.password
            f.Conexion()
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
End Module
