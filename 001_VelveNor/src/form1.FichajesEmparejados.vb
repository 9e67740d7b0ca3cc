' Builds the paired clock-in listing in a MySQL table named temporal, which is dropped and
' recreated on each run, and then calls showgrid5. Filters on the fichemp form pick one user, or
' the active users of a department, of a department and section, or of the whole usuarios table.
' Each employee's fichajes rows in the date range are read in time order. An Entrada waits until
' the next other row closes the pair, and the pair is written with its worked, scheduled and extra
' time, followed by one totals row per employee. Scheduled times are read from
' fichemp.horas_calen_usu and fichtotal.horas_calen_usu after the calendar helpers run.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing: its inputs are the fichemp controls and its output
    ''' is the rows of temporal. Four connections are involved because a MySqlConnection cannot run
    ''' another command while it has a reader open. In the single-user branch, dbCon reads fichajes,
    ''' dbCon3 writes pair rows and dbCon2 writes the totals row. In the other branches, dbCon reads
    ''' usuarios, dbCon3 reads fichajes, dbCon4 writes pairs and dbCon2 writes totals. Each one is
    ''' closed and then opened here but never created, so all four must exist before the call or
    ''' Open throws.
    ''' </summary>
    Public Sub creartablatempfichajesemparaejados()
        ' Name of the work table. It is joined into every statement below, so the drop, the
        ' create, the column changes and all inserts hit the same table, and the rows of the
        ' previous listing are gone after each call.
        Dim v_id As String

        ' horas_tiempo, minutos_tiempo and segundos_tiempo are form-level counters. Each exit row
        ' zeroes them just before sTiempo and adds them into ahora right after, so whatever they
        ' hold after that call is counted as that pair's share of the employee's total.
        horas_tiempo = 0
        minutos_tiempo = 0
        segundos_tiempo = 0
        ' secuencia para fichajes sin emparejar
        Dim departamento As String
        Dim departame1 As Integer
        ' The department code is the text before the first space of the selected item, so an item
        ' such as "12 abc" gives "12". With no space in the item, departamento stays Nothing and
        ' the queries send "". SelectedItem must not be Nothing, or ToString throws before any
        ' work starts, even in branches that ignore the department.
        departame1 = Len(fichemp.departamento.SelectedItem.ToString)
        For i = 1 To departame1
            Dim caracter As String
            caracter = Mid(fichemp.departamento.SelectedItem.ToString, i, 1)
            If caracter = " " Then
                departamento = Mid(fichemp.departamento.SelectedItem.ToString, 1, i - 1)
                Exit For
            End If
        Next

        Dim seccion As String
        Dim seccion1 As Integer
        ' The section code follows the same first-word rule. The section list needs a selected
        ' item on every call, even when the user or department choice leads to a branch that never
        ' reads the section.
        seccion1 = Len(fichemp.seccion.SelectedItem.ToString)
        For i = 1 To seccion1
            Dim caracter As String
            caracter = Mid(fichemp.seccion.SelectedItem.ToString, i, 1)
            If caracter = " " Then
                seccion = Mid(fichemp.seccion.SelectedItem.ToString, 1, i - 1)
                Exit For
            End If
        Next

        Dim nombre As String
        Dim hora As Date
        Dim fecha2 As String
        Dim fecha22 As String
        ' fecha0 and fecha hold the full date and time of the pending entry and of the closing
        ' exit, used for measuring. hora and control hold only their time parts, and those are
        ' what reach the Hora_Entrada and Hora_Salida columns.
        Dim fecha0 As Date
        Dim fecha As Date
        Dim control As Date
        Dim ahora As Date
        Dim comd As MySqlCommand
        Dim fechaa As String
        Dim cadena As String
        Dim entrada_retraso As Date
        Dim horas_trabajadas As String
        Dim horas_calendario As String
        Dim entrada_anticipo As Date
        Dim usuariosempa As String
        Dim usuariosempa1 As Integer
        Dim anticipo As DateTime
        Dim retraso As DateTime
        Dim hora_entrada, hora_salida As String

        horas_calendario = "0"
        fecha2 = Format(Now.Date, "yyyy/MM/dd")
        v_id = "temporal"

        ' dbCon is closed first because Open on a connection that is already open throws. If dbCon
        ' were Nothing the Close is skipped but Open still fails, so the connection object has to
        ' exist before this method runs.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        ' The label shows "Procesando..." for the whole run. Each Exit Sub below returns before
        ' the final lines of the With block, so on those paths the label keeps this text and
        ' showgrid5 is not called.
        ToolStripStatusLabel3.Text = "Procesando..."

        'drop table
        Try
            ' Dropping the table fails when it does not exist yet, for example on the first run
            ' against a database. The empty Catch lets the run go on to the CREATE either way.
            Dim drset As New MySqlCommand()
            drset.CommandText = "drop table " & v_id
            drset.CommandType = CommandType.Text
            drset.Connection = dbCon
            drset.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        ' The table starts with only the auto-increment ID key, so IDs number the rows in the
        ' order they are inserted: each employee's pair rows and then that employee's totals row.
        cadena = "CREATE TABLE `" & v_id & "` (  `ID` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Codusuario
        cadena = "ALTER TABLE `" & v_id & "` ADD COLUMN `Codusuario` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Usuario
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Usuario` varchar(240) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Fecha_Entrada
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Fecha_Entrada` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Hora_Entrada
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Hora_Entrada` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Fecha_Salida
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Fecha_Salida` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Hora_Salida
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Hora_Salida` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Horas_Trabajadas
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Horas_Calendario
        cadena = "ALTER TABLE `" & v_id & "` ADD COLUMN `Horas_Calendario` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Total_Horas_Trabajadas
        cadena = "ALTER TABLE `" & v_id & "` ADD COLUMN `Total_Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()
        'Horas_Extra
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Horas_Extra` varchar(40) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()

        'Cargo
        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Cargo` varchar(140) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()

        cadena = "ALTER TABLE  `" & v_id & "` ADD COLUMN `Info_extra` varchar(340) NULL DEFAULT NULL;"
        comd = New MySqlCommand
        comd.CommandText = cadena
        comd.CommandType = CommandType.Text
        comd.Connection = dbCon
        comd.ExecuteNonQuery()

        ' The column set is complete at this point. Each branch below opens dbCon again for its
        ' own reader.
        dbCon.Close()

        Dim fecha22h As String
        Dim fecha444 As String
        Dim cargo As String
        Dim infoextra As String
        Dim lo, so, ho As Integer

        ' Inside this block a leading dot reaches fichemp's controls. So .usuariosempa is the user
        ' list on that form, while plain usuariosempa is this method's String holding the chosen
        ' user's code.
        With fichemp
#Region "with rellenos"
            ' Any user entry other than index 0 takes this branch, whatever the department and
            ' section lists show. ahora, entrada_retraso, entrada_anticipo and fecha22 are not
            ' reset here. As fresh locals they start at the Date default (midnight of day 1) and
            ' Nothing, which is the same start the other branches set by hand.
            If .usuariosempa.SelectedIndex <> 0 Then
                ' The user code is the text up to the first space of the selected user entry, by
                ' the same character scan used for the department. If there is no space,
                ' usuariosempa stays Nothing and the queries send "" as the code.
                usuariosempa1 = Len(.usuariosempa.SelectedItem.ToString)
                For i = 1 To usuariosempa1
                    Dim caracter As String
                    caracter = Mid(.usuariosempa.SelectedItem.ToString, i, 1)
                    If caracter = " " Then
                        usuariosempa = Mid(.usuariosempa.SelectedItem.ToString, 1, i - 1)
                        Exit For
                    End If
                Next
                Dim dato1 As String
                Try

                    Dim car1 As New MySqlCommand()
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    car1.Connection = dbCon
                    ' If no usuarios row matches, horario, cargo and infoextra stay Nothing,
                    ' and cargo and info_extra are written as "". Any error in this Try,
                    ' including a NULL column that cannot go into a String, is sent to
                    ' insertar_notificacion and the listing stops.
                    car1.CommandText = "SELECT horario,cargo,infoextra FROM usuarios where id = @id"
                    car1.Parameters.AddWithValue("@id", If(usuariosempa, ""))
                    car1.CommandType = CommandType.Text
                    Dim dar1 As MySqlDataReader
                    Try
                        dar1 = car1.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' If more than one usuarios row matched, the last one read wins. dato1, the
                    ' horario value, is later handed to both calendar helpers as their third
                    ' argument.
                    While dar1.Read
                        dato1 = dar1("horario")
                        cargo = dar1("cargo")
                        infoextra = dar1.Item("infoextra")
                    End While
                    ' The reader is closed so that dbCon is free to carry the fichajes reader
                    ' opened further down.
                    dar1.Close()
                    dar1 = Nothing
                    dbCon2.Close()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
                'de aqui creas la nueva consulta temporal
                ho = CInt("0")
                so = CInt("0")
                lo = CInt("0")
                Dim horas_calendario_time As String
                Dim car As New MySqlCommand()

                horas_calendario_time = "0"

                ' dbCon is still open from the usuarios lookup. Closing it before Open keeps Open
                ' from throwing on a connection that is already open.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If

                dbCon.Open()
                car.Connection = dbCon
                car.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) order by fecha, time(hora)"
                car.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                ' The two date boxes are sent as text with no conversion in this code. MySQL
                ' compares them with fecha as given, and BETWEEN includes both ends, so one day is
                ' listed by putting the same date in both boxes.
                car.Parameters.AddWithValue("@fecha1", .fechalistadosemp1.Text)
                car.Parameters.AddWithValue("@fecha2", .fechalistadosemp2.Text)
                car.CommandType = CommandType.Text
                Dim dar As MySqlDataReader
                Try
                    dar = car.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
                While dar.Read

                    ' usuaRIO overwrites fecha444 on every row. The name shown on pair rows and on
                    ' the totals row is therefore the usuario text of the last fichajes row read.
                    ' With no rows in range, fecha444 stays Nothing and the totals label ends
                    ' after "Total horas trabajadas ".
                    fecha444 = dar("usuaRIO")
                    nombre = dar("ES")
                    fecha2 = dar("fecha")
                    Try
                        ' A retraso value that cannot be converted to DateTime, such as NULL,
                        ' throws here. The row then gets Nothing, the Date default, whose Hour,
                        ' Minute and Second are all zero, so it adds nothing to the running sums.
                        ' anticipo is handled the same way just below.
                        retraso = dar("retraso")
                    Catch ex As Exception
                        retraso = Nothing
                    End Try

                    Try
                        anticipo = dar("anticipo")
                    Catch ex As Exception
                        anticipo = Nothing
                    End Try

                    ' Rows are paired in the order the reader returns them. An "Entrada" row
                    ' only remembers its date and time, and any other ES value closes a pair
                    ' with the latest entry. The rows are read by date and time of day (hora is
                    ' text such as "9:05:00", hence time(hora)).
                    If nombre = "Entrada" Then

                        ' hora keeps the pending entry's time until the next Entrada. A second
                        ' Entrada before any exit overwrites fecha22, hora and fecha0, so only the
                        ' later entry is paired with the exit that follows.
                        hora = dar("hora")
                        fecha22 = dar("fecha")
                        ' Joining date and time gives sTiempo a full timestamp. A pair whose exit
                        ' falls on a later date, such as an entry at 22:00 and an exit at 06:00
                        ' the next day, is then measured across the date change.
                        fecha0 = CDate(dar("fecha") & " " & dar("hora"))
                        entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                        entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                        entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                        entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                        entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                        entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)
                    Else

                        ' An exit with no pending entry (before the first entry, or after its entry
                        ' has closed a pair) is skipped, as in the all-active-staff branch.
                        If fecha22 = "" Then Continue While
                        ' control is the exit's time of day and fechaa its date. Together with
                        ' hora and fecha22 they form the four date and time columns of the pair
                        ' row.
                        control = dar("hora")
                        fechaa = dar("fecha")
                        fecha = CDate(dar("fecha") & " " & dar("hora"))
                        Try

                            ' The counters are zeroed so that whatever sTiempo leaves in them
                            ' belongs to this pair alone. They are then added into ahora.
                            horas_tiempo = 0
                            minutos_tiempo = 0
                            segundos_tiempo = 0
                            ' If sTiempo throws in this branch, a message box blocks until it is
                            ' closed and the loop goes on. There is no midnight fallback here,
                            ' unlike the other branches, and horas_trabajadas keeps the text it
                            ' had before this pair.
                            horas_trabajadas = sTiempo(fecha0, fecha)
                        Catch e As Exception
                            MsgBox("Aviso Err: " & e.ToString)
                        End Try

                        ' ahora is the employee's worked time kept as a running Date that starts
                        ' at midnight of day 1. For example, pairs of 8:00:00 and 7:30:00 move it
                        ' to day 1 at 15:30. The totals step later reads Day, Hour, Minute and
                        ' Second from it.
                        ahora = ahora.AddHours(horas_tiempo)
                        ahora = ahora.AddMinutes(minutos_tiempo)
                        ahora = ahora.AddSeconds(segundos_tiempo)

                        entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                        entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                        entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                        entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                        entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                        entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)

                        ' Pair rows are written on dbCon3 because in this branch dbCon still holds
                        ' the open fichajes reader. dbCon3 is opened and closed once per pair.
                        If Not dbCon3 Is Nothing Then
                            dbCon3.Close()
                        End If
                        dbCon3.Open()

                        'calcular horas calendario al dia en concreto
                        Dim calenok As Boolean = True
                        Try
                            ' fichemp.horas_calen_usu is read right after this call. If the
                            ' call throws, the scheduled and extra hours of this row are
                            ' stored empty.
                            calcular_horas_dia_calendario_emparejado(CDate(fecha22), CDate(fechaa), dato1)
                        Catch ex As Exception
                            ' The error text goes to insertar_notificacion once for each pair that
                            ' fails, and the loop then moves on to the next fichajes row.
                            calenok = False
                            insertar_notificacion("Error " & ex.ToString, "0")
                        End Try
                        Dim horas_calen_usu1 As Date
                        ' The baseline stays in place when the sTiempo call below throws. Traced
                        ' through the formatting, day 1 at 00:00:00 gives 24×0+0 = "0", padded to
                        ' "00", so the extra column reads "00:00:00".
                        horas_calen_usu1 = CDate("00:00:00")
                        Try
                            ' The extra time is what sTiempo gives for the scheduled time against
                            ' the worked time. CDate turns the worked text back into a time of
                            ' day, so text it cannot read, such as an hour above 23, throws, the
                            ' empty Catch swallows it and the baseline is kept.
                            horas_calen_usu1 = sTiempo(fichemp.horas_calen_usu, CDate(horas_trabajadas))
                        Catch ex As Exception

                        End Try
                        Dim fecha_jk As String
                        fecha_jk = "0"
                        Dim dia_calend As String
                        Dim minuto_calend As String
                        Dim segundo_calend As String
                        dia_calend = "0"
                        minuto_calend = "0"
                        segundo_calend = "0"
                        ' The day count turns into hours so that durations over a day show as more
                        ' than 24 hours. A Date at day 2, 06:15:00 gives 24×(2−1)+6 = 30, so the
                        ' result is "30:15:00". Month is not read, so the value is exact only
                        ' below 31 days.
                        dia_calend = 24 * (horas_calen_usu1.Day - 1)
                        dia_calend = Int(dia_calend) + horas_calen_usu1.Hour
                        ' Only single-digit values get a leading zero, so "5" becomes "05" while
                        ' "30" and "125" stay as they are. The minute and second parts below are
                        ' padded the same way.
                        If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                        minuto_calend = horas_calen_usu1.Minute
                        If Len(minuto_calend) = 1 Then
                            minuto_calend = "0" & minuto_calend
                        End If
                        segundo_calend = horas_calen_usu1.Second
                        If Len(segundo_calend) = 1 Then
                            segundo_calend = "0" & segundo_calend
                        End If
                        fecha_jk = dia_calend & ":" & minuto_calend & ":" & segundo_calend
                        dia_calend = "0"
                        minuto_calend = "0"
                        segundo_calend = "0"
                        ' The same formatting is applied to fichemp.horas_calen_usu, the scheduled
                        ' time the helper left for the span from fecha22 to fechaa. A value of day
                        ' 1, 08:00:00 becomes "08:00:00".
                        dia_calend = 24 * (fichemp.horas_calen_usu.Day - 1)
                        dia_calend = Int(dia_calend) + fichemp.horas_calen_usu.Hour
                        If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                        minuto_calend = fichemp.horas_calen_usu.Minute
                        If Len(minuto_calend) = 1 Then
                            minuto_calend = "0" & minuto_calend
                        End If
                        segundo_calend = fichemp.horas_calen_usu.Second
                        If Len(segundo_calend) = 1 Then
                            segundo_calend = "0" & segundo_calend
                        End If
                        horas_calendario = dia_calend & ":" & minuto_calend & ":" & segundo_calend

                        Dim com1 As New MySqlCommand
                        ' The table name is joined into the SQL text, and every value goes in as a
                        ' parameter. Total_Horas_Trabajadas is not named, so pair rows leave it
                        ' NULL.
                        com1.CommandText = "INSERT INTO " & v_id & " (codusuario,usuario,fecha_Entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,horas_calendario,horas_extra,cargo,info_extra) values(@codusuario,@usuario,@fecha_entrada,@hora_entrada,@fecha_salida,@hora_salida,@horas_trabajadas,@horas_calendario,@horas_extra,@cargo,@info_extra)"
                        com1.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        com1.Parameters.AddWithValue("@usuario", If(fecha444, ""))
                        com1.Parameters.AddWithValue("@fecha_entrada", If(fecha22, ""))
                        ' hora and control hold only a time with the date part at day 1, and
                        ' Visual Basic's CStr of such a Date gives just the time in the current
                        ' culture's long time format.
                        com1.Parameters.AddWithValue("@hora_entrada", CStr(hora))
                        com1.Parameters.AddWithValue("@fecha_salida", If(fechaa, ""))
                        com1.Parameters.AddWithValue("@hora_salida", CStr(control))
                        com1.Parameters.AddWithValue("@horas_trabajadas", If(horas_trabajadas, ""))
                        ' The three-argument If picks one of its two values. When the calendar
                        ' helper failed for this pair, both calendar columns get "" instead of
                        ' figures left over from an earlier pair.
                        com1.Parameters.AddWithValue("@horas_calendario", If(calenok, horas_calendario, ""))
                        com1.Parameters.AddWithValue("@horas_extra", If(calenok, fecha_jk, ""))
                        com1.Parameters.AddWithValue("@cargo", If(cargo, ""))
                        com1.Parameters.AddWithValue("@info_extra", If(infoextra, ""))
                        com1.CommandType = CommandType.Text
                        com1.Connection = dbCon3
                        com1.ExecuteNonQuery()
                        dbCon3.Close()
                        ' Clearing fecha22 closes the pair. Any further exit is skipped until the
                        ' next Entrada sets a new pending entry.
                        fecha22 = ""
                    End If
                End While
                dar = Nothing

                ' The fichajes loop is done. The rest of the branch only formats the totals and
                ' writes one more row through dbCon2.
                dbCon.Close()
                Dim horas1 As String
                horas1 = "0"
                Dim dia1, minuto1, segundo1 As String
                Dim horas As Date
                dia1 = "0"
                minuto1 = "0"
                segundo1 = "0"
                ' The employee total uses the same days-to-hours rule. Three pairs of 8:00, 8:00
                ' and 9:30 put ahora at day 2, 01:30, so 24×1+1 = 25 and horas1 is "25:30:00".
                dia1 = 24 * (ahora.Day - 1)
                dia1 = Int(dia1) + ahora.Hour
                If Len(dia1) = 1 Then dia1 = "0" & dia1
                minuto1 = ahora.Minute
                If Len(minuto1) = 1 Then
                    minuto1 = "0" & minuto1
                End If

                segundo1 = ahora.Second
                If Len(segundo1) = 1 Then
                    segundo1 = "0" & segundo1
                End If
                horas1 = dia1 & ":" & minuto1 & ":" & segundo1
                ' horas is rebuilt as a Date from the formatted parts, so that sTiempo can compare
                ' the worked total with the calendar total further down. Int turns each string
                ' part, such as "25", back into a number.
                horas = horas.AddHours(Int(dia1))
                horas = horas.AddMinutes(Int(minuto1))
                horas = horas.AddSeconds(Int(segundo1))

                hora_entrada = "0"
                Dim dia2, minuto2, segundo2 As String
                Dim dia22, minuto22, segundo22 As String
                dia2 = "0"
                minuto2 = "0"
                segundo2 = "0"
                dia22 = "0"
                minuto22 = "0"
                segundo22 = "0"
                If entrada_retraso.Day <> 1 Then
                    dia2 = 24 * (entrada_retraso.Day)
                End If
                dia2 = Int(dia2) + entrada_retraso.Hour
                If Len(dia2) = 1 Then dia2 = "0" & dia2
                minuto2 = entrada_retraso.Minute
                If Len(minuto2) = 1 Then
                    minuto2 = "0" & minuto2
                End If

                segundo2 = entrada_retraso.Second
                If Len(segundo2) = 1 Then
                    segundo2 = "0" & segundo2
                End If
                hora_entrada = dia2 & ":" & minuto2 & ":" & segundo2

                hora_salida = "0"
                If entrada_anticipo.Day <> 1 Then
                    dia22 = 24 * (entrada_anticipo.Day)
                End If
                dia22 = Int(dia22) + entrada_anticipo.Hour
                If Len(dia22) = 1 Then dia22 = "0" & dia22
                minuto22 = entrada_anticipo.Minute
                If Len(minuto22) = 1 Then
                    minuto22 = "0" & minuto22
                End If

                segundo22 = entrada_anticipo.Second
                If Len(segundo22) = 1 Then
                    segundo22 = "0" & segundo22
                End If

                hora_salida = dia22 & ":" & minuto22 & ":" & segundo22

                ' The whole date range from the two fichemp boxes goes to
                ' calcular_horas_calendario with the employee's horario. Its result is read right
                ' after from fichtotal.horas_calen_usu, a field of another form.
                calcular_horas_calendario(CDate(fichemp.fechalistadosemp1.Text), CDate(fichemp.fechalistadosemp2.Text), dato1)
                'sumar horas calendario
                dia1 = "0"
                minuto1 = "0"
                segundo1 = "0"
                Dim meses2 As Integer
                ' Here the total may span months, so meses2 counts days from the start of the
                ' year: the day of the month plus the days of each earlier month in a 365-day
                ' year. For 10 March, 04:00, Month−1 is 2, meses2 = 10+31+28 = 69, and dia1 =
                ' 24×68+4 = 1636, which gives "1636:00:00". Year is not read.
                meses2 = fichtotal.horas_calen_usu.Day

                Select Case fichtotal.horas_calen_usu.Month - 1
                    Case 0
                    Case 1
                        meses2 = meses2 + 31
                    Case 2
                        meses2 = meses2 + 31 + 28
                    Case 3
                        meses2 = meses2 + 31 + 28 + 31 ' 31 dias del primer mes mas 28 del segundo febrero
                    Case 4
                        meses2 = meses2 + 31 + 28 + 31 + 30
                    Case 5
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31
                    Case 6
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30
                    Case 7
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31
                    Case 8
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
                    Case 9
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
                    Case 10
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
                    Case 11
                        meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
                End Select
                dia1 = 24 * (meses2 - 1)
                dia1 = Int(dia1) + fichtotal.horas_calen_usu.Hour

                If Len(dia1) = 1 Then dia1 = "0" & dia1
                minuto1 = fichtotal.horas_calen_usu.Minute
                If Len(minuto1) = 1 Then
                    minuto1 = "0" & minuto1
                End If

                segundo1 = fichtotal.horas_calen_usu.Second
                If Len(segundo1) = 1 Then
                    segundo1 = "0" & segundo1
                End If
                horas_calendario = dia1 & ":" & minuto1 & ":" & segundo1
                ' hora_salida is reused to hold the extra total, which is sTiempo of the calendar
                ' total against the worked total. It is written into Horas_Extra on the totals
                ' row.
                hora_salida = sTiempo(fichtotal.horas_calen_usu, horas)

                If Not dbCon2 Is Nothing Then
                    dbCon2.Close()
                End If
                ' Totals go through dbCon2, which is opened just for this insert and closed right
                ' after it.
                dbCon2.Open()

                Dim com3 As New MySqlCommand
                ' The totals row fills only Codusuario, Usuario, Total_Horas_Trabajadas,
                ' Horas_Calendario and Horas_Extra. It writes '' into the date, time and per-pair
                ' worked columns, and Usuario begins with a space before "Total horas trabajadas".
                com3.CommandText = "INSERT INTO `" & v_id & "`(codusuario,usuario,fecha_entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,Total_Horas_trabajadas,horas_calendario,horas_extra) values(@codusuario,@usuario,'','','','', '',@total,@horas_calendario,@horas_extra)"
                com3.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                com3.Parameters.AddWithValue("@usuario", " Total horas trabajadas " & fecha444)
                com3.Parameters.AddWithValue("@total", If(horas1, ""))
                com3.Parameters.AddWithValue("@horas_calendario", If(horas_calendario, ""))
                com3.Parameters.AddWithValue("@horas_extra", If(hora_salida, ""))
                com3.CommandType = CommandType.Text
                com3.Connection = dbCon2
                com3.ExecuteNonQuery()

                dbCon2.Close()
            ' Reached when the user list is at index 0, the department list is not, and the
            ' section list is at index 0. It lists every active employee of the department code
            ' parsed at the top of the method.
            ElseIf .departamento.SelectedIndex <> 0 And .seccion.SelectedIndex = 0 Then
                ' The user code parsed here is overwritten by each usuarios row's id in the loop
                ' below. In this branch the user list only needs a selected item so that
                ' SelectedItem.ToString does not throw.
                usuariosempa1 = Len(.usuariosempa.SelectedItem.ToString)
                For i = 1 To usuariosempa1
                    Dim caracter As String
                    caracter = Mid(.usuariosempa.SelectedItem.ToString, i, 1)
                    If caracter = " " Then
                        usuariosempa = Mid(.usuariosempa.SelectedItem.ToString, 1, i - 1)
                        Exit For
                    End If
                Next

                ' Any error in this Try other than a reader failing to open reaches the
                ' Catch at its end. A NULL horario, cargo or infoextra cannot go into a
                ' String, for example. The error is sent to insertar_notificacion and the
                ' listing stops without showing the grid.
                Try

                    Dim car1 As New MySqlCommand()
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    car1.Connection = dbCon
                    ' activo is compared with the text '1'. Only the department filter is sent, so
                    ' employees of every section in that department are listed one after another.
                    car1.CommandText = "SELECT horario,cargo,infoextra, id,nombre,apellidos FROM USUARIOS where (activo = '1') and (departamento = @departamento)"
                    car1.Parameters.AddWithValue("@departamento", If(departamento, ""))
                    car1.CommandType = CommandType.Text
                    Dim dar1 As MySqlDataReader
                    Try
                        dar1 = car1.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' dar1 stays open on dbCon for the whole employee loop. That is why each
                    ' employee's fichajes rows are read on dbCon3 and the rows are written on
                    ' dbCon4 and dbCon2.
                    While dar1.Read
                        usuariosempa = dar1("id")
                        ' This name labels the totals row only when the employee has no fichajes
                        ' in range. Otherwise each fichajes row overwrites fecha444 with its
                        ' usuario value.
                        fecha444 = dar1("nombre") & " " & dar1("apellidos")
                        Dim dato1 As String
                        dato1 = dar1("horario")
                        cargo = dar1("cargo")
                        infoextra = dar1.Item("infoextra")

                        ' The running sums restart for each employee at midnight of day 1. Without
                        ' this, one employee's worked time would carry into the next one's total.
                        ahora = CDate("00:00:00")
                        entrada_retraso = CDate("00:00:00")
                        entrada_anticipo = CDate("00:00:00")
                        ' tiempo_total begins at the Date default. It receives the employee's
                        ' worked total just before the extra total is worked out.
                        Dim tiempo_total As Date = Nothing
                        ' fecha22 is cleared per employee, so an exit from the previous employee's
                        ' last open entry cannot close a pair for this one.
                        fecha22 = Nothing
                        'segunda consulta
                        Dim car As New MySqlCommand()

                        If Not dbCon3 Is Nothing Then
                            dbCon3.Close()
                        End If
                        ' dbCon3 carries this employee's fichajes reader and is closed once the
                        ' employee's rows are done, so that the next employee can open it again.
                        dbCon3.Open()
                        car.Connection = dbCon3
                        car.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) order by fecha, time(hora)"
                        car.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        car.Parameters.AddWithValue("@fecha1", .fechalistadosemp1.Text)
                        car.Parameters.AddWithValue("@fecha2", .fechalistadosemp2.Text)

                        car.CommandType = CommandType.Text
                        Dim dar As MySqlDataReader
                        Try
                            dar = car.ExecuteReader
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            ' This Exit Sub returns with dar1 still open on dbCon. The next call
                            ' closes dbCon before it opens it again.
                            Exit Sub
                        End Try
                        While dar.Read

                            fecha444 = dar("usuaRIO")
                            nombre = dar("ES")
                            fecha2 = dar("fecha")
                            Try
                                retraso = dar("retraso")
                            Catch ex As Exception
                                retraso = Nothing
                            End Try

                            Try
                                anticipo = dar("anticipo")
                            Catch ex As Exception
                                anticipo = Nothing
                            End Try

                            ' Pairing works as in the single-user branch: an Entrada row only
                            ' records its date, time and full timestamp, and any other ES value
                            ' closes a pair with the entry still pending.
                            If nombre = "Entrada" Then

                                hora = dar("hora")
                                fecha22 = dar("fecha")
                                fecha0 = CDate(dar("fecha") & " " & dar("hora"))
                                entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                                entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                                entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                                entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                                entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                                entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)
                            Else
                                If fecha22 = "" Then Continue While
                                control = dar("hora")
                                fechaa = dar("fecha")
                                fecha = CDate(dar("fecha") & " " & dar("hora"))
                                Try

                                    horas_tiempo = 0
                                    minutos_tiempo = 0
                                    segundos_tiempo = 0
                                    ' sTiempo measures from the entry's full timestamp to the
                                    ' exit's. When it throws, the Catch below works the pair out
                                    ' from the two times of day instead.
                                    horas_trabajadas = sTiempo(fecha0, fecha)
                                Catch e As Exception
                                    ' The fallback takes 24 hours minus the time sTiempo gives
                                    ' from control to hora. For an entry at 22:00 and an exit at
                                    ' 06:00, if that call yields 16:00:00, then midnight of day 1
                                    ' plus 24 hours minus 16 hours is 08:00, and the pair is
                                    ' counted as "8:00:00".
                                    Dim tiempo_inverso, tiempo_trabajado As Date
                                    tiempo_trabajado = CDate("00:00:00")
                                    tiempo_inverso = CDate(sTiempo(control, hora))
                                    tiempo_trabajado = tiempo_trabajado.AddHours(24)
                                    tiempo_trabajado = tiempo_trabajado.AddHours(-tiempo_inverso.Hour)
                                    tiempo_trabajado = tiempo_trabajado.AddMinutes(-tiempo_inverso.Minute)
                                    tiempo_trabajado = tiempo_trabajado.AddSeconds(-tiempo_inverso.Second)
                                    ' The "H:mm:ss" format has no leading zero on the hour, so
                                    ' fallback pairs read "8:00:00", while the formatted totals
                                    ' use two-digit hours such as "08:00:00".
                                    horas_trabajadas = tiempo_trabajado.ToString("H:mm:ss")
                                    horas_tiempo = tiempo_trabajado.Hour
                                    minutos_tiempo = tiempo_trabajado.Minute
                                    segundos_tiempo = tiempo_trabajado.Second
                                    'calculamos el total de horas del dia
                                End Try

                                ' If sTiempo threw, the fallback above has set the counters
                                ' to the pair's time across midnight.
                                ahora = ahora.AddHours(horas_tiempo)
                                ahora = ahora.AddMinutes(minutos_tiempo)
                                ahora = ahora.AddSeconds(segundos_tiempo)

                                entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                                entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                                entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                                entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                                entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                                entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)

                                Dim calenok As Boolean = True
                                Try
                                    ' The helper gets the entry and exit dates of this pair along
                                    ' with the employee's horario, and its result is read from
                                    ' fichemp.horas_calen_usu just after. If it throws, calenok
                                    ' stops stale values from being written.
                                    calcular_horas_dia_calendario_emparejado(CDate(fecha22), CDate(fechaa), dato1)
                                Catch ex As Exception
                                    calenok = False
                                    insertar_notificacion("Error " & ex.ToString, "0")
                                End Try
                                Dim horas_calen_usu1 As Date
                                horas_calen_usu1 = CDate("00:00:00")
                                Try
                                    ' The extra time for the pair is worked out as in the
                                    ' single-user branch. If either sTiempo or CDate throws, the
                                    ' 00:00:00 baseline is kept and formats as "00:00:00".
                                    horas_calen_usu1 = sTiempo(fichemp.horas_calen_usu, CDate(horas_trabajadas))
                                Catch e As Exception

                                End Try

                                Dim fecha_jk As String
                                fecha_jk = "0"
                                Dim dia_calend As String
                                Dim minuto_calend As String
                                Dim segundo_calend As String
                                dia_calend = "0"
                                minuto_calend = "0"
                                segundo_calend = "0"
                                ' The pair's extra time is formatted with the days-to-hours rule:
                                ' day 1, 01:30:00 gives 24×0+1 = 1, padded to "01", so fecha_jk is
                                ' "01:30:00".
                                dia_calend = 24 * (horas_calen_usu1.Day - 1)
                                dia_calend = Int(dia_calend) + horas_calen_usu1.Hour
                                If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                                minuto_calend = horas_calen_usu1.Minute
                                If Len(minuto_calend) = 1 Then
                                    minuto_calend = "0" & minuto_calend
                                End If
                                segundo_calend = horas_calen_usu1.Second
                                If Len(segundo_calend) = 1 Then
                                    segundo_calend = "0" & segundo_calend
                                End If
                                fecha_jk = dia_calend & ":" & minuto_calend & ":" & segundo_calend
                                ' horas_calendario is reset before the scheduled time of this pair
                                ' is formatted. On the pair row it is the pair's scheduled time,
                                ' and on the totals row it is later replaced with the range total.
                                horas_calendario = "0"
                                dia_calend = "0"
                                minuto_calend = "0"
                                segundo_calend = "0"
                                dia_calend = 24 * (fichemp.horas_calen_usu.Day - 1)
                                dia_calend = Int(dia_calend) + fichemp.horas_calen_usu.Hour
                                If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                                minuto_calend = fichemp.horas_calen_usu.Minute
                                If Len(minuto_calend) = 1 Then
                                    minuto_calend = "0" & minuto_calend
                                End If
                                segundo_calend = fichemp.horas_calen_usu.Second
                                If Len(segundo_calend) = 1 Then
                                    segundo_calend = "0" & segundo_calend
                                End If
                                horas_calendario = dia_calend & ":" & minuto_calend & ":" & segundo_calend

                                ' dbCon4 writes the pair row because dbCon holds the usuarios
                                ' reader and dbCon3 holds the fichajes reader at this moment.
                                If Not dbCon4 Is Nothing Then
                                    dbCon4.Close()
                                End If
                                dbCon4.Open()
                                Dim com1 As New MySqlCommand
                                ' The insert is the same as in the single-user branch. The
                                ' employee code, the name and the usuarios values come from the
                                ' current dar1 row and the current fichajes row.
                                com1.CommandText = "INSERT INTO " & v_id & " (codusuario,usuario,fecha_Entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,horas_calendario,horas_extra,cargo,info_extra) values(@codusuario,@usuario,@fecha_entrada,@hora_entrada,@fecha_salida,@hora_salida,@horas_trabajadas,@horas_calendario,@horas_extra,@cargo,@info_extra)"
                                com1.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                                com1.Parameters.AddWithValue("@usuario", If(fecha444, ""))
                                com1.Parameters.AddWithValue("@fecha_entrada", If(fecha22, ""))
                                com1.Parameters.AddWithValue("@hora_entrada", CStr(hora))
                                com1.Parameters.AddWithValue("@fecha_salida", If(fechaa, ""))
                                com1.Parameters.AddWithValue("@hora_salida", CStr(control))
                                com1.Parameters.AddWithValue("@horas_trabajadas", If(horas_trabajadas, ""))
                                com1.Parameters.AddWithValue("@horas_calendario", If(calenok, horas_calendario, ""))
                                com1.Parameters.AddWithValue("@horas_extra", If(calenok, fecha_jk, ""))
                                com1.Parameters.AddWithValue("@cargo", If(cargo, ""))
                                com1.Parameters.AddWithValue("@info_extra", If(infoextra, ""))
                                com1.CommandType = CommandType.Text
                                com1.Connection = dbCon4
                                com1.ExecuteNonQuery()
                                dbCon4.Close()
                                ' Clearing fecha22 marks the pair as written. A following exit row
                                ' without a new Entrada is then skipped.
                                fecha22 = ""
                            End If
                        End While
                        dar = Nothing
                        ' Closing dbCon3 here ends this employee's fichajes read, so the next
                        ' employee opens a fresh reader on it.
                        dbCon3.Close()
                        Dim horas As String
                        horas = "0"
                        Dim dia1, minuto1, segundo1 As String
                        Dim dia2, minuto2, segundo2 As String
                        Dim dia22, minuto22, segundo22 As String
                        dia1 = "0"
                        minuto1 = "0"
                        segundo1 = "0"
                        ' An employee with no pairs still gets a totals row. ahora was reset to
                        ' day 1 at midnight, which formats as 24×0+0 = "00", so horas is
                        ' "00:00:00".
                        dia1 = 24 * (ahora.Day - 1)
                        dia1 = Int(dia1) + ahora.Hour
                        If Len(dia1) = 1 Then dia1 = "0" & dia1
                        minuto1 = ahora.Minute
                        If Len(minuto1) = 1 Then
                            minuto1 = "0" & minuto1
                        End If

                        segundo1 = ahora.Second
                        If Len(segundo1) = 1 Then
                            segundo1 = "0" & segundo1
                        End If
                        horas = dia1 & ":" & minuto1 & ":" & segundo1
                        ' tiempo_total is the worked total as a Date, rebuilt from the formatted
                        ' parts. sTiempo compares it with the calendar total to give the extra
                        ' total.
                        tiempo_total = tiempo_total.AddHours(Int(dia1))
                        tiempo_total = tiempo_total.AddMinutes(Int(minuto1))
                        tiempo_total = tiempo_total.AddSeconds(Int(segundo1))
                        hora_entrada = "0"

                        hora_salida = "0"
                        dia2 = "0"
                        minuto2 = "0"
                        segundo2 = "0"
                        dia22 = "0"
                        minuto22 = "0"
                        segundo22 = "0"

                        If entrada_retraso.Day <> 1 Then
                            dia2 = 24 * (entrada_retraso.Day)
                        End If
                        dia2 = Int(dia2) + entrada_retraso.Hour
                        If Len(dia2) = 1 Then dia2 = "0" & dia2
                        minuto2 = entrada_retraso.Minute
                        If Len(minuto2) = 1 Then
                            minuto2 = "0" & minuto2
                        End If

                        segundo2 = entrada_retraso.Second
                        If Len(segundo2) = 1 Then
                            segundo2 = "0" & segundo2
                        End If
                        hora_entrada = dia2 & ":" & minuto2 & ":" & segundo2

                        If entrada_anticipo.Day <> 1 Then
                            dia22 = 24 * (entrada_anticipo.Day)
                        End If
                        dia22 = Int(dia22) + entrada_anticipo.Hour
                        If Len(dia22) = 1 Then dia22 = "0" & dia22
                        minuto22 = entrada_anticipo.Minute
                        If Len(minuto22) = 1 Then
                            minuto22 = "0" & minuto22
                        End If

                        segundo22 = entrada_anticipo.Second
                        If Len(segundo22) = 1 Then
                            segundo22 = "0" & segundo22
                        End If

                        hora_salida = dia22 & ":" & minuto22 & ":" & segundo22
                        ' The calendar total is worked out per employee over the whole date range
                        ' with that employee's horario, so employees on different horarios get
                        ' their own scheduled totals.
                        calcular_horas_calendario(CDate(fichemp.fechalistadosemp1.Text), CDate(fichemp.fechalistadosemp2.Text), dato1)
                        'sumar horas calendario
                        dia1 = "0"
                        minuto1 = "0"
                        segundo1 = "0"
                        Dim meses2 As Integer
                        ' The days before each month are added as in the single-user branch. For
                        ' example, 2 January at 06:00 falls under Case 0, meses2 stays 2, and dia1
                        ' = 24×1+6 = 30, giving "30:00:00".
                        meses2 = fichtotal.horas_calen_usu.Day
                        Select Case fichtotal.horas_calen_usu.Month - 1
                            Case 0
                            Case 1
                                meses2 = meses2 + 31
                            Case 2
                                meses2 = meses2 + 31 + 28
                            Case 3
                                meses2 = meses2 + 31 + 28 + 31 ' 31 dias del primer mes mas 28 del segundo febrero
                            Case 4
                                meses2 = meses2 + 31 + 28 + 31 + 30
                            Case 5
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31
                            Case 6
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30
                            Case 7
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31
                            Case 8
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
                            Case 9
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
                            Case 10
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
                            Case 11
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
                        End Select
                        dia1 = 24 * (meses2 - 1)
                        dia1 = Int(dia1) + fichtotal.horas_calen_usu.Hour

                        If Len(dia1) = 1 Then dia1 = "0" & dia1
                        minuto1 = fichtotal.horas_calen_usu.Minute
                        If Len(minuto1) = 1 Then
                            minuto1 = "0" & minuto1
                        End If

                        segundo1 = fichtotal.horas_calen_usu.Second
                        If Len(segundo1) = 1 Then
                            segundo1 = "0" & segundo1
                        End If
                        horas_calendario = dia1 & ":" & minuto1 & ":" & segundo1
                        ' The extra total on the totals row is sTiempo of the calendar total from
                        ' fichtotal against this employee's worked total.
                        hora_salida = sTiempo(fichtotal.horas_calen_usu, tiempo_total)

                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()

                        Dim com3 As New MySqlCommand
                        ' One totals row is written per employee right after that employee's pair
                        ' rows, so in ID order each block of pairs is followed by its own total.
                        com3.CommandText = "INSERT INTO `" & v_id & "`(codusuario,usuario,fecha_entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,Total_Horas_trabajadas,horas_calendario,horas_extra) values(@codusuario,@usuario,'','','','', '',@total,@horas_calendario,@horas_extra)"
                        com3.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        com3.Parameters.AddWithValue("@usuario", " Total horas trabajadas " & fecha444)
                        com3.Parameters.AddWithValue("@total", If(horas, ""))
                        com3.Parameters.AddWithValue("@horas_calendario", If(horas_calendario, ""))
                        com3.Parameters.AddWithValue("@horas_extra", If(hora_salida, ""))
                        com3.CommandType = CommandType.Text
                        com3.Connection = dbCon2
                        com3.ExecuteNonQuery()

                        dbCon2.Close()

                    End While
                    ' dar1 is closed only after every employee has been processed, because the
                    ' loop read it one employee at a time.
                    dar1.Close()
                    dar1 = Nothing

                    dbCon.Close()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
            ' Reached when both the department and the section lists are past index 0 and the user
            ' list is at index 0. Only active employees matching both codes are listed.
            ElseIf .departamento.SelectedIndex <> 0 And .seccion.SelectedIndex <> 0 Then
                usuariosempa1 = Len(.usuariosempa.SelectedItem.ToString)
                For i = 1 To usuariosempa1
                    Dim caracter As String
                    caracter = Mid(.usuariosempa.SelectedItem.ToString, i, 1)
                    If caracter = " " Then
                        usuariosempa = Mid(.usuariosempa.SelectedItem.ToString, 1, i - 1)
                        Exit For
                    End If
                Next

                ' Errors inside this Try behave as in the department-only branch: the error is
                ' sent to insertar_notificacion and the listing stops without showing the grid.
                Try

                    Dim car1 As New MySqlCommand()
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    car1.Connection = dbCon
                    ' Both the department code and the section code are sent as parameters. An
                    ' item with no space in either list leaves its code Nothing, and the filter
                    ' then compares with "".
                    car1.CommandText = "SELECT horario,cargo,infoextra, id,nombre,apellidos FROM USUARIOS where (activo = '1') and (departamento = @departamento) and (seccion = @seccion)"
                    car1.Parameters.AddWithValue("@departamento", If(departamento, ""))
                    car1.Parameters.AddWithValue("@seccion", If(seccion, ""))
                    car1.CommandType = CommandType.Text
                    Dim dar1 As MySqlDataReader
                    Try
                        dar1 = car1.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    While dar1.Read
                        ' Each usuarios row gives the employee code used for the fichajes query
                        ' and for every row written for that employee.
                        usuariosempa = dar1("id")
                        fecha444 = dar1("nombre") & " " & dar1("apellidos")
                        Dim dato1 As String
                        dato1 = dar1("horario")
                        cargo = dar1("cargo")
                        infoextra = dar1.Item("infoextra")

                        ' The running sums are cleared for each employee, as in the
                        ' department-only branch, so that totals do not carry over between
                        ' employees.
                        ahora = CDate("00:00:00")
                        entrada_retraso = CDate("00:00:00")
                        entrada_anticipo = CDate("00:00:00")
                        Dim tiempo_total As Date = Nothing
                        fecha22 = Nothing
                        'segunda consulta
                        Dim car As New MySqlCommand()

                        If Not dbCon3 Is Nothing Then
                            dbCon3.Close()
                        End If
                        dbCon3.Open()
                        car.Connection = dbCon3
                        car.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) order by fecha, time(hora)"
                        car.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        car.Parameters.AddWithValue("@fecha1", .fechalistadosemp1.Text)
                        car.Parameters.AddWithValue("@fecha2", .fechalistadosemp2.Text)

                        car.CommandType = CommandType.Text
                        Dim dar As MySqlDataReader
                        Try
                            dar = car.ExecuteReader
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            Exit Sub
                        End Try
                        While dar.Read

                            fecha444 = dar("usuaRIO")
                            nombre = dar("ES")
                            fecha2 = dar("fecha")
                            Try
                                retraso = dar("retraso")
                            Catch ex As Exception
                                retraso = Nothing
                            End Try

                            Try
                                anticipo = dar("anticipo")
                            Catch ex As Exception
                                anticipo = Nothing
                            End Try

                            ' Entry and exit rows are paired in the order the reader returns them,
                            ' as in the other branches.
                            If nombre = "Entrada" Then

                                hora = dar("hora")
                                fecha22 = dar("fecha")
                                fecha0 = CDate(dar("fecha") & " " & dar("hora"))
                                entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                                entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                                entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                                entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                                entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                                entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)
                            Else
                                If fecha22 = "" Then Continue While
                                control = dar("hora")
                                fechaa = dar("fecha")
                                fecha = CDate(dar("fecha") & " " & dar("hora"))
                                Try

                                    horas_tiempo = 0
                                    minutos_tiempo = 0
                                    segundos_tiempo = 0
                                    horas_trabajadas = sTiempo(fecha0, fecha)
                                Catch e As Exception
                                    ' This is the same fallback as in the department-only branch.
                                    ' The counters are set from the fallback time, so ahora still
                                    ' grows by the pair's time when sTiempo fails.
                                    Dim tiempo_inverso, tiempo_trabajado As Date
                                    tiempo_trabajado = CDate("00:00:00")
                                    tiempo_inverso = CDate(sTiempo(control, hora))
                                    tiempo_trabajado = tiempo_trabajado.AddHours(24)
                                    tiempo_trabajado = tiempo_trabajado.AddHours(-tiempo_inverso.Hour)
                                    tiempo_trabajado = tiempo_trabajado.AddMinutes(-tiempo_inverso.Minute)
                                    tiempo_trabajado = tiempo_trabajado.AddSeconds(-tiempo_inverso.Second)
                                    horas_trabajadas = tiempo_trabajado.ToString("H:mm:ss")
                                    horas_tiempo = tiempo_trabajado.Hour
                                    minutos_tiempo = tiempo_trabajado.Minute
                                    segundos_tiempo = tiempo_trabajado.Second
                                    'calculamos el total de horas del dia
                                End Try

                                ahora = ahora.AddHours(horas_tiempo)
                                ahora = ahora.AddMinutes(minutos_tiempo)
                                ahora = ahora.AddSeconds(segundos_tiempo)

                                entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                                entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                                entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                                entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                                entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                                entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)

                                ' A failing calendar call is reported and only blanks the two
                                ' calendar columns of this pair. The worked time is still written.
                                Dim calenok As Boolean = True
                                Try
                                    calcular_horas_dia_calendario_emparejado(CDate(fecha22), CDate(fechaa), dato1)
                                Catch ex As Exception
                                    calenok = False
                                    insertar_notificacion("Error " & ex.ToString, "0")
                                End Try
                                Dim horas_calen_usu1 As Date
                                horas_calen_usu1 = CDate("00:00:00")
                                Try
                                    horas_calen_usu1 = sTiempo(fichemp.horas_calen_usu, CDate(horas_trabajadas))
                                Catch e As Exception

                                End Try

                                Dim fecha_jk As String
                                fecha_jk = "0"
                                Dim dia_calend As String
                                Dim minuto_calend As String
                                Dim segundo_calend As String
                                dia_calend = "0"
                                minuto_calend = "0"
                                segundo_calend = "0"
                                dia_calend = 24 * (horas_calen_usu1.Day - 1)
                                dia_calend = Int(dia_calend) + horas_calen_usu1.Hour
                                If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                                minuto_calend = horas_calen_usu1.Minute
                                If Len(minuto_calend) = 1 Then
                                    minuto_calend = "0" & minuto_calend
                                End If
                                segundo_calend = horas_calen_usu1.Second
                                If Len(segundo_calend) = 1 Then
                                    segundo_calend = "0" & segundo_calend
                                End If
                                fecha_jk = dia_calend & ":" & minuto_calend & ":" & segundo_calend
                                horas_calendario = "0"
                                dia_calend = "0"
                                minuto_calend = "0"
                                segundo_calend = "0"
                                dia_calend = 24 * (fichemp.horas_calen_usu.Day - 1)
                                dia_calend = Int(dia_calend) + fichemp.horas_calen_usu.Hour
                                If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                                minuto_calend = fichemp.horas_calen_usu.Minute
                                If Len(minuto_calend) = 1 Then
                                    minuto_calend = "0" & minuto_calend
                                End If
                                segundo_calend = fichemp.horas_calen_usu.Second
                                If Len(segundo_calend) = 1 Then
                                    segundo_calend = "0" & segundo_calend
                                End If
                                horas_calendario = dia_calend & ":" & minuto_calend & ":" & segundo_calend

                                ' dbCon4 is opened and closed around each pair insert while the
                                ' two readers stay open on dbCon and dbCon3.
                                If Not dbCon4 Is Nothing Then
                                    dbCon4.Close()
                                End If
                                dbCon4.Open()
                                Dim com1 As New MySqlCommand
                                com1.CommandText = "INSERT INTO " & v_id & " (codusuario,usuario,fecha_Entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,horas_calendario,horas_extra,cargo,info_extra) values(@codusuario,@usuario,@fecha_entrada,@hora_entrada,@fecha_salida,@hora_salida,@horas_trabajadas,@horas_calendario,@horas_extra,@cargo,@info_extra)"
                                com1.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                                com1.Parameters.AddWithValue("@usuario", If(fecha444, ""))
                                com1.Parameters.AddWithValue("@fecha_entrada", If(fecha22, ""))
                                com1.Parameters.AddWithValue("@hora_entrada", CStr(hora))
                                com1.Parameters.AddWithValue("@fecha_salida", If(fechaa, ""))
                                com1.Parameters.AddWithValue("@hora_salida", CStr(control))
                                com1.Parameters.AddWithValue("@horas_trabajadas", If(horas_trabajadas, ""))
                                com1.Parameters.AddWithValue("@horas_calendario", If(calenok, horas_calendario, ""))
                                com1.Parameters.AddWithValue("@horas_extra", If(calenok, fecha_jk, ""))
                                com1.Parameters.AddWithValue("@cargo", If(cargo, ""))
                                com1.Parameters.AddWithValue("@info_extra", If(infoextra, ""))
                                com1.CommandType = CommandType.Text
                                com1.Connection = dbCon4
                                com1.ExecuteNonQuery()
                                dbCon4.Close()
                                ' The pair is closed, so the next exit needs a fresh Entrada
                                ' before it is written.
                                fecha22 = ""
                            End If
                        End While
                        dar = Nothing
                        dbCon3.Close()
                        Dim horas As String
                        horas = "0"
                        Dim dia1, minuto1, segundo1 As String
                        Dim dia2, minuto2, segundo2 As String
                        Dim dia22, minuto22, segundo22 As String
                        dia1 = "0"
                        minuto1 = "0"
                        segundo1 = "0"
                        ' The worked total for this employee is formatted from ahora by the
                        ' days-to-hours rule, so 1 day and 2 hours of work reads "26:00:00".
                        dia1 = 24 * (ahora.Day - 1)
                        dia1 = Int(dia1) + ahora.Hour
                        If Len(dia1) = 1 Then dia1 = "0" & dia1
                        minuto1 = ahora.Minute
                        If Len(minuto1) = 1 Then
                            minuto1 = "0" & minuto1
                        End If

                        segundo1 = ahora.Second
                        If Len(segundo1) = 1 Then
                            segundo1 = "0" & segundo1
                        End If
                        horas = dia1 & ":" & minuto1 & ":" & segundo1
                        tiempo_total = tiempo_total.AddHours(Int(dia1))
                        tiempo_total = tiempo_total.AddMinutes(Int(minuto1))
                        tiempo_total = tiempo_total.AddSeconds(Int(segundo1))
                        hora_entrada = "0"

                        hora_salida = "0"
                        dia2 = "0"
                        minuto2 = "0"
                        segundo2 = "0"
                        dia22 = "0"
                        minuto22 = "0"
                        segundo22 = "0"

                        If entrada_retraso.Day <> 1 Then
                            dia2 = 24 * (entrada_retraso.Day)
                        End If
                        dia2 = Int(dia2) + entrada_retraso.Hour
                        If Len(dia2) = 1 Then dia2 = "0" & dia2
                        minuto2 = entrada_retraso.Minute
                        If Len(minuto2) = 1 Then
                            minuto2 = "0" & minuto2
                        End If

                        segundo2 = entrada_retraso.Second
                        If Len(segundo2) = 1 Then
                            segundo2 = "0" & segundo2
                        End If
                        hora_entrada = dia2 & ":" & minuto2 & ":" & segundo2

                        If entrada_anticipo.Day <> 1 Then
                            dia22 = 24 * (entrada_anticipo.Day)
                        End If
                        dia22 = Int(dia22) + entrada_anticipo.Hour
                        If Len(dia22) = 1 Then dia22 = "0" & dia22
                        minuto22 = entrada_anticipo.Minute
                        If Len(minuto22) = 1 Then
                            minuto22 = "0" & minuto22
                        End If

                        segundo22 = entrada_anticipo.Second
                        If Len(segundo22) = 1 Then
                            segundo22 = "0" & segundo22
                        End If

                        hora_salida = dia22 & ":" & minuto22 & ":" & segundo22
                        ' The calendar total for the whole date range uses this employee's
                        ' horario, read from the current usuarios row.
                        calcular_horas_calendario(CDate(fichemp.fechalistadosemp1.Text), CDate(fichemp.fechalistadosemp2.Text), dato1)
                        'sumar horas calendario
                        dia1 = "0"
                        minuto1 = "0"
                        segundo1 = "0"
                        Dim meses2 As Integer
                        meses2 = fichtotal.horas_calen_usu.Day
                        ' The calendar total is turned into hours by counting the days before its
                        ' month in a 365-day year. For example, 1 February at 00:00 gives meses2 =
                        ' 1+31 = 32 and dia1 = 24×31 = 744, so the result is "744:00:00".
                        Select Case fichtotal.horas_calen_usu.Month - 1
                            Case 0
                            Case 1
                                meses2 = meses2 + 31
                            Case 2
                                meses2 = meses2 + 31 + 28
                            Case 3
                                meses2 = meses2 + 31 + 28 + 31 ' 31 dias del primer mes mas 28 del segundo febrero
                            Case 4
                                meses2 = meses2 + 31 + 28 + 31 + 30
                            Case 5
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31
                            Case 6
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30
                            Case 7
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31
                            Case 8
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
                            Case 9
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
                            Case 10
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
                            Case 11
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
                        End Select
                        dia1 = 24 * (meses2 - 1)
                        dia1 = Int(dia1) + fichtotal.horas_calen_usu.Hour

                        If Len(dia1) = 1 Then dia1 = "0" & dia1
                        minuto1 = fichtotal.horas_calen_usu.Minute
                        If Len(minuto1) = 1 Then
                            minuto1 = "0" & minuto1
                        End If

                        segundo1 = fichtotal.horas_calen_usu.Second
                        If Len(segundo1) = 1 Then
                            segundo1 = "0" & segundo1
                        End If
                        horas_calendario = dia1 & ":" & minuto1 & ":" & segundo1
                        ' The extra total for the totals row is sTiempo of the calendar total
                        ' against the worked total.
                        hora_salida = sTiempo(fichtotal.horas_calen_usu, tiempo_total)

                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()

                        Dim com3 As New MySqlCommand
                        ' The totals row uses the same columns as in the other branches, and its
                        ' Usuario text begins with " Total horas trabajadas ".
                        com3.CommandText = "INSERT INTO `" & v_id & "`(codusuario,usuario,fecha_entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,Total_Horas_trabajadas,horas_calendario,horas_extra) values(@codusuario,@usuario,'','','','', '',@total,@horas_calendario,@horas_extra)"
                        com3.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        com3.Parameters.AddWithValue("@usuario", " Total horas trabajadas " & fecha444)
                        com3.Parameters.AddWithValue("@total", If(horas, ""))
                        com3.Parameters.AddWithValue("@horas_calendario", If(horas_calendario, ""))
                        com3.Parameters.AddWithValue("@horas_extra", If(hora_salida, ""))
                        com3.CommandType = CommandType.Text
                        com3.Connection = dbCon2
                        com3.ExecuteNonQuery()

                        dbCon2.Close()

                    End While
                    dar1.Close()
                    dar1 = Nothing

                    dbCon.Close()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
            Else

                ' Reached when both the user and the department lists are at index 0, whatever the
                ' section list shows. The code parsed here is replaced per employee inside the
                ' loop.
                usuariosempa1 = Len(.usuariosempa.SelectedItem.ToString)
                For i = 1 To usuariosempa1
                    Dim caracter As String
                    caracter = Mid(.usuariosempa.SelectedItem.ToString, i, 1)
                    If caracter = " " Then
                        usuariosempa = Mid(.usuariosempa.SelectedItem.ToString, 1, i - 1)
                        Exit For
                    End If
                Next

                ' Errors here behave as in the department-only branch.
                Try

                    Dim car1 As New MySqlCommand()
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    car1.Connection = dbCon
                    ' There is no department or section filter, so every active row of usuarios is
                    ' listed, one employee after another.
                    car1.CommandText = "SELECT horario,cargo,infoextra, id,nombre,apellidos FROM USUARIOS where (activo = '1')"
                    car1.CommandType = CommandType.Text
                    Dim dar1 As MySqlDataReader
                    Try
                        dar1 = car1.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' Each employee's horario, cargo and infoextra come from this row. The
                    ' existing comment on the department-only branch explains how a NULL value
                    ' ends the run.
                    While dar1.Read
                        usuariosempa = dar1("id")
                        fecha444 = dar1("nombre") & " " & dar1("apellidos")
                        Dim dato1 As String
                        dato1 = dar1("horario")
                        cargo = dar1("cargo")
                        infoextra = dar1.Item("infoextra")

                        ' The running sums are reset for each employee, so that one employee's
                        ' totals do not carry into the next.
                        ahora = CDate("00:00:00")
                        entrada_retraso = CDate("00:00:00")
                        entrada_anticipo = CDate("00:00:00")
                        Dim tiempo_total As Date = Nothing
                        fecha22 = Nothing
                        'segunda consulta
                        Dim car As New MySqlCommand()

                        If Not dbCon3 Is Nothing Then
                            dbCon3.Close()
                        End If
                        ' dbCon3 holds this employee's fichajes reader while dar1 stays open on
                        ' dbCon.
                        dbCon3.Open()
                        car.Connection = dbCon3
                        car.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) order by fecha, time(hora)"
                        car.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        car.Parameters.AddWithValue("@fecha1", .fechalistadosemp1.Text)
                        car.Parameters.AddWithValue("@fecha2", .fechalistadosemp2.Text)

                        car.CommandType = CommandType.Text
                        Dim dar As MySqlDataReader
                        Try
                            dar = car.ExecuteReader
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            Exit Sub
                        End Try
                        While dar.Read

                            fecha444 = dar("usuaRIO")
                            nombre = dar("ES")
                            fecha2 = dar("fecha")
                            Try
                                retraso = dar("retraso")
                            Catch ex As Exception
                                retraso = Nothing
                            End Try

                            Try
                                anticipo = dar("anticipo")
                            Catch ex As Exception
                                anticipo = Nothing
                            End Try

                            If nombre = "Entrada" Then

                                hora = dar("hora")
                                fecha22 = dar("fecha")
                                fecha0 = CDate(dar("fecha") & " " & dar("hora"))
                                entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                                entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                                entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                                entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                                entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                                entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)
                            Else
                                ' An exit with no pending entry is skipped, as in the other branches.
                                ' fecha22 is Nothing at each employee's start, and in Visual Basic
                                ' Nothing = "" is True, so an exit that comes before the first
                                ' entry is skipped too.
                                If fecha22 = "" Then Continue While
                                control = dar("hora")
                                fechaa = dar("fecha")
                                fecha = CDate(dar("fecha") & " " & dar("hora"))
                                Try

                                    horas_tiempo = 0
                                    minutos_tiempo = 0
                                    segundos_tiempo = 0
                                    horas_trabajadas = sTiempo(fecha0, fecha)
                                Catch e As Exception
                                    ' If sTiempo throws on the full timestamps, the worked time is
                                    ' taken as 24 hours minus the time from the exit to the entry,
                                    ' as in the department-only branch.
                                    Dim tiempo_inverso, tiempo_trabajado As Date
                                    tiempo_trabajado = CDate("00:00:00")
                                    tiempo_inverso = CDate(sTiempo(control, hora))
                                    tiempo_trabajado = tiempo_trabajado.AddHours(24)
                                    tiempo_trabajado = tiempo_trabajado.AddHours(-tiempo_inverso.Hour)
                                    tiempo_trabajado = tiempo_trabajado.AddMinutes(-tiempo_inverso.Minute)
                                    tiempo_trabajado = tiempo_trabajado.AddSeconds(-tiempo_inverso.Second)
                                    horas_trabajadas = tiempo_trabajado.ToString("H:mm:ss")
                                    horas_tiempo = tiempo_trabajado.Hour
                                    minutos_tiempo = tiempo_trabajado.Minute
                                    segundos_tiempo = tiempo_trabajado.Second
                                    'calculamos el total de horas del dia
                                End Try

                                ' The pair's time is added to the employee's running total,
                                ' whether it came from sTiempo or from the fallback.
                                ahora = ahora.AddHours(horas_tiempo)
                                ahora = ahora.AddMinutes(minutos_tiempo)
                                ahora = ahora.AddSeconds(segundos_tiempo)

                                entrada_retraso = entrada_retraso.AddHours(retraso.Hour)
                                entrada_retraso = entrada_retraso.AddMinutes(retraso.Minute)
                                entrada_retraso = entrada_retraso.AddSeconds(retraso.Second)

                                entrada_anticipo = entrada_anticipo.AddHours(anticipo.Hour)
                                entrada_anticipo = entrada_anticipo.AddMinutes(anticipo.Minute)
                                entrada_anticipo = entrada_anticipo.AddSeconds(anticipo.Second)

                                Dim calenok As Boolean = True
                                Try
                                    ' The scheduled time for this pair comes from the helper and
                                    ' is read from fichemp.horas_calen_usu. A failure leaves the
                                    ' pair's calendar columns empty.
                                    calcular_horas_dia_calendario_emparejado(CDate(fecha22), CDate(fechaa), dato1)
                                Catch ex As Exception
                                    calenok = False
                                    insertar_notificacion("Error " & ex.ToString, "0")
                                End Try
                                Dim horas_calen_usu1 As Date
                                horas_calen_usu1 = CDate("00:00:00")
                                Try
                                    ' The extra time for the pair falls back to "00:00:00" when
                                    ' either sTiempo or CDate throws.
                                    horas_calen_usu1 = sTiempo(fichemp.horas_calen_usu, CDate(horas_trabajadas))
                                Catch e As Exception

                                End Try

                                Dim fecha_jk As String
                                fecha_jk = "0"
                                Dim dia_calend As String
                                Dim minuto_calend As String
                                Dim segundo_calend As String
                                dia_calend = "0"
                                minuto_calend = "0"
                                segundo_calend = "0"
                                dia_calend = 24 * (horas_calen_usu1.Day - 1)
                                dia_calend = Int(dia_calend) + horas_calen_usu1.Hour
                                If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                                minuto_calend = horas_calen_usu1.Minute
                                If Len(minuto_calend) = 1 Then
                                    minuto_calend = "0" & minuto_calend
                                End If
                                segundo_calend = horas_calen_usu1.Second
                                If Len(segundo_calend) = 1 Then
                                    segundo_calend = "0" & segundo_calend
                                End If
                                fecha_jk = dia_calend & ":" & minuto_calend & ":" & segundo_calend
                                horas_calendario = "0"
                                dia_calend = "0"
                                minuto_calend = "0"
                                segundo_calend = "0"
                                dia_calend = 24 * (fichemp.horas_calen_usu.Day - 1)
                                dia_calend = Int(dia_calend) + fichemp.horas_calen_usu.Hour
                                If Len(dia_calend) = 1 Then dia_calend = "0" & dia_calend
                                minuto_calend = fichemp.horas_calen_usu.Minute
                                If Len(minuto_calend) = 1 Then
                                    minuto_calend = "0" & minuto_calend
                                End If
                                segundo_calend = fichemp.horas_calen_usu.Second
                                If Len(segundo_calend) = 1 Then
                                    segundo_calend = "0" & segundo_calend
                                End If
                                horas_calendario = dia_calend & ":" & minuto_calend & ":" & segundo_calend

                                ' Pair rows go through dbCon4 because both readers are still open
                                ' on the other two connections.
                                If Not dbCon4 Is Nothing Then
                                    dbCon4.Close()
                                End If
                                dbCon4.Open()
                                Dim com1 As New MySqlCommand
                                com1.CommandText = "INSERT INTO " & v_id & " (codusuario,usuario,fecha_Entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,horas_calendario,horas_extra,cargo,info_extra) values(@codusuario,@usuario,@fecha_entrada,@hora_entrada,@fecha_salida,@hora_salida,@horas_trabajadas,@horas_calendario,@horas_extra,@cargo,@info_extra)"
                                com1.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                                com1.Parameters.AddWithValue("@usuario", If(fecha444, ""))
                                com1.Parameters.AddWithValue("@fecha_entrada", If(fecha22, ""))
                                com1.Parameters.AddWithValue("@hora_entrada", CStr(hora))
                                com1.Parameters.AddWithValue("@fecha_salida", If(fechaa, ""))
                                com1.Parameters.AddWithValue("@hora_salida", CStr(control))
                                com1.Parameters.AddWithValue("@horas_trabajadas", If(horas_trabajadas, ""))
                                com1.Parameters.AddWithValue("@horas_calendario", If(calenok, horas_calendario, ""))
                                com1.Parameters.AddWithValue("@horas_extra", If(calenok, fecha_jk, ""))
                                com1.Parameters.AddWithValue("@cargo", If(cargo, ""))
                                com1.Parameters.AddWithValue("@info_extra", If(infoextra, ""))
                                com1.CommandType = CommandType.Text
                                com1.Connection = dbCon4
                                com1.ExecuteNonQuery()
                                dbCon4.Close()
                                ' Clearing fecha22 ends the pair, so a second exit in a row is
                                ' skipped.
                                fecha22 = ""
                            End If
                        End While
                        dar = Nothing
                        dbCon3.Close()
                        Dim horas As String
                        horas = "0"
                        Dim dia1, minuto1, segundo1 As String
                        Dim dia2, minuto2, segundo2 As String
                        Dim dia22, minuto22, segundo22 As String
                        dia1 = "0"
                        minuto1 = "0"
                        segundo1 = "0"
                        ' The employee's worked total is formatted from ahora, for example
                        ' "25:30:00" for 1 day, 1 hour and 30 minutes of paired time.
                        dia1 = 24 * (ahora.Day - 1)
                        dia1 = Int(dia1) + ahora.Hour
                        If Len(dia1) = 1 Then dia1 = "0" & dia1
                        minuto1 = ahora.Minute
                        If Len(minuto1) = 1 Then
                            minuto1 = "0" & minuto1
                        End If

                        segundo1 = ahora.Second
                        If Len(segundo1) = 1 Then
                            segundo1 = "0" & segundo1
                        End If
                        horas = dia1 & ":" & minuto1 & ":" & segundo1
                        tiempo_total = tiempo_total.AddHours(Int(dia1))
                        tiempo_total = tiempo_total.AddMinutes(Int(minuto1))
                        tiempo_total = tiempo_total.AddSeconds(Int(segundo1))
                        hora_entrada = "0"

                        hora_salida = "0"
                        dia2 = "0"
                        minuto2 = "0"
                        segundo2 = "0"
                        dia22 = "0"
                        minuto22 = "0"
                        segundo22 = "0"

                        If entrada_retraso.Day <> 1 Then
                            dia2 = 24 * (entrada_retraso.Day)
                        End If
                        dia2 = Int(dia2) + entrada_retraso.Hour
                        If Len(dia2) = 1 Then dia2 = "0" & dia2
                        minuto2 = entrada_retraso.Minute
                        If Len(minuto2) = 1 Then
                            minuto2 = "0" & minuto2
                        End If

                        segundo2 = entrada_retraso.Second
                        If Len(segundo2) = 1 Then
                            segundo2 = "0" & segundo2
                        End If
                        hora_entrada = dia2 & ":" & minuto2 & ":" & segundo2

                        If entrada_anticipo.Day <> 1 Then
                            dia22 = 24 * (entrada_anticipo.Day)
                        End If
                        dia22 = Int(dia22) + entrada_anticipo.Hour
                        If Len(dia22) = 1 Then dia22 = "0" & dia22
                        minuto22 = entrada_anticipo.Minute
                        If Len(minuto22) = 1 Then
                            minuto22 = "0" & minuto22
                        End If

                        segundo22 = entrada_anticipo.Second
                        If Len(segundo22) = 1 Then
                            segundo22 = "0" & segundo22
                        End If

                        hora_salida = dia22 & ":" & minuto22 & ":" & segundo22
                        ' The calendar total over the full date range uses this employee's
                        ' horario, and its result is read back from fichtotal.horas_calen_usu.
                        calcular_horas_calendario(CDate(fichemp.fechalistadosemp1.Text), CDate(fichemp.fechalistadosemp2.Text), dato1)
                        'sumar horas calendario
                        dia1 = "0"
                        minuto1 = "0"
                        segundo1 = "0"
                        Dim meses2 As Integer
                        meses2 = fichtotal.horas_calen_usu.Day
                        ' The calendar total is converted to hours through the days before its
                        ' month, for example "1636:00:00" for 10 March at 04:00.
                        Select Case fichtotal.horas_calen_usu.Month - 1
                            Case 0
                            Case 1
                                meses2 = meses2 + 31
                            Case 2
                                meses2 = meses2 + 31 + 28
                            Case 3
                                meses2 = meses2 + 31 + 28 + 31 ' 31 dias del primer mes mas 28 del segundo febrero
                            Case 4
                                meses2 = meses2 + 31 + 28 + 31 + 30
                            Case 5
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31
                            Case 6
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30
                            Case 7
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31
                            Case 8
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
                            Case 9
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
                            Case 10
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
                            Case 11
                                meses2 = meses2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
                        End Select
                        dia1 = 24 * (meses2 - 1)
                        dia1 = Int(dia1) + fichtotal.horas_calen_usu.Hour

                        If Len(dia1) = 1 Then dia1 = "0" & dia1
                        minuto1 = fichtotal.horas_calen_usu.Minute
                        If Len(minuto1) = 1 Then
                            minuto1 = "0" & minuto1
                        End If

                        segundo1 = fichtotal.horas_calen_usu.Second
                        If Len(segundo1) = 1 Then
                            segundo1 = "0" & segundo1
                        End If
                        horas_calendario = dia1 & ":" & minuto1 & ":" & segundo1
                        ' The extra total is sTiempo of the calendar total against the worked
                        ' total, and it is written to Horas_Extra on the totals row.
                        hora_salida = sTiempo(fichtotal.horas_calen_usu, tiempo_total)

                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()

                        Dim com3 As New MySqlCommand
                        ' One totals row follows each active employee's pairs, including employees
                        ' with no fichajes in the range.
                        com3.CommandText = "INSERT INTO `" & v_id & "`(codusuario,usuario,fecha_entrada,hora_entrada,fecha_salida,hora_salida, horas_trabajadas,Total_Horas_trabajadas,horas_calendario,horas_extra) values(@codusuario,@usuario,'','','','', '',@total,@horas_calendario,@horas_extra)"
                        com3.Parameters.AddWithValue("@codusuario", If(usuariosempa, ""))
                        com3.Parameters.AddWithValue("@usuario", " Total horas trabajadas " & fecha444)
                        com3.Parameters.AddWithValue("@total", If(horas, ""))
                        com3.Parameters.AddWithValue("@horas_calendario", If(horas_calendario, ""))
                        com3.Parameters.AddWithValue("@horas_extra", If(hora_salida, ""))
                        com3.CommandType = CommandType.Text
                        com3.Connection = dbCon2
                        com3.ExecuteNonQuery()

                        dbCon2.Close()

                    End While
                    ' The usuarios reader is closed once every active employee has been written.
                    dar1.Close()
                    dar1 = Nothing

                    dbCon.Close()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

            End If
#End Region
            ' This runs after any branch that finishes.
            ' The status label is cleared only here.
            showgrid5()
            ToolStripStatusLabel3.Text = ""
        End With
    End Sub

End Class
