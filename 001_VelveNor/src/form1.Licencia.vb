' Stand-in for the vendor's licence / I.A.D. server, which is outside this program: no server is
' configured, so every connection to it is refused, no licence exists and no serial is computed.
' The licence and trial checks (registro, EXISTE_licencia, settings registrado/prueba/f_prueba)
' therefore stay in force and nothing passes them.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public n_iad_timer As Integer

    ' Conexion con la base de datos externa (licencias, I.A.D.): sin servidor, toda apertura falla.
    Public Sub Conexion_externa()
        dbCon_ext = New MySqlConnection()
    End Sub

    ' La licencia solo existe si el servidor de licencias la confirma; el servidor no responde.
    Public Function EXISTE_licencia(ByVal maquina As String, ByVal nserie As String, ByVal email As String, ByVal empresa As String) As Boolean
        Return False
    End Function

    Public Sub existo_en_IAD()
        If Not abrir_conexion_externa() Then Exit Sub
        dbCon_ext.Close()
    End Sub

    Public Sub sacar_id_usuario_licencia()
        If Not abrir_conexion_externa() Then Exit Sub
        dbCon_ext.Close()
    End Sub

    Public Sub IAD_informa_ultima_conexion()
        If Not abrir_conexion_externa() Then Exit Sub
        dbCon_ext.Close()
    End Sub

    Public Sub IAD_recibe_intrucciones()
        If Not abrir_conexion_externa() Then Exit Sub
        dbCon_ext.Close()
    End Sub

    Private Function abrir_conexion_externa() As Boolean
        Try
            dbCon_ext.Close()
            dbCon_ext.Open()
            Return True
        Catch ex As Exception
            iad.Text = "I.A.D.: Sin conexion con el servidor I.A.D."
            Return False
        End Try
    End Function

    ' Numero de serie del volumen del sistema (llamada de Windows, no disponible): no da ninguno.
    Public Sub VolumeSerialNumber()
    End Sub

    ' Paso del modelo del disco al numero de serie esperado de la licencia: no se calcula ninguno.
    Private Sub PasaANumerosH(ByVal modelo As String)
    End Sub

End Class
