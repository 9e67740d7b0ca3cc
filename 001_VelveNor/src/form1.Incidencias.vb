' Manages incident types and builds a per-user incident report for the main form, working against
' a MySQL database through the shared connection dbCon, and through dbCon2 while a reader is open.
' The load and save pairs move data between fixed table rows with ids 1 to 9 and numbered text
' boxes on the default instances of tipoinici and tipincitemp. SHOWDATAinci and SHOWDATAincitemp
' fill those boxes, actualizarinci and actualizarincitemp write them back by id, and
' sacar_tiempo_inci_temp looks up one time value. creartablatinc drops and rebuilds the work table
' temporalinc, copies one user's incidents within a date range into it with a computed duration
' per row, and sums those durations into a total on the Listadoinci form. Each method closes dbCon
' before opening it, so it expects the connection object to exist and leaves it closed when it
' runs to the end.
Imports System.Security.Cryptography
Imports Interop.NBioBSPCOMLib
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Imports System.Security.Cryptography.X509Certificates
Imports System.Convert
Imports KNet
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the estado of the row currently being copied in creartablatinc; it is reset to "" for
    ''' each row so a value cannot carry over from the previous row.
    ''' </summary>
    Dim estadoinc As String
    Private Estado As String
    ''' <summary>
    ''' Name of the work table; creartablatinc sets it to "temporalinc" before the drop, create,
    ''' alter and insert statements, which are all built by concatenating it into the SQL text.
    ''' </summary>
    Private tabla As String

    ''' <summary>
    ''' Loads every row of tipos_incidencia and puts each description into the text box on tipoinici
    ''' that matches its id. Rows with ids outside 1 to 9 are read but ignored, and a box whose id
    ''' has no row keeps its current text. If the query fails, a notification is posted and the
    ''' boxes are left unchanged.
    ''' </summary>
    Private Sub SHOWDATAinci()
        Dim f As tipoinici
        ' f is the default instance of tipoinici, so the text set here appears on that same
        ' instance when it is shown.
        f = tipoinici
        Dim codigof1 As Object

        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()
        Dim sdr As IDataReader
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM tipos_incidencia" ''select query
        cmd.CommandType = CommandType.Text
        Try
            sdr = cmd.ExecuteReader()      ''execute the command using mysqlreader
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        ' If more than one row has the same id, the description read last wins.
        While sdr.Read()        ''Read the sql statement
            codigof1 = sdr.Item("id")
            ' codigof1 is an Object, so each comparison with an integer relies on late-bound
            ' conversion of whatever type the id column returns.
            If codigof1 = 1 Then
                f.t1.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 2 Then
                f.t2.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 3 Then
                f.t3.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 4 Then
                f.t4.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 5 Then
                f.t5.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 6 Then
                f.t6.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 7 Then
                f.t7.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 8 Then
                f.t8.Text = CType(sdr.Item("descripcion"), String)
            ElseIf codigof1 = 9 Then
                f.t9.Text = CType(sdr.Item("descripcion"), String)
            End If
        End While
        sdr.Close()
        sdr = Nothing
        dbCon.Close()           ''close the database connection
        f = Nothing


    End Sub

    ''' <summary>
    ''' Works like SHOWDATAinci but reads tipos_incidencia_temp, and it also copies each row's
    ''' tiempo into the matching mi box next to its description.
    ''' </summary>
    Private Sub SHOWDATAincitemp()
        Dim f As tipincitemp
        f = tipincitemp
        Dim codigof1 As Object

        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()
        Dim sdr As IDataReader
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM tipos_incidencia_temp" ''select query
        cmd.CommandType = CommandType.Text
        Try
            sdr = cmd.ExecuteReader()      ''execute the command using mysqlreader
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While sdr.Read()        ''Read the sql statement
            codigof1 = sdr.Item("id")
            If codigof1 = 1 Then
                f.t1.Text = CType(sdr.Item("descripcion"), String)
                f.mi1.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 2 Then
                f.t2.Text = CType(sdr.Item("descripcion"), String)
                f.mi2.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 3 Then
                f.t3.Text = CType(sdr.Item("descripcion"), String)
                f.mi3.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 4 Then
                f.t4.Text = CType(sdr.Item("descripcion"), String)
                f.mi4.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 5 Then
                f.t5.Text = CType(sdr.Item("descripcion"), String)
                f.mi5.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 6 Then
                f.t6.Text = CType(sdr.Item("descripcion"), String)
                f.mi6.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 7 Then
                f.t7.Text = CType(sdr.Item("descripcion"), String)
                f.mi7.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 8 Then
                f.t8.Text = CType(sdr.Item("descripcion"), String)
                f.mi8.Text = CType(sdr.Item("tiempo"), String)
            ElseIf codigof1 = 9 Then
                f.t9.Text = CType(sdr.Item("descripcion"), String)
                f.mi9.Text = CType(sdr.Item("tiempo"), String)
            End If
        End While
        sdr.Close()
        sdr = Nothing
        dbCon.Close()           ''close the database connection
        f = Nothing


    End Sub

    ''' <summary>
    ''' Returns the tiempo of the tipos_incidencia_temp row with the given id; a Nothing id is sent
    ''' as "". If several rows match, the value read last is returned, and if the query fails a
    ''' notification is posted and Nothing is returned.
    ''' </summary>
    Private Function sacar_tiempo_inci_temp(id As String) As String
        Dim tiempo As String

        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()
        Dim sdr As IDataReader
        Dim cmd As MySqlCommand
        cmd = New MySqlCommand
        cmd.Connection = dbCon
        cmd.CommandText = "SELECT * FROM tipos_incidencia_temp where id = @id" ''select query
        cmd.Parameters.AddWithValue("@id", If(id, ""))
        cmd.CommandType = CommandType.Text
        Try
            sdr = cmd.ExecuteReader()      ''execute the command using mysqlreader
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Function
        End Try
        ' tiempo is only assigned inside this loop, so an empty result leaves it as Nothing.
        While sdr.Read()        ''Read the sql statement

            tiempo = CType(sdr.Item("tiempo"), String)

        End While
        sdr.Close()
        sdr = Nothing
        dbCon.Close()
        Return tiempo
    End Function

    ''' <summary>
    ''' Writes the nine description and time pairs from tipincitemp back to rows 1 to 9 of
    ''' tipos_incidencia_temp, one UPDATE per row with no transaction. An exception on one row
    ''' leaves the earlier rows updated and the later ones unchanged. An id with no existing row is
    ''' not created; its update simply affects zero rows.
    ''' </summary>
    Public Sub actualizarincitemp()

        Dim f As tipincitemp
        f = tipincitemp
        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()                    ''open connection
        Dim sdr As MySqlDataReader
        Dim cmd As MySqlCommand

        ' A fresh command is built for each row so @descripcion and @tiempo are not added a second
        ' time to the same parameter collection.
        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '1'"
        cmd.Parameters.AddWithValue("@descripcion", f.t1.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi1.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '2'"
        cmd.Parameters.AddWithValue("@descripcion", f.t2.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi2.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '3'"
        cmd.Parameters.AddWithValue("@descripcion", f.t3.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi3.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '4'"
        cmd.Parameters.AddWithValue("@descripcion", f.t4.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi4.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '5'"
        cmd.Parameters.AddWithValue("@descripcion", f.t5.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi5.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '6'"
        cmd.Parameters.AddWithValue("@descripcion", f.t6.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi6.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '7'"
        cmd.Parameters.AddWithValue("@descripcion", f.t7.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi7.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '8'"
        cmd.Parameters.AddWithValue("@descripcion", f.t8.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi8.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia_temp set descripcion= @descripcion, tiempo = @tiempo Where ID = '9'"
        cmd.Parameters.AddWithValue("@descripcion", f.t9.Text)
        cmd.Parameters.AddWithValue("@tiempo", f.mi9.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()
        dbCon.Close()
        f = Nothing
    End Sub

    ''' <summary>
    ''' Counterpart of SHOWDATAinci: writes only the descriptions from tipoinici back to rows 1 to 9
    ''' of tipos_incidencia, one UPDATE per row, with the same zero-row and partial-update behaviour
    ''' as actualizarincitemp.
    ''' </summary>
    Public Sub actualizarinci()

        Dim f As tipoinici
        f = tipoinici
        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()                    ''open connection
        Dim sdr As MySqlDataReader
        Dim cmd As MySqlCommand

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '1'"
        cmd.Parameters.AddWithValue("@descripcion", f.t1.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '2'"
        cmd.Parameters.AddWithValue("@descripcion", f.t2.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '3'"
        cmd.Parameters.AddWithValue("@descripcion", f.t3.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '4'"
        cmd.Parameters.AddWithValue("@descripcion", f.t4.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '5'"
        cmd.Parameters.AddWithValue("@descripcion", f.t5.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '6'"
        cmd.Parameters.AddWithValue("@descripcion", f.t6.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '7'"
        cmd.Parameters.AddWithValue("@descripcion", f.t7.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '8'"
        cmd.Parameters.AddWithValue("@descripcion", f.t8.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        cmd = New MySqlCommand
        cmd.CommandText = "update tipos_incidencia set descripcion= @descripcion Where ID = '9'"
        cmd.Parameters.AddWithValue("@descripcion", f.t9.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()
        dbCon.Close()
        f = Nothing
    End Sub

    ''' <summary>
    ''' Builds the incident report for the user selected on Listadoinci. It recreates temporalinc,
    ''' reads that user's incidencias rows within the two dates, and writes one row per incident
    ''' with its start, end, duration and state. It then shows the summed duration in thoras, with
    ''' the status label showing "Procesando..." while it runs.
    ''' </summary>
    Public Sub creartablatinc()
        Dim Listadoinci1 As Listadoinci
        Dim fecha1 As Date
        Dim fecha2 As String
        Dim cmd As MySqlCommand
        Dim dni, fechai, fecha3 As String
        Dim horainicio, finincidencia, tiempo, horafin As Date
        Dim contadorOBSERVACION As Date
        Dim codigo, tex As String
        Dim c, i, t As Integer
        Dim stt As String
        Listadoinci1 = Listadoinci
        Dim no As Integer
        ' Index 0 is treated as no user chosen; both the message box and the notification fire and
        ' nothing else runs.
        If Listadoinci1.usuariosempa.SelectedIndex = 0 Then
            MsgBox("Por favor Seleccione Usuario")
            insertar_notificacion("Por favor seleccione usuario", "0")
            Exit Sub
        End If

        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()                    ''open connection
        Dim sdr As IDataReader
        ToolStripStatusLabel3.Text = "Procesando..."
        tabla = "temporalinc"
        ' The drop sits in an empty Catch so that a missing table, for example on the first run,
        ' does not stop the rebuild; because the table is recreated every run, rows from an
        ' earlier report never remain.
        Try
            cmd = New MySqlCommand
            cmd.CommandText = "drop table " & tabla
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        dbCon.Close()
        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()
        Dim mydate1 As Date
        mydate1 = Now
        fecha3 = Format(mydate1.Date, "yyyy/mm/dd")
        Dim stquery As String
        ' The table starts with only the auto-increment id; the eight varchar(40) columns are then
        ' added by separate ALTER TABLE statements, so dates, times and durations are all stored
        ' as text.
        stquery = "CREATE TABLE `" + tabla + "` (  `id` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `usuario` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `fecha` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `incidencia` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `Entrada` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `Salida` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `Horas_de_Incidencia` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        stquery = "ALTER TABLE `" + tabla + "` ADD COLUMN `Estado` varchar(40) NULL DEFAULT NULL;"
        cmd = New MySqlCommand
        cmd.CommandText = stquery
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        dbCon.Close()

        If Not dbCon Is Nothing Then        ''check if database connection established
            dbCon.Close()             ''close connection before opening new connection
        End If
        dbCon.Open()
        ' Takes the user code as the text before the first space of the selected entry. For "123
        ' Ana" the space is found at i = 4, so t = 3 and codigo = "123". With no space codigo
        ' stays Nothing and the query runs with "", and a leading space also gives "".
        c = Len(Listadoinci1.usuariosempa.Text)
        For i = 1 To c
            tex = Mid(Listadoinci1.usuariosempa.Text, i, 1)
            If tex = " " Then
                t = i - 1
                codigo = Mid(Listadoinci1.usuariosempa.Text, 1, t)
                Exit For
            End If
        Next

        cmd = New MySqlCommand
        cmd.Connection = dbCon
        ' The range compares fecha with the raw text of the two date fields, and BETWEEN includes
        ' both end dates.
        cmd.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario and fecha between @fecha1 And @fecha2"
        cmd.Parameters.AddWithValue("@codusuario", If(codigo, ""))
        cmd.Parameters.AddWithValue("@fecha1", Listadoinci1.fechalistadosemp1.Text)
        cmd.Parameters.AddWithValue("@fecha2", Listadoinci1.fechalistadosemp2.Text)
        cmd.CommandType = CommandType.Text
        Try
            sdr = cmd.ExecuteReader()      ''execute the command using mysqlreader
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try
        While sdr.Read()
            estadoinc = ""
            dni = CType(sdr.Item("usuaRIO"), String)
            fechai = CType(sdr.Item("incidencia"), String)
            fecha1 = CType(sdr.Item("fecha"), Date)
            Dim mydate As Date
            mydate = Now
            ' Default end time: the current time as short text converted back to a Date, which
            ' gives today's date with hours and minutes and no seconds. It stays in place when
            ' Hora_final cannot be converted, for example when it is null, so an unfinished
            ' incident is measured up to now.
            horafin = CType(mydate.ToShortTimeString(), Date)
            Try
                ' If estado cannot be converted to text, estadoinc keeps the "" set at the top of
                ' the loop.
                estadoinc = CType(sdr.Item("estado"), String)
            Catch ex As Exception

            End Try
            finincidencia = CType(sdr.Item("hora_inicio"), Date)
            Try
                horafin = CType(sdr.Item("Hora_final"), Date)
            Catch ex As Exception

            End Try
            Try
                ' If sTiempo throws, tiempo becomes Nothing, which is Date.MinValue at midnight;
                ' it then adds zero to the total and is stored as that value's text.
                tiempo = sTiempo(finincidencia, horafin)
            Catch ex As Exception
                tiempo = Nothing
            End Try
            ' Only the hour, minute and second of tiempo are added, so any date part it carries is
            ' ignored. For example, rows of 1:30:00 and 0:45:20 leave the counter at 2:15:20 past
            ' Date.MinValue, which is where an uninitialised Date starts.
            contadorOBSERVACION = contadorOBSERVACION.AddHours(tiempo.Hour)
            contadorOBSERVACION = contadorOBSERVACION.AddMinutes(tiempo.Minute)
            contadorOBSERVACION = contadorOBSERVACION.AddSeconds(tiempo.Second)


            ' Inserts go through dbCon2 because dbCon is still held by the open reader sdr, and
            ' MySql.Data does not allow another command on a connection while a reader is open on
            ' it. dbCon2 is opened and closed once per row.
            If Not dbCon2 Is Nothing Then        ''check if database connection established
                dbCon2.Close()             ''close connection before opening new connection
            End If
            dbCon2.Open()
            stquery = "INSERT INTO " + tabla + " (codusuario,usuario,fecha,incidencia, entrada,salida, horas_de_incidencia,estado) values(@codusuario,@usuario,@fecha,@incidencia,@entrada,@salida,@horas,@estado)"
            cmd = New MySqlCommand
            cmd.CommandText = stquery
            cmd.Parameters.AddWithValue("@codusuario", If(codigo, ""))
            cmd.Parameters.AddWithValue("@usuario", If(dni, ""))
            ' Converting a Date to String this way uses the current culture's format, so the
            ' stored text depends on the machine's regional settings.
            cmd.Parameters.AddWithValue("@fecha", CType(fecha1, String))
            cmd.Parameters.AddWithValue("@incidencia", If(fechai, ""))
            cmd.Parameters.AddWithValue("@entrada", CType(finincidencia, String))
            cmd.Parameters.AddWithValue("@salida", CType(horafin, String))
            cmd.Parameters.AddWithValue("@horas", CType(tiempo, String))
            cmd.Parameters.AddWithValue("@estado", If(estadoinc, ""))
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon2
            cmd.ExecuteNonQuery()
            dbCon2.Close()
        End While
        sdr.Close()
        sdr = Nothing
        dbCon.Close()
        ' showgrid6 is called only after every row has been inserted and both the reader and dbCon
        ' are closed.
        showgrid6()
        ' The total is shown as hours, minutes and seconds elapsed since 0001-01-01 00:00, so whole
        ' days are counted as 24 hours each.
        Dim totalInc As TimeSpan = contadorOBSERVACION - Date.MinValue
        ' For example, a counter at Date.MinValue plus 1 day 2:05:03 gives Days = 1 and Hours = 2,
        ' which is shown as "26:05:03"; minutes and seconds are padded to two digits.
        Listadoinci1.thoras.Text = "Total Horas en Incidencias: " + CStr(totalInc.Days * 24 + totalInc.Hours) + ":" + Format(totalInc.Minutes, "00") + ":" + Format(totalInc.Seconds, "00")
        ToolStripStatusLabel3.Text = ""
        Listadoinci1 = Nothing
    End Sub

End Class
