' Shuts the program down, pads comma-decimal amounts, and builds a report of incident hours per
' user. Shutdown kills a fixed set of companion processes by name, closes the inicio form and
' hides the tray icon. The report builder recreates the work table temporal_inc_total and walks
' every user in usuarios. For each incident type 1 to 9 it sums that user's incidencias durations
' within the date range typed in inctotsl, writing one row per non-zero type plus one 'Total' row
' per user, then calls showgridtotal_inc. The user reader stays open on dbCon3 throughout, so
' every nested query and insert goes through dbCon, which is closed and reopened around each use.
Imports MySql.Data.MySqlClient
Imports KNet.Mail


Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports System.Security.AccessControl


Imports System.Security.Permissions
Imports Microsoft.Win32
Imports NITGEN.SDK.NBioBSP
Imports System.Data.OleDb
Imports System.Management
Imports System.Math
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    'definimos conexión a mysql

    Public Sub salir()
        ' Each process name gets its own Try, so an exception while killing one process does not
        ' stop the remaining kills; the errors are discarded silently.
        Try
            Dim ps As Diagnostics.Process

            ' GetProcessesByName returns an empty array when no such process is running, so the
            ' loop then does nothing.
            Dim myProcesses() As Diagnostics.Process = _
                Diagnostics.Process.GetProcessesByName("CPower_VB")
            For Each ps In myProcesses
                ps.Kill()
            Next
        Catch ex As Exception

        End Try
        Try
            Dim ps2 As Diagnostics.Process

            Dim myProcesses2() As Diagnostics.Process = _
                Diagnostics.Process.GetProcessesByName("SyncSyris_1")
            For Each ps2 In myProcesses2
                ps2.Kill()
            Next
        Catch ex As Exception

        End Try
        Try
            Dim ps3 As Diagnostics.Process

            Dim myProcesses3() As Diagnostics.Process = _
                Diagnostics.Process.GetProcessesByName("SyncSyris_2")
            For Each ps3 In myProcesses3
                ps3.Kill()
            Next
        Catch ex As Exception

        End Try
        Try
            Dim ps4 As Diagnostics.Process

            Dim myProcesses4() As Diagnostics.Process = _
                Diagnostics.Process.GetProcessesByName("SyncSyris_3")
            For Each ps4 In myProcesses4
                ps4.Kill()
            Next
        Catch ex As Exception

        End Try
        Try
            Dim ps5 As Diagnostics.Process

            Dim myProcesses5() As Diagnostics.Process = _
                Diagnostics.Process.GetProcessesByName("SyncSyris_4")
            For Each ps5 In myProcesses5
                ps5.Kill()
            Next
        Catch ex As Exception

        End Try
        inicio.Close()
        ' The tray icon goes now, from this thread: left shown, Mono's finalizer removes it at the End from
        ' its own thread, waiting for the X server's answer that never reaches it, and the process never ends.
        NotifyIcon1.Visible = False
        Try
            Dim ps6 As Diagnostics.Process

            Dim myProcesses6() As Diagnostics.Process = _
                Diagnostics.Process.GetProcessesByName("GarriNo PRO 2")
            For Each ps6 In myProcesses6
                ps6.Kill()
            Next
        Catch ex As Exception

        End Try



    End Sub

    ''' <summary>
    ''' Pads a comma-decimal amount to two decimals by counting every non-space character from the
    ''' first comma on, the comma included. Examples: "12,5" counts 2 and becomes "12,50"; "12,"
    ''' counts 1 and becomes "12,00"; "12" or an empty string counts 0 and gets ",00"; "12,50"
    ''' counts 3 and, like any count of three or more, is returned unchanged.
    ''' </summary>
    Function poner_ceros_importes(ByVal importe As String) As String
        Dim coma As Integer
        Dim inicio_decimales As Boolean
        Dim original As String
        Dim reservado As String
        Dim letra As String
        Dim i As Integer
        original = importe
        reservado = ""
        For i = 1 To Len(original)
            letra = Mid(original, i, 1)
            ' inicio_decimales latches to True at the first comma, so every later character is
            ' counted, further commas included.
            If letra = "," Or inicio_decimales = True Then
                ' Mid returns a single character here, so in practice only spaces are left out of
                ' the count.
                If letra <> "" And letra <> " " Then
                    coma = coma + 1
                    inicio_decimales = True
                    reservado = reservado + letra
                Else
                End If
            Else
            End If
        Next i
        If coma = 2 Then
            original = original + "0"
        End If
        If coma = 1 Then
            original = original + "00"
        End If
        If coma = 0 Then
            original = original + ",00"
        End If
        poner_ceros_importes = original
    End Function


    ''' <summary>
    ''' Errors from the CREATE and ALTER statements are not caught and reach the caller. A failure
    ''' on the user or incident queries is reported through insertar_notificacion, and the method
    ''' then returns early with its readers and connections closed.
    ''' </summary>
    Public Sub creartablaincidenciastotales()
        Dim contador As Integer
        contador = 0
        Dim fecha2 As String
        fecha2 = Format(Now.Date, "yyyy/MM/dd")


        Dim sentencia_sql_create As String

        Dim tablageneral As String
        tablageneral = "temporal_inc_total"
        ' Closing first means Open does not throw when other code left the shared connection open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        ' The drop fails when the table does not exist yet; that error is ignored so the first run
        ' goes on to create it.
        Try
            Dim sqlupdate1 As New MySqlCommand
            sqlupdate1.CommandText = "drop table " & tablageneral
            sqlupdate1.CommandType = CommandType.Text
            sqlupdate1.Connection = dbCon
            sqlupdate1.ExecuteNonQuery()
        Catch ex As Exception
        End Try

        dbCon.Close()


        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        ' The table starts with only its auto-increment key. Each ALTER below adds one nullable
        ' varchar column, so dates and durations are all stored as text.
        sentencia_sql_create = "CREATE TABLE `" & tablageneral & "` (" _
            & "  `id` int(11) NOT NULL AUTO_INCREMENT," _
            & "  PRIMARY KEY (`id`)" _
            & ") ENGINE=InnoDB;"

        Dim sqlupdate2 As New MySqlCommand
        sqlupdate2.CommandText = sentencia_sql_create
        sqlupdate2.CommandType = CommandType.Text
        sqlupdate2.Connection = dbCon
        sqlupdate2.ExecuteNonQuery()


        sentencia_sql_create = "ALTER TABLE `" & tablageneral & "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"

        Dim sqlupdate14 As New MySqlCommand
        sqlupdate14.CommandText = sentencia_sql_create
        sqlupdate14.CommandType = CommandType.Text
        sqlupdate14.Connection = dbCon
        sqlupdate14.ExecuteNonQuery()

        sentencia_sql_create = "ALTER TABLE `" & tablageneral & "` ADD COLUMN `usuario` varchar(240) NULL DEFAULT NULL;"

        Dim sqlupdate3 As New MySqlCommand
        sqlupdate3.CommandText = sentencia_sql_create
        sqlupdate3.CommandType = CommandType.Text
        sqlupdate3.Connection = dbCon
        sqlupdate3.ExecuteNonQuery()


        sentencia_sql_create = "ALTER TABLE `" & tablageneral & "` ADD COLUMN `Tipo` varchar(140) NULL DEFAULT NULL;"

        Dim sqlupdate4 As New MySqlCommand
        sqlupdate4.CommandText = sentencia_sql_create
        sqlupdate4.CommandType = CommandType.Text
        sqlupdate4.Connection = dbCon
        sqlupdate4.ExecuteNonQuery()


        sentencia_sql_create = "ALTER TABLE `" & tablageneral & "` ADD COLUMN `fecha_inicio` varchar(40) NULL DEFAULT NULL;"

        Dim sqlupdate5 As New MySqlCommand
        sqlupdate5.CommandText = sentencia_sql_create
        sqlupdate5.CommandType = CommandType.Text
        sqlupdate5.Connection = dbCon
        sqlupdate5.ExecuteNonQuery()

        sentencia_sql_create = "ALTER TABLE `" & tablageneral & "` ADD COLUMN `fecha_fin` varchar(40) NULL DEFAULT NULL;"

        Dim sqlupdate6 As New MySqlCommand
        sqlupdate6.CommandText = sentencia_sql_create
        sqlupdate6.CommandType = CommandType.Text
        sqlupdate6.Connection = dbCon
        sqlupdate6.ExecuteNonQuery()

        sentencia_sql_create = "ALTER TABLE `" & tablageneral & "` ADD COLUMN `Horas_Incidencia` varchar(40) NULL DEFAULT NULL;"

        Dim sqlupdate7 As New MySqlCommand
        sqlupdate7.CommandText = sentencia_sql_create
        sqlupdate7.CommandType = CommandType.Text
        sqlupdate7.Connection = dbCon
        sqlupdate7.ExecuteNonQuery()

        dbCon.Close()

        Dim fecha_inicio_total As Date
        Dim fecha_fin_total As Date
        Dim tiempofinal As Date
        Dim diferencia As Date
        if not dbCon3 is nothing then
            dbCon3.close
        end if
        dbCon3.open
        Dim hssl_hoy As String
        Dim hoy As Date


        hssl_hoy = "0"



        Dim insertar_incidencia As New MySqlCommand
        Dim sql3 As MySqlCommand
        Dim Result3 As System.Data.IDataReader

        sql3 = New MySqlCommand
        sql3.Connection = dbCon3


        ' This reader on dbCon3 stays open for the whole user loop. A MySqlConnection allows one
        ' open reader at a time, which is why every nested query uses dbCon instead.
        sql3.CommandText = "SELECT * FROM usuarios"
        sql3.CommandType = CommandType.Text
        Try
            Result3 = sql3.ExecuteReader
        Catch ex3 As Exception
            insertar_notificacion("Error " & ex3.ToString, "0")
            Exit Sub
        End Try

Dim nombreusuario as String
Dim codusuario as String
do while Result3.Read

    ' A time-only CDate gives midnight on 1 January of year 1, so Day minus 1 later counts the
    ' whole days added on top of this base.
    fecha_inicio_total = cdate("00:00:00")
    fecha_fin_total = cdate("00:00:00")
    tiempofinal = cdate("00:00:00")

    diferencia = cdate("00:00:00")

    diferencia = cdate("00:00:00")
    ' hoy accumulates the user's durations across all nine types and is reset only here, once per
    ' user. fecha_fin_total is also reset per type inside the loop below.
    hoy = cdate("00:00:00")
    contador = contador + 1
    codusuario =  Result3.item("id")

    nombreusuario = Result3.item("nombre") & " " & Result3.item("apellidos")
        Dim sql2 As MySqlCommand
        Dim Result2 As System.Data.IDataReader

        sql2 = New MySqlCommand

        Dim hora_recortada_string As String
        Dim minuto_recortado_string As String
        Dim segundo_recortado_string As String
        ' Only type ids 1 through 9 are examined; incidents with any other type id never reach the
        ' report.
        for x = 1 to 9
        fecha_inicio_total = cdate("00:00:00")
        fecha_fin_total = cdate("00:00:00")
        tiempofinal = cdate("00:00:00")

        diferencia = cdate("00:00:00")

        diferencia = cdate("00:00:00")

        if not dbCon is nothing then
            dbCon.close
        end if
        dbCon.open
        sql2.Connection = dbCon

        sql2.CommandText = "SELECT * FROM tipos_incidencia where id = '" & x & "'"
        sql2.CommandType = CommandType.Text
        sql2.Parameters.Clear()
        Dim desc_incidencia as string
        Try
            Result2 = sql2.ExecuteReader
        Catch ex2 As Exception
            insertar_notificacion("Error " & ex2.ToString, "0")
            Result3.Close()
            dbCon3.Close()
            dbCon.Close()
            Exit Sub
        End Try
        ' If several rows match, the description from the last row read is kept.
        Do While Result2.Read

            desc_incidencia = Result2.Item("descripcion")

        Loop

        ' Reopening dbCon releases the tipos_incidencia reader, which is never closed explicitly,
        ' so the incident query below can open its own reader.
        dbCon.Close()
        if not dbCon is nothing then
            dbCon.close
        end if
        dbCon.open
        sql2.Connection = dbCon
        dim da as string
            sql2.CommandText = "SELECT * FROM incidencias where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) and ( incidencia =@incidencia)"
            sql2.CommandType = CommandType.Text
            sql2.Parameters.Clear()
            sql2.Parameters.AddWithValue("@codusuario", codusuario)
            ' The range bounds are the raw text of the inctotsl fields, passed as string
            ' parameters, so BETWEEN compares against whatever format was typed.
            sql2.Parameters.AddWithValue("@fecha1", inctotsl.fechalistadosemp1.Text)
            sql2.Parameters.AddWithValue("@fecha2", inctotsl.fechalistadosemp2.Text)
            sql2.Parameters.AddWithValue("@incidencia", CStr(x))

            Try

                Result2 = sql2.ExecuteReader
            Catch ex2 As Exception
                insertar_notificacion("Error " & ex2.ToString, "0")
                Result3.Close()
                dbCon3.Close()
                dbCon.Close()
                Exit Sub
            End Try
            do while result2.read

            ' Reading hora_final as a string throws when the column is NULL. That case is treated
            ' like an empty value and the row is skipped, so incidents with no end time add
            ' nothing.
            Try
                da = Result2.item("hora_final")

            Catch ex2 As Exception

                da = ""
            End Try

            if da = "" then

            else

                    tiempofinal = Result2.item("hora_final")
                    fecha_inicio_total = Result2.item("hora_inicio")
                    Try
                        ' The start-to-end span goes through sTiempo's string and CDate. If that
                        ' conversion throws, the row is treated as crossing midnight, and the span
                        ' becomes 24 hours minus the reverse span from end to start.
                        diferencia = cdate(sTiempo(fecha_inicio_total, tiempofinal))


                    catch ex2 as exception
                        diferencia = cdate("00:00:00")
                        dim notiempo1 as date = cdate(sTiempo(tiempofinal, fecha_inicio_total))
                        ' Example: with notiempo1 at 20:00:00, the base midnight plus 24 hours is
                        ' day 2 at 00:00; minus 20 hours gives day 1 at 04:00:00, so the incident
                        ' counts 4 hours.
                        diferencia = diferencia.AddHours(24)
                        diferencia = diferencia.AddHours(-notiempo1.hour)
                        diferencia = diferencia.AddMinutes(-notiempo1.minute)
                        diferencia = diferencia.AddSeconds(-notiempo1.second)


                    end try
                    ' Only the hour, minute and second of the span are added, so any whole-day
                    ' part of diferencia is dropped. The same span feeds both the per-type total
                    ' and the per-user total hoy.
                    fecha_fin_total = fecha_fin_total.AddHours(diferencia.Hour)
                    fecha_fin_total = fecha_fin_total.AddMinutes(diferencia.Minute)
                    fecha_fin_total = fecha_fin_total.AddSeconds(diferencia.Second)


                    hoy = hoy.AddHours(diferencia.Hour)
                    hoy = hoy.AddMinutes(diferencia.Minute)
                    hoy = hoy.AddSeconds(diferencia.Second)
                    fecha_inicio_total = cdate("00:00:00")
                    tiempofinal = cdate("00:00:00")


                End if




            Loop

            Result2.close
            Result2 = Nothing

            dbCon.Close()


            hssl_hoy = "0"



            hora_recortada_string = "0"
            minuto_recortado_string = "0"
            segundo_recortado_string = "0"
            ' Hours are rebuilt as 24 per day past the base day plus the hour of that day.
            ' Example: 30h15m accumulated reaches day 2 at 06:15:00, giving 24+6 = 30 and the
            ' string "30:15:00". Single-digit parts get a leading zero; hours with three or more
            ' digits are left as they are.
            hora_recortada_string = (24 * (fecha_fin_total.Day - 1))
            hora_recortada_string =  int(hora_recortada_string) +  fecha_fin_total.Hour
            If Len(hora_recortada_string) = 1 Then hora_recortada_string = "0" & hora_recortada_string
            minuto_recortado_string = fecha_fin_total.Minute
            If Len(minuto_recortado_string) = 1 Then
                minuto_recortado_string = "0" & minuto_recortado_string
            End If


            segundo_recortado_string = fecha_fin_total.Second

            If Len(segundo_recortado_string) = 1 Then
                segundo_recortado_string = "0" & segundo_recortado_string
            End If

            hssl_hoy = hora_recortada_string & ":" & minuto_recortado_string & ":" & segundo_recortado_string

            ' A type with no counted time writes no row, and Continue For moves on to the next
            ' type id.
            if hssl_hoy = "00:00:00" then

                Continue for

            end if


            if not dbCon is nothing then
                dbCon.close
            end if
            dbCon.Open()

            ' The table name is concatenated while the values are parameters. The tipo column
            ' holds the type id, a space and its description, for example "3 " followed by the
            ' text read above.
            insertar_incidencia.CommandText = "INSERT INTO " & tablageneral & " (codusuario,usuario,tipo,fecha_inicio,fecha_fin, horas_incidencia) values(@codusuario,@usuario,@tipo,@fecha1,@fecha2,@horas)"
            insertar_incidencia.Parameters.Clear()
            insertar_incidencia.Parameters.AddWithValue("@codusuario", codusuario)
            insertar_incidencia.Parameters.AddWithValue("@usuario", nombreusuario)
            insertar_incidencia.Parameters.AddWithValue("@tipo", x & " " & desc_incidencia)
            insertar_incidencia.Parameters.AddWithValue("@fecha1", inctotsl.fechalistadosemp1.text)
            insertar_incidencia.Parameters.AddWithValue("@fecha2", inctotsl.fechalistadosemp2.text)
            insertar_incidencia.Parameters.AddWithValue("@horas", hssl_hoy)
            insertar_incidencia.CommandType = CommandType.Text
            insertar_incidencia.Connection = dbCon
            insertar_incidencia.ExecuteNonQuery()
            dbCon.Close()
          Next


        hssl_hoy = "0"

        hora_recortada_string = "0"
        minuto_recortado_string = "0"
        segundo_recortado_string = "0"
        ' Same formatting as the per-type string, applied to the user's total across all nine
        ' types.
        hora_recortada_string = (24 * (hoy.Day - 1))

        hora_recortada_string = Int(hora_recortada_string) + hoy.Hour
        If Len(hora_recortada_string) = 1 Then hora_recortada_string = "0" & hora_recortada_string
        minuto_recortado_string = hoy.Minute
        If Len(minuto_recortado_string) = 1 Then
            minuto_recortado_string = "0" & minuto_recortado_string
        End If


        segundo_recortado_string = hoy.Second

        If Len(segundo_recortado_string) = 1 Then
            segundo_recortado_string = "0" & segundo_recortado_string
        End If


        hssl_hoy = hora_recortada_string & ":" & minuto_recortado_string & ":" & segundo_recortado_string

        ' A user with no time in any of the nine types gets no Total row; Continue Do goes to the
        ' next user without inserting anything.
        if hssl_hoy = "00:00:00" then

            continue do

        end if



        if not dbCon is nothing then
            dbCon.close
        end if
        dbCon.Open()

        ' The literal 'Total' in the tipo column marks the row that sums all of the user's
        ' per-type rows written above.
        insertar_incidencia.CommandText = "INSERT INTO " & tablageneral & " (codusuario,usuario,tipo,fecha_inicio,fecha_fin, horas_incidencia) values(@codusuario,@usuario,'Total',@fecha1,@fecha2,@horas)"
        insertar_incidencia.Parameters.Clear()
        insertar_incidencia.Parameters.AddWithValue("@codusuario", codusuario)
        insertar_incidencia.Parameters.AddWithValue("@usuario", nombreusuario)
        insertar_incidencia.Parameters.AddWithValue("@fecha1", inctotsl.fechalistadosemp1.text)
        insertar_incidencia.Parameters.AddWithValue("@fecha2", inctotsl.fechalistadosemp2.text)
        insertar_incidencia.Parameters.AddWithValue("@horas", hssl_hoy)
        insertar_incidencia.CommandType = CommandType.Text
        insertar_incidencia.Connection = dbCon
        insertar_incidencia.ExecuteNonQuery()
        dbCon.Close()


loop
        Result3 = Nothing
        ' Closing dbCon3 also ends the user reader, which is released here without an explicit
        ' Close.
        dbCon3.Close()

        ' The grid is refreshed only when the whole build completes, because each early exit above
        ' returns before this point.
        showgridtotal_inc()

    End Sub


End Class
