' Records rows in remote MySQL tables: a registration row for this installation, user
' notifications, and special-event audit entries. Each method closes and reopens its own
' connection field, builds a parameterized INSERT, runs it and closes the connection again. If the
' connection cannot be opened, the method quits silently. Registration first normalizes the stored
' assistance-until date and calls existo_en_IAD only after a successful insert. A failed
' special-event insert is itself reported through insertar_notificacion.
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sent as the version column by both the registration and notification inserts; when Nothing
    ''' it is sent as an empty string.
    ''' </summary>
    Private versionDCP As String

    Public Sub insertar_ID_en_IAD()
        ' Closing first means Open always starts from a closed connection; if the field is
        ' Nothing, Open throws and the Catch turns that into a silent exit.
        If dbCon_ext IsNot Nothing Then
            dbCon_ext.Close()
        End If
        Try
            dbCon_ext.Open()
        Catch ex As Exception
            Exit Sub
        End Try
        Dim comando As New MySqlCommand()
        comando.Connection = dbCon_ext
        '//////////////////////////////////////////////////////////////////////////
        'pasamos todas las fechas a su valor para hacer las comparaciones perti-
        'nentes. Atentos a los TRY, estan porque hay situaciones en las que dichas
        'fechas salen corruptas.
        Dim fecha_hoy As String = Format(Now.Date, "yyyy/MM/dd")
        Dim fecha_2009 As Date = "01/01/2009"
        Dim fecha_minima As String
        Try
            ' An empty stored date is replaced by the 2009 floor, so the comparison below has a
            ' date to work with.
            If My.Settings.Fecha_hasta_asistencia = "" Then
                My.Settings.Fecha_hasta_asistencia = fecha_2009
            End If
        Catch
        End Try
        Try

            ' Any stored date earlier than the floor is reset to today; for example, a stored 2005
            ' date is sent as today's date.
            If My.Settings.Fecha_hasta_asistencia < fecha_2009 Then
                My.Settings.Fecha_hasta_asistencia = fecha_hoy
            End If
        Catch ex As Exception

        End Try
        Try
            ' If the stored value cannot be read as a date, fecha_minima stays Nothing and the
            ' insert sends an empty string for fecha_hasta.
            fecha_2009 = My.Settings.Fecha_hasta_asistencia
            fecha_minima = Format(fecha_2009, "yyyy/MM/dd")
        Catch
        End Try

        '//////////////////////////////////////////////////////////////////////////
        comando.CommandText = "INSERT INTO iadbdc946111b3 (mac,version,Software,n_maquina,n_serie,empresa,f_1_conec,fecha_hasta_Asistencia,ult_version_autorizada,f_ult_cone) values(@mac,@version,@software,@n_maquina,@n_serie,@empresa,@f_1_conec,@fecha_hasta,@ult_version,@f_ult_cone)"
        comando.Parameters.AddWithValue("@mac", If(Configuracion.mac.Text, ""))
        comando.Parameters.AddWithValue("@version", If(versionDCP, ""))
        comando.Parameters.AddWithValue("@software", "BS-PRO2")
        comando.Parameters.AddWithValue("@n_maquina", If(My.Settings.maquina, ""))
        comando.Parameters.AddWithValue("@n_serie", If(My.Settings.n_serie, ""))
        comando.Parameters.AddWithValue("@empresa", If(My.Settings.empresa, ""))
        ' Both the first-connection and last-connection columns get today's date in yyyy/MM/dd
        ' form.
        comando.Parameters.AddWithValue("@f_1_conec", fecha_hoy)
        comando.Parameters.AddWithValue("@fecha_hasta", If(fecha_minima, ""))
        comando.Parameters.AddWithValue("@ult_version", If(My.Settings.ult_version_Autorizada, ""))
        comando.Parameters.AddWithValue("@f_ult_cone", fecha_hoy)
        comando.CommandType = CommandType.Text
        ' On failure the exception still leaves this method, so existo_en_IAD is never reached.
        Try
            comando.ExecuteNonQuery()
        Finally
            dbCon_ext.Close()
        End Try
        existo_en_IAD()

    End Sub

    Public Sub insertar_notificacion(ByVal notificacion As String, Optional ByVal nivel As String = "0")

        ' With No_NI set to "1", only calls passing nivel "1" are recorded; all others return
        ' before touching the database.
        If My.Settings.No_NI = "1" And nivel <> "1" Then
            Exit Sub
        End If

        If dbCon_not IsNot Nothing Then
            dbCon_not.Close()
        End If
        Try
            dbCon_not.Open()
        Catch ex As Exception
            Exit Sub
        End Try

        Dim comando As New MySqlCommand()
        comando.Connection = dbCon_not
        Dim fecha_hoy As String = Format(Now.Date, "yyyy/MM/dd")
        Dim fecha_hora As String = Now.ToString
        'La next, es para que se puedan poner comas (quita 2 consultas).
        notificacion = Replace(notificacion, "\", "*Barra*")
        notificacion = Replace(notificacion, "'", "*Coma*")

        comando.CommandText = "INSERT INTO notificaciones(usuario,N_IAD,notificacion,fecha,version,lafecha) values(@usuario,@n_iad,@notificacion,@fecha,@version,@lafecha)"
        comando.Parameters.AddWithValue("@usuario", If(UsuarioToolStripMenuItem.Text, ""))
        comando.Parameters.AddWithValue("@n_iad", If(My.Settings.id_iae, ""))
        comando.Parameters.AddWithValue("@notificacion", If(notificacion, ""))
        comando.Parameters.AddWithValue("@fecha", fecha_hora)
        comando.Parameters.AddWithValue("@version", If(versionDCP, ""))
        comando.Parameters.AddWithValue("@lafecha", fecha_hoy)
        comando.CommandType = CommandType.Text
        Try 'para que no de problemas al salir corta conexión
            comando.ExecuteNonQuery()
        Catch
        End Try
        ' A failed insert is dropped without notice, and the connection is still closed here.
        dbCon_not.Close()

    End Sub
    ' //////////////  llevamos registro de los eventos especiales (ej, mirar facturas de otros, ver información o cobros no declarados
    Public Sub insertar_evento_especial(ByVal id_usuario As String, ByVal usuario As String, ByVal evento As String)

        If dbCon_EV IsNot Nothing Then
            dbCon_EV.Close()
        End If
        Try
            dbCon_EV.Open()
        Catch ex As Exception
            Exit Sub
        End Try
        Dim comando As New MySqlCommand()
        comando.Connection = dbCon_EV
        Dim fecha_hoy As String = Format(Now.Date, "yyyy/MM/dd")

        ' Only backslashes are replaced here; apostrophes are stored as given.
        evento = Replace(evento, "\", "*Barra*")

        comando.CommandText = "INSERT INTO eventos_Especiales(ID_USUARIO,USUARIO,EVENTO,fecha,lafecha) values(@id_usuario,@usuario,@evento,@fecha,@lafecha)"
        comando.Parameters.AddWithValue("@id_usuario", If(id_usuario, ""))
        comando.Parameters.AddWithValue("@usuario", If(usuario, ""))
        comando.Parameters.AddWithValue("@evento", If(evento, ""))
        ' Both date columns receive the same day string, so no time of day is recorded for events.
        comando.Parameters.AddWithValue("@fecha", fecha_hoy)
        comando.Parameters.AddWithValue("@lafecha", fecha_hoy)
        comando.CommandType = CommandType.Text
        Try
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' The failure is logged with the default level "0", so it is itself dropped when No_NI
            ' is "1". Because the log uses a different connection field, dbCon_EV stays open until
            ' the next line.
            insertar_notificacion("Error Insertando evento especial: " & ex.ToString)
        End Try
        dbCon_EV.Close()
    End Sub


End Class
