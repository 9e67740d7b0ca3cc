' Reads and writes rows of a MySQL configuration table and an invoices table through shared
' connections on the form, and loads a fingerprint search database file. Each database routine
' closes its connection, reopens it, runs one command and closes it again, so a caller does not
' have to track whether the connection is open. Lookup results reach the caller through the shared
' tvalor field, a text box on crear_factura, or a return value. When a query fails, the routine
' posts a notification, passes the error text to gestion_de_error and returns early.
Imports System
Imports System.IO
Imports System.Linq
Imports System.Threading
Imports NITGEN.SDK.NBioBSP
Imports System.IO.Ports
Imports Interop
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports DxVBLib
Imports System.Security.Permissions
Imports System.Data.OleDb
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Math
Imports System.Drawing.Printing
Imports System.Threading.Thread
Imports System.Windows.Forms
Imports System.Net.Sockets
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Management
Imports System.Web.HttpUtility
Imports System.Web
Partial Public Class form1
    Inherits System.Windows.Forms.Form
    '###############################################

    '###############################################
    'BASES DE DATOS
    '###############################################

    Friend WithEvents rut_serv2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Stores YT as the valor of the CONFIGURACION row whose ID is zt. A Nothing YT is saved as an
    ''' empty string, and the ID is sent as its string form.
    ''' </summary>
    Public Sub UPDATE_CONFIGURACION_local(ByVal YT As String, ByVal zt As Integer)


        ' Closing first lets the routine run whether or not an earlier call left the connection
        ' open.
        If dbCon6 IsNot Nothing Then
            dbCon6.Close()
        End If
        dbCon6.Open()

        Dim command As MySqlCommand = New MySqlCommand()
        command.Connection = dbCon6
        command.CommandText = "update CONFIGURACION set valor = @valor Where ID = @id"
        command.Parameters.AddWithValue("@valor", If(YT, ""))
        command.Parameters.AddWithValue("@id", CStr(zt))
        command.CommandType = CommandType.Text
        command.ExecuteNonQuery()
        dbCon6.Close()

    End Sub
    ''' <summary>
    ''' Sets estado to 'Cerrada' on every invoice row whose n_factura equals YT; a Nothing YT
    ''' matches on an empty string.
    ''' </summary>
    Public Sub cerrar_Factura(ByVal YT As String)

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        ' Update errors are reported through the notification and error handling routines. The
        ' connection is closed either way.
        Try
            Dim command As MySqlCommand
            command = New MySqlCommand
            command.Connection = dbCon
            command.CommandText = "update facturas set estado = 'Cerrada' Where n_factura = @n_factura"
            command.Parameters.AddWithValue("@n_factura", If(YT, ""))
            command.CommandType = CommandType.Text
            command.ExecuteNonQuery()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
        End Try

        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Loads configuracion.valor for id zt into the shared tvalor field. When several rows match,
    ''' the last one read wins, and when none match, tvalor keeps its earlier value.
    ''' </summary>
    Public Sub recuperar_configuracion_bd_local(ByVal zt As Integer)
        Dim reader1 As IDataReader
        If dbCon6 IsNot Nothing Then
            dbCon6.Close()
        End If
        dbCon6.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand
        command.Connection = dbCon6
        command.CommandText = "SELECT valor FROM configuracion where id = " & zt
        command.CommandType = CommandType.Text
        Try
            reader1 = command.ExecuteReader()

        Catch ex As Exception

            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
            ' Leaving here skips the read loop, so tvalor stays as it was.
            Exit Sub
        End Try
        Do While reader1.Read
            tvalor = reader1("valor")

        Loop
        reader1.Close()
        reader1 = Nothing
        ' An empty or Nothing value becomes 0 before callers read tvalor.
        If tvalor = "" Then tvalor = 0
        If tvalor = Nothing Then tvalor = 0
        dbCon6.Close()
    End Sub
    ''' <summary>
    ''' Puts the n_factura of the invoice whose ticket equals zt into the n_fact box on
    ''' crear_factura; with no match, the box keeps its current text.
    ''' </summary>
    Public Sub recuperar_numero_Factura(ByVal zt As String)
        Dim reader1 As IDataReader
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As MySqlCommand

        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM facturas where ticket = @ticket;"
        command.Parameters.AddWithValue("@ticket", If(zt, ""))
        command.CommandType = CommandType.Text
        Try
            reader1 = command.ExecuteReader()
        Catch ex As Exception

            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
            Exit Sub
        End Try
        Do While reader1.Read
            crear_factura.n_fact.Text = reader1("n_factura")

        Loop
        reader1.Close()
        reader1 = Nothing
        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Same lookup as recuperar_numero_Factura, but it returns n_factura. It returns "" when no row
    ''' matches, and Nothing when the query fails, because Exit Function leaves the String result at
    ''' its default.
    ''' </summary>
    Public Function sacar_numero_Factura(ByVal zt As String) As String
        Dim reader1 As IDataReader
        Dim vt As String = ""
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim command As MySqlCommand

        command = New MySqlCommand
        command.Connection = dbCon
        command.CommandText = "SELECT * FROM facturas where ticket = @ticket;"
        command.Parameters.AddWithValue("@ticket", If(zt, ""))
        command.CommandType = CommandType.Text
        Try
            reader1 = command.ExecuteReader()
        Catch ex As Exception

            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
            Exit Function
        End Try
        Do While reader1.Read
            vt = reader1("n_factura")

        Loop
        reader1.Close()
        reader1 = Nothing
        dbCon.Close()
        Return vt
    End Function
#Region "continuidad"
    ''' <summary>
    ''' Chooses the fingerprint file from conn.Text. "1" uses a fixed local path when the
    ''' reconstruir_huellas setting is "1" and otherwise the rut_serv folder, "2" uses the rut_serv2
    ''' folder, and "3" uses a fixed local folder. Any other value leaves the path empty.
    ''' </summary>
    Private Sub cmdLoadDB_Click_dtpv()
        ' With On Error Resume Next, a failing step is skipped and ActInfoDB still runs at the
        ' end.
        On Error Resume Next
        Dim n As String = ""
        Select Case conn.Text
            Case "1"
                n = ""
                If My.Settings.reconstruir_huellas = "1" Then
                    n = "c:\infoBSPR2\bshubc.fdb"
                Else
                    ' The file name is appended directly, so rut_serv must end with a separator:
                    ' "D:\datos\" gives "D:\datos\bshubc.fdb".
                    n = rut_serv.Text & "bshubc.fdb"
                End If
            Case "2"
                n = rut_serv2.Text & "bshubc.fdb"
            Case "3"
                n = "c:\infoDtpv\bshubc.fdb"
        End Select
        insertar_notificacion("Cargando archivo de huellas " & n, "0")
        If n <> "" Then


            ' A return of 0 from NSDK_LoadDB is treated as success, and only then is Timer2
            ' started.
            If (NSDK.NSDK_LoadDB(n) = 0) Then
                Timer2.Enabled = True
                insertar_notificacion("Load SearchDB to file success !", "0")

            End If


        Else
            insertar_notificacion("You must enter filename ! Error", "0")
        End If

        ActInfoDB()
    End Sub


#End Region

End Class
