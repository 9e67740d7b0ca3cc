' Builds a per-user report of paired clock-in and clock-out records. It recreates a MySQL work
' table named temporal, reads the user's schedule and the user's clock records for the date range
' chosen on the listusu form, and writes one row per entry/exit pair with worked, scheduled and
' extra hours. Worked, late and early totals accumulate in DateTime values that start at the zero
' date, so whole days spill into Day and are turned back into an hour count when formatted as
' H:mm:ss text. The method relies on shared form state: dbCon, dbCon3, the horas_tiempo,
' minutos_tiempo and segundos_tiempo counters, and fichemp.horas_calen_usu, which is read right
' after calcular_horas_dia_calendario_emparejado runs. The table is completely filled before
' showgrid5_cli displays it and the totals are written to the listusu labels.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System
Imports System.IO.Ports


Imports System.Runtime.InteropServices

Imports NITGEN.SDK.NBioBSP

Imports Interop.NBioBSPCOMLib

Imports More.Net
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    'variables del control del parking 


    'definimos la coneccion a la base de datos

    Private retraso As System.DateTime
    Private anticipo As System.DateTime

    'creamos la tabla donde vamos a emparejar las fichas por usuario
    Public Sub creartablatempfichajesemparaejados_cli()
        ' These shared counters are zeroed so that values left by an earlier call are not added
        ' into totalho.
        horas_tiempo = 0
        minutos_tiempo = 0
        segundos_tiempo = 0
        Dim tipo As String
        ' This value is replaced by each record's date inside the read loop.
        Dim fecha As String = Format(Now.Date(), "yyyy/MM/dd")
        Dim horaentrada, horasalida As DateTime
        'variable para calcular el tiempo de retraso
        Dim fechaentrada As String
        Dim fechasalida As String
        'variables calculo tiempo jornada
        Dim totretraso As DateTime
        Dim totanticipo As DateTime
        Dim totraso As DateTime
        Dim totanti As DateTime

        Dim totalho As DateTime

        Dim h As String
        Dim m As String
        Dim s As String

        Dim nomtemp As String = "temporal"

        'calcular
        Dim hortrabajada As String

        'variables para el horario
        Dim horar As DateTime
        Dim horarparking As DateTime

        ' The connection is closed if it exists and then opened again, so the DDL below runs on a
        ' freshly opened connection.
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        ToolStripStatusLabel3.Text = "Procesando..."

        'borramos las tablas si existen
        Try
            ' Any failure of the drop is swallowed, including the case where temporal does not
            ' exist yet, so the first run still reaches CREATE TABLE.
            Dim delcom As New MySqlCommand
            delcom.CommandText = "drop table " & nomtemp
            delcom.CommandType = CommandType.Text
            delcom.Connection = dbCon
            delcom.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Dim sql As String

        ' The table starts with only the auto-increment ID, and each report column is added by its
        ' own ALTER TABLE. Every column is varchar(40), so dates, times and hour totals are stored
        ' as text.
        sql = "CREATE TABLE `" + nomtemp + "` (" + _
 "  `ID` int(11) NOT NULL AUTO_INCREMENT," + _
 "  PRIMARY KEY (`id`)" + _
 ") ENGINE=InnoDB;"
        Dim comm As MySqlCommand = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        'agregamos los distintos campos
        sql = "ALTER TABLE `" + nomtemp + "` ADD COLUMN `Codusuario` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()
        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Usuario` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()
        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Fecha_Entrada` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Hora_Entrada` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Fecha_Salida` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Hora_Salida` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()
        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        'agregamos los distintos campos
        sql = "ALTER TABLE `" + nomtemp + "` ADD COLUMN `Horas_Calendario` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        'agregamos los distintos campos
        sql = "ALTER TABLE  `" + nomtemp + "` ADD COLUMN `Horas_Extra` varchar(40) NULL DEFAULT NULL;"
        comm = New MySqlCommand
        comm.CommandText = sql
        comm.CommandType = CommandType.Text
        comm.Connection = dbCon
        comm.ExecuteNonQuery()

        dbCon.Close()
        ' listusu supplies the user code and the two range dates, and later receives the three
        ' total labels.
        Dim obj As listusu = listusu
        Dim horar1 As String
        Try

            Dim comm3 As New MySqlCommand
            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()
            comm3.Connection = dbCon
            ' If several rows match, the loop keeps the last horario. If none match, horar1 stays
            ' Nothing and is passed on unchanged to the calendar calculation.
            comm3.CommandText = "SELECT horario FROM usuarios where id = @id"
            comm3.Parameters.AddWithValue("@id", listusu.cod.Text())
            comm3.CommandType = CommandType.Text
            Dim dr As IDataReader
            Try
                dr = comm3.ExecuteReader()
            Catch ex As Exception
                ' A failed query logs a notification and ends the whole procedure, leaving
                ' temporal created but empty.
                insertar_notificacion("Error " & ex.ToString(), "0")

                Exit Sub
            End Try
            While dr.Read()
                horar1 = dr("horario")


            End While
            dr.Close()
            dr = Nothing
            dbCon2.Close()
        Catch ex As Exception

        End Try
        'recorremos la tabla para pillar los datos desde ese dia hasta ese dia
        Dim comm2 As New MySqlCommand
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        comm2.Connection = dbCon
        ' BETWEEN includes both range dates. Sorting by time(hora) puts "9:05:00" before
        ' "10:00:00", which a plain text sort would not.
        comm2.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) order by fecha, time(hora)"
        comm2.Parameters.AddWithValue("@codusuario", listusu.cod.Text())
        comm2.Parameters.AddWithValue("@fecha1", obj.fechalistadosemp1.Text())
        comm2.Parameters.AddWithValue("@fecha2", obj.fechalistadosemp2.Text())
        comm2.CommandType = CommandType.Text
        Dim dr2 As IDataReader
        Try
            dr2 = comm2.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString(), "0")

            Exit Sub
        End Try
        Dim usuarioemp As String
        ' Each row that is not "Entrada" is paired with the latest Entrada values seen before it,
        ' so the rows are read by date and time of day (hora is text such as "9:05:00", hence
        ' time(hora)). An exit with no entry before it since the last pair is skipped.
        While dr2.Read()

            ' MySQL column names are matched without regard to case here, so "usuaRIO" reads the
            ' usuario column.
            usuarioemp = dr2("usuaRIO")
            tipo = dr2("ES")
            fecha = dr2("fecha")
            Try
                ' If the column cannot be read, totraso is set to zero for this row.
                totraso = dr2("retraso")
            Catch ex As Exception
                totraso = Nothing
            End Try
            Try
                totanti = dr2("anticipo")
            Catch ex As Exception
                totanti = Nothing
            End Try
            ' Only the exact text "Entrada" starts a pair. Any other ES value is handled as an
            ' exit.
            If tipo = "Entrada" Then
                horaentrada = dr2("hora")
                fechaentrada = dr2("fecha")
                ' Joining date and time lets an exit on the following day be measured against the
                ' entry's full date and time.
                horar = (dr2("fecha") & " " & dr2("hora"))
                ' Late and early times of every entry and of every paired exit are added only
                ' through their hour, minute and second parts. The totals start at 0001-01-01
                ' 00:00:00, so 25 accumulated hours appear as Day 2, Hour 1.
                totretraso = totretraso.AddHours(totraso.Hour)
                totretraso = totretraso.AddMinutes(totraso.Minute)
                totretraso = totretraso.AddSeconds(totraso.Second)
                totanticipo = totanticipo.AddHours(totanti.Hour)
                totanticipo = totanticipo.AddMinutes(totanti.Minute)
                totanticipo = totanticipo.AddSeconds(totanti.Second)
            ElseIf horar <> Date.MinValue Then
                horasalida = dr2("hora")
                fechasalida = dr2("fecha")
                horarparking = dr2("fecha") & " " & dr2("hora")

                Try
                    horas_tiempo = 0
                    minutos_tiempo = 0
                    segundos_tiempo = 0


                    ' The counters are reset first because totalho is increased by whatever they
                    ' hold once sTiempo has returned.
                    hortrabajada = sTiempo(horar, horarparking)
                Catch ex As Exception
                    Dim tiempo As DateTime = "00:00:00"
                    ' If the first sTiempo call fails, the result is taken as 24 hours minus the
                    ' parts of sTiempo(horasalida, horaentrada). For example, 2:30:00 gives
                    ' 21:30:00, and that result also sets the three counters.
                    Dim tiempo2 As DateTime = sTiempo(horasalida, horaentrada)

                    'hora de retraso como debe ser
                    tiempo = tiempo.AddHours(24)
                    tiempo = tiempo.AddHours(0 - tiempo2.Hour)
                    tiempo = tiempo.AddMinutes(0 - tiempo2.Minute)
                    tiempo = tiempo.AddSeconds(0 - tiempo2.Second)
                    hortrabajada = tiempo.ToString("H:mm:ss")
                    horas_tiempo = tiempo.Hour
                    minutos_tiempo = tiempo.Minute
                    segundos_tiempo = tiempo.Second
                End Try
                totalho = totalho.AddHours(horas_tiempo)
                totalho = totalho.AddMinutes(minutos_tiempo)
                totalho = totalho.AddSeconds(segundos_tiempo)

                totretraso = totretraso.AddHours(totraso.Hour)
                totretraso = totretraso.AddMinutes(totraso.Minute)
                totretraso = totretraso.AddSeconds(totraso.Second)
                totanticipo = totanticipo.AddHours(totanti.Hour)
                totanticipo = totanticipo.AddMinutes(totanti.Minute)
                totanticipo = totanticipo.AddSeconds(totanti.Second)
                'calculamos  las horas en el dia del calendario

                If Not (dbCon3 Is Nothing) Then
                    dbCon3.Close()
                End If
                dbCon3.Open()
                Dim calenok As Boolean = True
                Try
                    ' On error, the scheduled and extra hours of this row are stored empty.
                    calcular_horas_dia_calendario_emparejado(fechaentrada, fechasalida, horar1)
                Catch ex As Exception
                    calenok = False
                    insertar_notificacion("Error " & ex.ToString(), "0")
                End Try

                Dim horacalendtotal As DateTime = "00:00:00"
                Try
                    ' Extra hours come from sTiempo of the scheduled hours and the worked text. If
                    ' that call fails, the value stays at 00:00:00.
                    horacalendtotal = sTiempo(fichemp.horas_calen_usu, hortrabajada)
                Catch
                End Try

                Dim totalho2 As String = "0"
                h = "0"
                m = "0"
                s = "0"
                ' Days beyond the first are counted back into hours. For example, Day 2, Hour 3,
                ' Minute 5 gives "27:05:00", and single digits are padded to two places, so 7
                ' becomes "07".
                h = 24 * (horacalendtotal.Day - 1)

                h = Int(h) + (horacalendtotal.Hour)
                If Len(h) = 1 Then
                    h = "0" & h
                End If
                m = horacalendtotal.Minute
                If Len(m) = 1 Then
                    m = "0" & m
                End If
                s = horacalendtotal.Second
                If Len(s) = 1 Then
                    s = "0" & s
                End If
                totalho2 = h & ":" & m & ":" & s


                Dim horcal3 As String = "0"
                h = "0"
                m = "0"
                s = "0"
                ' The scheduled hours use the same formatting, and they must be read only after
                ' calcular_horas_dia_calendario_emparejado has run for this pair.
                h = 24 * (fichemp.horas_calen_usu.Day - 1)

                h = Int(h) + (fichemp.horas_calen_usu.Hour)
                If Len(h) = 1 Then
                    h = "0" & h
                End If
                m = fichemp.horas_calen_usu.Minute
                If Len(m) = 1 Then
                    m = "0" & m
                End If
                s = fichemp.horas_calen_usu.Second
                If Len(s) = 1 Then
                    s = "0" & s
                End If
                horcal3 = h & ":" & m & ":" & s

                'insertamos los datos en la tabla defenitiva

                Dim comm4 As New MySqlCommand
                ' Each row is written with its pair's entry and exit date and time, the worked
                ' time, and the scheduled and extra hours, or empty text for those two when the
                ' calendar step failed.
                comm4.CommandText = "INSERT INTO " & nomtemp & " (codusuario,usuario,fecha_Entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,horas_calendario,horas_extra) values(@codusuario,@usuario,@fecha_entrada,@hora_entrada,@fecha_salida,@hora_salida,@horas_trabajadas,@horas_calendario,@horas_extra)"
                comm4.Parameters.AddWithValue("@codusuario", listusu.cod.Text)
                comm4.Parameters.AddWithValue("@usuario", usuarioemp)
                comm4.Parameters.AddWithValue("@fecha_entrada", If(fechaentrada, ""))
                comm4.Parameters.AddWithValue("@hora_entrada", CStr(horaentrada))
                comm4.Parameters.AddWithValue("@fecha_salida", fechasalida)
                comm4.Parameters.AddWithValue("@hora_salida", CStr(horasalida))
                comm4.Parameters.AddWithValue("@horas_trabajadas", If(hortrabajada, ""))
                comm4.Parameters.AddWithValue("@horas_calendario", If(calenok, horcal3, ""))
                comm4.Parameters.AddWithValue("@horas_extra", If(calenok, totalho2, ""))
                comm4.CommandType = CommandType.Text
                comm4.Connection = dbCon3
                comm4.ExecuteNonQuery()

                'cerramos la conexion 
                dbCon3.Close()
                ' Clearing horar closes the pair, so a later exit without a new Entrada fails the
                ' MinValue test and is not written.
                horar = Date.MinValue
            End If


        End While
        ' dbCon is closed only after the loop, because the reader needs it until the last record
        ' has been read.
        dr2 = Nothing
        dbCon.Close()

        'sumar el total de horas trabajadas
        Dim hortrabajada2 As String = "0"
        h = "0"
        m = "0"
        s = "0"
        ' For example, 50 accumulated hours sit at Day 3, Hour 2, which gives 24 * 2 + 2 = 50.
        h = 24 * (totalho.Day - 1)

        h = Int(h) + (totalho.Hour)
        If Len(h) = 1 Then
            h = "0" & h
        End If
        m = totalho.Minute
        If Len(m) = 1 Then
            m = "0" & m
        End If
        s = totalho.Second
        If Len(s) = 1 Then
            s = "0" & s
        End If
        hortrabajada2 = h & ":" & m & ":" & s

        'sumar las horas de retraso
        Dim horaretraso As String = "0"
        Dim horaretrasa2 As String = "0"
        Dim mretraso As String = "0"
        Dim sretraso As String = "0"
        ' When Day is 1 the hour text keeps "0", so Int gives 0 and only Hour is counted. This
        ' matches the 24 * (Day - 1) rule used for the worked total.
        If Not totretraso.Day = 1 Then
            horaretrasa2 = 24 * (totretraso.Day - 1)
        End If
        horaretrasa2 = Int(horaretrasa2) + (totretraso.Hour)
        If Len(horaretrasa2) = 1 Then
            horaretrasa2 = "0" & horaretrasa2
        End If
        mretraso = totretraso.Minute
        If Len(mretraso) = 1 Then
            mretraso = "0" & mretraso
        End If
        sretraso = totretraso.Second
        If Len(sretraso) = 1 Then
            sretraso = "0" & sretraso
        End If
        horaretraso = horaretrasa2 & ":" & mretraso & ":" & sretraso

        'sumar las horas encima jornada
        Dim horaanticipo As String = "0"
        Dim horaanticipo2 As String = "0"
        Dim manticipo As String = "0"
        Dim santicipo As String = "0"

        ' Early time is formatted exactly like the late time above.
        If Not totanticipo.Day = 1 Then
            horaanticipo2 = 24 * (totanticipo.Day - 1)
        End If
        horaanticipo2 = Int(horaanticipo2) + (totanticipo.Hour)
        If Len(horaanticipo2) = 1 Then
            horaanticipo2 = "0" & horaanticipo2
        End If
        manticipo = totanticipo.Minute
        If Len(manticipo) = 1 Then
            manticipo = "0" & manticipo
        End If
        santicipo = totanticipo.Second
        If Len(santicipo) = 1 Then
            santicipo = "0" & santicipo
        End If
        horaanticipo = horaanticipo2 & ":" & manticipo & ":" & santicipo

        'Mostramos los datos
        showgrid5_cli()
        obj.tretraso.Text = "Total Horas Perdidas del Horario: " & horaretraso
        obj.tanticipo.Text = "Total Horas Añadidas al Horario: " & horaanticipo
        obj.thoras.Text = "Total Horas Trabajadas : " & hortrabajada2
        ToolStripStatusLabel3.Text = ""
        obj = Nothing

    End Sub

End Class
