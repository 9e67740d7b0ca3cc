' Adds up the working time a user has between two dates and stores the sum in
' fichtotal.horas_calen_usu. My.Settings.Usar_calendario picks where each day's times come from.
' One source is a monthly grid in CALENDARIO, whose shift code leads to a TRAMO_HORARIO row. The
' other is the weekly horarios row selected by nhorariora_usu_term1. Either way a day yields two
' entry and exit pairs plus a flag, and only days whose flag is "1" add both periods, turned into
' Date values by sTiempo, to the running total. Every query goes through the shared dbCon2
' connection, which is closed and reopened around each read.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Walks the range one month at a time and, inside each month, one day at a time, from
    ''' fecha_desde's day in the first month to fecha_hasta's day in the last, both ends included.
    ''' Nothing is returned; the only output is the assignment at the end. calendario is used only
    ''' as the CODIGO_CALENDARIO filter on the calendar path and has no effect on the weekly path.
    ''' Each day costs one or two database round trips, so a long range means many queries.
    ''' </summary>
    Public Sub calcular_horas_calendario(ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal calendario As String)
        ' y counts months across years as described at the loop. i is the day of the month on the
        ' calendar path but holds the day of the week on the weekly path.
        Dim diad, diah, mesd, mesh, y, i As Integer
        ' These are declared once for the whole method, so each day overwrites the values left by
        ' the day before. tramo holds the shift code, then its decoded slot, then the
        ' TRAMO_HORARIO id. tramoini holds the flag that decides whether the day counts.
        Dim entrada1, entrada2, salida2, salida1, tips, tramo, tramoini As String
        ' total starts at the default Date, midnight of the first day of year 1, and hours are
        ' added to it as elapsed time. A sum past 24 hours therefore spills into the day part: 160
        ' hours is 6 days and 16 hours, so total ends on day 7 at 16:00.
        Dim total As Date
        Dim entr, sali As Date
        ' diad is only used in the first month and diah only in the last month (or in both when
        ' the range fits in one month). Months in between always start at day 1.
        diad = fecha_desde.Day
        diah = fecha_hasta.Day
        mesd = fecha_desde.Month
        ' Example: fecha_desde in month 11 and fecha_hasta in month 2 of the following year give
        ' mesd = 11 and mesh = 1 * 12 + 2 = 14. y then runs 11, 12, 13, 14, which is four months.
        mesh = (fecha_hasta.Year - fecha_desde.Year) * 12 + fecha_hasta.Month
        ' Months are counted from January of fecha_desde's year, so mesh passes 12 when the range
        ' crosses a year, and this loop walks them from mesd to mesh. When fecha_hasta falls in an
        ' earlier month than fecha_desde, the loop does not run and total keeps its start value.
        For y = mesd To mesh
            ' Folds the running month counter back to 1..12. For y = 14, (13 Mod 12) + 1 = 2, so
            ' tips is "2". Because y starts at mesd, which is at least 1, tips is always between
            ' "1" and "12".
            tips = CStr((y - 1) Mod 12 + 1)
            ' Each calendar day loop overwrites this before any comparison, so the starting value
            ' taken from today's date never reaches a query. The weekly path does not read it at
            ' all.
            Dim Dia_actual As String = CStr(Now.Day)
            Dim mes_actual As String
            ' True sends every month of the range through the CALENDARIO grid. False uses the
            ' weekly horarios timetable. The setting is read once per month, not once per call.
            If My.Settings.Usar_calendario = True Then
                ' Turns the month number into the text stored in CALENDARIO's MES column. Since
                ' tips is always 1..12, one case always matches and mes_actual is set before the
                ' queries below use it.
                Select Case tips
                    Case "1"
                        mes_actual = "ENERO"
                    Case "2"
                        mes_actual = "FEBRERO"

                    Case "3"
                        mes_actual = "MARZO"
                    Case "4"
                        mes_actual = "ABRIL"
                    Case "5"
                        mes_actual = "MAYO"
                    Case "6"
                        mes_actual = "JUNIO"
                    Case "7"
                        mes_actual = "JULIO"
                    Case "8"
                        mes_actual = "AGOSTO"
                    Case "9"
                        mes_actual = "SEPTIEMBRE"
                    Case "10"
                        mes_actual = "OCTUBRE"
                    Case "11"
                        mes_actual = "NOVIEMBRE"
                    Case "12"
                        mes_actual = "DICIEMBRE"

                End Select
                ' mesd equals mesh only when both dates share the same month of the same year,
                ' because mesh carries the year offset. The loop then runs once and only this
                ' branch is taken, covering diad through diah.
                If mesd = mesh Then
                    ' If diah is smaller than diad, this loop does not run and the month adds
                    ' nothing.
                    For i = diad To diah
                        Dia_actual = CStr(i)
                        ' Reset per day, so a code found for the previous day cannot be reused
                        ' when the grid holds no cell for this day.
                        tramo = ""
                        ' MySqlConnection.Open throws on a connection that is already open, so it
                        ' is closed first. Closing a connection that is already closed does
                        ' nothing.
                        If Not dbCon2 Is Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        ' The same CALENDARIO query runs again for every day with identical
                        ' parameters. Only Dia_actual, used in the comparisons below, changes what
                        ' is picked out of the result.
                        Dim cmd As New MySqlClient.MySqlCommand
                        cmd.Connection = dbCon2
                        cmd.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        ' The calendar code and month name are bound as parameters rather than
                        ' spliced into the SQL text.
                        cmd.Parameters.AddWithValue("@calendario", calendario)
                        cmd.Parameters.AddWithValue("@mes", mes_actual)
                        cmd.CommandType = CommandType.Text
                        Dim tr_ As IDataReader = cmd.ExecuteReader()
                        ' When several rows come back, each one is scanned. A row with a matching
                        ' cell replaces tramo, so the last matching row wins, while a row with no
                        ' match leaves tramo as it was.
                        While tr_.Read()
                            ' The row holds 42 pairs of columns, seven per group for groups 1 to
                            ' 6. The first column of a pair holds a day number and the n column
                            ' beside it holds that day's code. The chain stops at the first pair,
                            ' in this order, whose day value equals Dia_actual. The Object from
                            ' the reader is compared with the String late-bound.
                            If tr_("L___1") = Dia_actual Then
                                tramo = tr_("Ln___1")
                            ElseIf tr_("M___1") = Dia_actual Then
                                tramo = tr_("Mn___1")
                            ElseIf tr_("X___1") = Dia_actual Then
                                tramo = tr_("Xn___1")
                            ElseIf tr_("J___1") = Dia_actual Then
                                tramo = tr_("Jn___1")
                            ElseIf tr_("V___1") = Dia_actual Then
                                tramo = tr_("Vn___1")
                            ElseIf tr_("S___1") = Dia_actual Then
                                tramo = tr_("Sn___1")
                            ElseIf tr_("D___1") = Dia_actual Then
                                tramo = tr_("Dn___1")
                            ElseIf tr_("L___2") = Dia_actual Then
                                tramo = tr_("Ln___2")
                            ElseIf tr_("M___2") = Dia_actual Then
                                tramo = tr_("Mn___2")
                            ElseIf tr_("X___2") = Dia_actual Then
                                tramo = tr_("Xn___2")
                            ElseIf tr_("J___2") = Dia_actual Then
                                tramo = tr_("Jn___2")
                            ElseIf tr_("V___2") = Dia_actual Then
                                tramo = tr_("Vn___2")
                            ElseIf tr_("S___2") = Dia_actual Then
                                tramo = tr_("Sn___2")
                            ElseIf tr_("D___2") = Dia_actual Then
                                tramo = tr_("Dn___2")
                            ElseIf tr_("L___3") = Dia_actual Then
                                tramo = tr_("Ln___3")
                            ElseIf tr_("M___3") = Dia_actual Then
                                tramo = tr_("Mn___3")
                            ElseIf tr_("X___3") = Dia_actual Then
                                tramo = tr_("Xn___3")
                            ElseIf tr_("J___3") = Dia_actual Then
                                tramo = tr_("Jn___3")
                            ElseIf tr_("V___3") = Dia_actual Then
                                tramo = tr_("Vn___3")
                            ElseIf tr_("S___3") = Dia_actual Then
                                tramo = tr_("Sn___3")
                            ElseIf tr_("D___3") = Dia_actual Then
                                tramo = tr_("Dn___3")
                            ElseIf tr_("L___4") = Dia_actual Then
                                tramo = tr_("Ln___4")
                            ElseIf tr_("M___4") = Dia_actual Then
                                tramo = tr_("Mn___4")
                            ElseIf tr_("X___4") = Dia_actual Then
                                tramo = tr_("Xn___4")
                            ElseIf tr_("J___4") = Dia_actual Then
                                tramo = tr_("Jn___4")
                            ElseIf tr_("V___4") = Dia_actual Then
                                tramo = tr_("Vn___4")
                            ElseIf tr_("S___4") = Dia_actual Then
                                tramo = tr_("Sn___4")
                            ElseIf tr_("D___4") = Dia_actual Then
                                tramo = tr_("Dn___4")
                            ElseIf tr_("L___5") = Dia_actual Then
                                tramo = tr_("Ln___5")
                            ElseIf tr_("M___5") = Dia_actual Then
                                tramo = tr_("Mn___5")
                            ElseIf tr_("X___5") = Dia_actual Then
                                tramo = tr_("Xn___5")
                            ElseIf tr_("J___5") = Dia_actual Then
                                tramo = tr_("Jn___5")
                            ElseIf tr_("V___5") = Dia_actual Then
                                tramo = tr_("Vn___5")
                            ElseIf tr_("S___5") = Dia_actual Then
                                tramo = tr_("Sn___5")
                            ElseIf tr_("D___5") = Dia_actual Then
                                tramo = tr_("Dn___5")
                            ElseIf tr_("L___6") = Dia_actual Then
                                tramo = tr_("Ln___6")
                            ElseIf tr_("M___6") = Dia_actual Then
                                tramo = tr_("Mn___6")
                            ElseIf tr_("X___6") = Dia_actual Then
                                tramo = tr_("Xn___6")
                            ElseIf tr_("J___6") = Dia_actual Then
                                tramo = tr_("Jn___6")
                            ElseIf tr_("V___6") = Dia_actual Then
                                tramo = tr_("Vn___6")
                            ElseIf tr_("S___6") = Dia_actual Then
                                tramo = tr_("Sn___6")
                            ElseIf tr_("D___6") = Dia_actual Then
                                ' Last of the 42 pairs. A day number that appears in none of them
                                ' leaves tramo unchanged for this row.
                                tramo = tr_("Dn___6")
                            End If
                        End While
                        ' The reader is closed before the connection, because a MySQL connection
                        ' carries only one open reader at a time and the slot query below reuses
                        ' dbCon2.
                        tr_.Close()
                        tr_ = Nothing
                        dbCon2.Close()
                        ' Only the second character of the shift code picks the time slot. Digits
                        ' 0 to 9 stand for themselves and lowercase a to r stand for 10 to 27, so
                        ' one character covers 28 slots. A code shorter than two characters, or an
                        ' uncoloured day's "H ", leaves an empty string, and the day adds nothing.
                        tramo = Trim(Mid(tramo, 2, 1))
                        ' Example: a code whose second character is "c" becomes "12". A digit such
                        ' as "5" matches no branch and passes through as "5".
                        If tramo = "a" Then
                            tramo = "10"
                        ElseIf tramo = "b" Then
                            tramo = "11"
                        ElseIf tramo = "c" Then
                            tramo = "12"
                        ElseIf tramo = "d" Then
                            tramo = "13"
                        ElseIf tramo = "e" Then
                            tramo = "14"
                        ElseIf tramo = "f" Then
                            tramo = "15"
                        ElseIf tramo = "g" Then
                            tramo = "16"
                        ElseIf tramo = "h" Then
                            tramo = "17"
                        ElseIf tramo = "i" Then
                            tramo = "18"
                        ElseIf tramo = "j" Then
                            tramo = "19"
                        ElseIf tramo = "k" Then
                            tramo = "20"
                        ElseIf tramo = "l" Then
                            tramo = "21"
                        ElseIf tramo = "m" Then
                            tramo = "22"
                        ElseIf tramo = "n" Then
                            tramo = "23"
                        ElseIf tramo = "o" Then
                            tramo = "24"
                        ElseIf tramo = "p" Then
                            tramo = "25"
                        ElseIf tramo = "q" Then
                            tramo = "26"
                        ElseIf tramo = "r" Then
                            tramo = "27"
                        End If

                        ' A day without a code, or with a blank second character, skips the second
                        ' query entirely and contributes no time.
                        If tramo = "" Then
                        Else
                            ' Slot n is looked up as TRAMO_HORARIO id n + 1: slot "12" gives id 13
                            ' and slot "0" gives id 1. The number goes back into the String
                            ' variable as text, so the parameter below receives "13".
                            tramo = Int(tramo) + 1
                            If Not dbCon2 Is Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd2 As New MySqlClient.MySqlCommand
                            cmd2.Connection = dbCon2
                            ' Fetches the slot's two entry and exit pairs and its working flag by
                            ' id.
                            cmd2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            cmd2.Parameters.AddWithValue("@id", tramo)
                            cmd2.CommandType = CommandType.Text
                            Dim tr2_ As IDataReader = cmd2.ExecuteReader()
                            ' If the query returns more than one row, the values from the last row
                            ' read are the ones kept.
                            While tr2_.Read()
                                entrada1 = tr2_("he1")
                                salida1 = tr2_("hs1")
                                entrada2 = tr2_("he2")
                                salida2 = tr2_("hs2")
                                ' The lABORABLE column plays the same part as the weekly path's
                                ' per-day flag columns. Only the text "1" lets the day count.
                                tramoini = tr2_("lABORABLE")
                            End While
                            tr2_.Close()
                            tr2_ = Nothing
                            dbCon2.Close()
                            ' Any flag other than "1" makes this a non-working slot, and its hours
                            ' are ignored even though they were read.
                            If tramoini = "1" Then
                                ' sTiempo turns each entry and exit pair into a Date. Only the
                                ' hour, minute and second parts of its results are used below.
                                entr = sTiempo(entrada1, salida1)
                                sali = sTiempo(entrada2, salida2)
                                ' Adds the second period's time parts onto the first, so periods
                                ' of 4:00 and 3:30 become 7:30. Only the time of day of entr is
                                ' read afterwards, so whole days gained by this addition do not
                                ' reach total.
                                entr = entr.AddHours(sali.Hour)
                                entr = entr.AddMinutes(sali.Minute)
                                entr = entr.AddSeconds(sali.Second)
                                ' total keeps its day part, so the running sum can go past 24
                                ' hours while each day's share stays under one day.
                                total = total.AddHours(entr.Hour)
                                total = total.AddMinutes(entr.Minute)
                                total = total.AddSeconds(entr.Second)
                            End If
                        End If
                    Next i
                ElseIf y = mesd Then
                    ' The loop always goes to 31, whatever the month's length. Day numbers the
                    ' month's grid does not contain find no cell, so tramo stays empty and those
                    ' days add nothing.
                    For i = diad To 31
                        Dia_actual = CStr(i)
                        ' Cleared for each day, as in the single-month branch, so that a day
                        ' missing from the grid cannot inherit a code.
                        tramo = ""
                        ' Same close-then-open guard: Open would throw if an earlier step had left
                        ' dbCon2 open.
                        If Not dbCon2 Is Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        Dim cmd As New MySqlClient.MySqlCommand
                        cmd.Connection = dbCon2
                        ' The query keys only on calendar code and month name, with no year. In a
                        ' range spanning years, months with the same number read the same rows.
                        cmd.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        cmd.Parameters.AddWithValue("@calendario", calendario)
                        cmd.Parameters.AddWithValue("@mes", mes_actual)
                        cmd.CommandType = CommandType.Text
                        Dim tr_ As IDataReader = cmd.ExecuteReader()
                        ' Same row scan as in the single-month branch: within a row the first
                        ' matching pair wins, and across rows the last matching row wins.
                        While tr_.Read()
                            If tr_("L___1") = Dia_actual Then
                                tramo = tr_("Ln___1")
                            ElseIf tr_("M___1") = Dia_actual Then
                                tramo = tr_("Mn___1")
                            ElseIf tr_("X___1") = Dia_actual Then
                                tramo = tr_("Xn___1")
                            ElseIf tr_("J___1") = Dia_actual Then
                                tramo = tr_("Jn___1")
                            ElseIf tr_("V___1") = Dia_actual Then
                                tramo = tr_("Vn___1")
                            ElseIf tr_("S___1") = Dia_actual Then
                                tramo = tr_("Sn___1")
                            ElseIf tr_("D___1") = Dia_actual Then
                                tramo = tr_("Dn___1")
                            ElseIf tr_("L___2") = Dia_actual Then
                                tramo = tr_("Ln___2")
                            ElseIf tr_("M___2") = Dia_actual Then
                                tramo = tr_("Mn___2")
                            ElseIf tr_("X___2") = Dia_actual Then
                                tramo = tr_("Xn___2")
                            ElseIf tr_("J___2") = Dia_actual Then
                                tramo = tr_("Jn___2")
                            ElseIf tr_("V___2") = Dia_actual Then
                                tramo = tr_("Vn___2")
                            ElseIf tr_("S___2") = Dia_actual Then
                                tramo = tr_("Sn___2")
                            ElseIf tr_("D___2") = Dia_actual Then
                                tramo = tr_("Dn___2")
                            ElseIf tr_("L___3") = Dia_actual Then
                                tramo = tr_("Ln___3")
                            ElseIf tr_("M___3") = Dia_actual Then
                                tramo = tr_("Mn___3")
                            ElseIf tr_("X___3") = Dia_actual Then
                                tramo = tr_("Xn___3")
                            ElseIf tr_("J___3") = Dia_actual Then
                                tramo = tr_("Jn___3")
                            ElseIf tr_("V___3") = Dia_actual Then
                                tramo = tr_("Vn___3")
                            ElseIf tr_("S___3") = Dia_actual Then
                                tramo = tr_("Sn___3")
                            ElseIf tr_("D___3") = Dia_actual Then
                                tramo = tr_("Dn___3")
                            ElseIf tr_("L___4") = Dia_actual Then
                                tramo = tr_("Ln___4")
                            ElseIf tr_("M___4") = Dia_actual Then
                                tramo = tr_("Mn___4")
                            ElseIf tr_("X___4") = Dia_actual Then
                                tramo = tr_("Xn___4")
                            ElseIf tr_("J___4") = Dia_actual Then
                                tramo = tr_("Jn___4")
                            ElseIf tr_("V___4") = Dia_actual Then
                                tramo = tr_("Vn___4")
                            ElseIf tr_("S___4") = Dia_actual Then
                                tramo = tr_("Sn___4")
                            ElseIf tr_("D___4") = Dia_actual Then
                                tramo = tr_("Dn___4")
                            ElseIf tr_("L___5") = Dia_actual Then
                                tramo = tr_("Ln___5")
                            ElseIf tr_("M___5") = Dia_actual Then
                                tramo = tr_("Mn___5")
                            ElseIf tr_("X___5") = Dia_actual Then
                                tramo = tr_("Xn___5")
                            ElseIf tr_("J___5") = Dia_actual Then
                                tramo = tr_("Jn___5")
                            ElseIf tr_("V___5") = Dia_actual Then
                                tramo = tr_("Vn___5")
                            ElseIf tr_("S___5") = Dia_actual Then
                                tramo = tr_("Sn___5")
                            ElseIf tr_("D___5") = Dia_actual Then
                                tramo = tr_("Dn___5")
                            ElseIf tr_("L___6") = Dia_actual Then
                                tramo = tr_("Ln___6")
                            ElseIf tr_("M___6") = Dia_actual Then
                                tramo = tr_("Mn___6")
                            ElseIf tr_("X___6") = Dia_actual Then
                                tramo = tr_("Xn___6")
                            ElseIf tr_("J___6") = Dia_actual Then
                                tramo = tr_("Jn___6")
                            ElseIf tr_("V___6") = Dia_actual Then
                                tramo = tr_("Vn___6")
                            ElseIf tr_("S___6") = Dia_actual Then
                                tramo = tr_("Sn___6")
                            ElseIf tr_("D___6") = Dia_actual Then
                                tramo = tr_("Dn___6")
                            End If
                        End While
                        ' Frees dbCon2 for the TRAMO_HORARIO query that may follow for this same
                        ' day.
                        tr_.Close()
                        tr_ = Nothing
                        dbCon2.Close()
                        ' Same decoding as above: only the second character of the code is kept
                        ' and then mapped to a slot number.
                        tramo = Trim(Mid(tramo, 2, 1))
                        If tramo = "a" Then
                            tramo = "10"
                        ElseIf tramo = "b" Then
                            tramo = "11"
                        ElseIf tramo = "c" Then
                            tramo = "12"
                        ElseIf tramo = "d" Then
                            tramo = "13"
                        ElseIf tramo = "e" Then
                            tramo = "14"
                        ElseIf tramo = "f" Then
                            tramo = "15"
                        ElseIf tramo = "g" Then
                            tramo = "16"
                        ElseIf tramo = "h" Then
                            tramo = "17"
                        ElseIf tramo = "i" Then
                            tramo = "18"
                        ElseIf tramo = "j" Then
                            tramo = "19"
                        ElseIf tramo = "k" Then
                            tramo = "20"
                        ElseIf tramo = "l" Then
                            tramo = "21"
                        ElseIf tramo = "m" Then
                            tramo = "22"
                        ElseIf tramo = "n" Then
                            tramo = "23"
                        ElseIf tramo = "o" Then
                            tramo = "24"
                        ElseIf tramo = "p" Then
                            tramo = "25"
                        ElseIf tramo = "q" Then
                            tramo = "26"
                        ElseIf tramo = "r" Then
                            tramo = "27"
                        End If

                        ' Days with no usable code make no second query.
                        If tramo = "" Then
                        Else
                            ' Same slot-to-id shift: slot "27" gives id 28.
                            tramo = Int(tramo) + 1
                            If Not dbCon2 Is Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd2 As New MySqlClient.MySqlCommand
                            cmd2.Connection = dbCon2
                            cmd2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            ' The slot id travels as a parameter value, not as part of the SQL
                            ' text.
                            cmd2.Parameters.AddWithValue("@id", tramo)
                            cmd2.CommandType = CommandType.Text
                            Dim tr2_ As IDataReader = cmd2.ExecuteReader()
                            While tr2_.Read()
                                entrada1 = tr2_("he1")
                                salida1 = tr2_("hs1")
                                entrada2 = tr2_("he2")
                                salida2 = tr2_("hs2")
                                tramoini = tr2_("lABORABLE")
                            End While
                            tr2_.Close()
                            tr2_ = Nothing
                            dbCon2.Close()
                            ' Only slots whose lABORABLE value is "1" add their time.
                            If tramoini = "1" Then
                                entr = sTiempo(entrada1, salida1)
                                sali = sTiempo(entrada2, salida2)
                                entr = entr.AddHours(sali.Hour)
                                entr = entr.AddMinutes(sali.Minute)
                                entr = entr.AddSeconds(sali.Second)
                                ' Same accumulation as the single-month branch: the merged daily
                                ' time, kept under 24 hours, is added to the running total.
                                total = total.AddHours(entr.Hour)
                                total = total.AddMinutes(entr.Minute)
                                total = total.AddSeconds(entr.Second)
                            End If
                        End If
                    Next i
                ElseIf y = mesh Then
                    ' diah is taken as it is, so a value beyond the month's last day only adds
                    ' grid lookups that match nothing.
                    For i = 1 To diah
                        Dia_actual = CStr(i)
                        ' Cleared per day so that an earlier day's code cannot leak into this one.
                        tramo = ""
                        ' Each day opens its own round trip on dbCon2, closed again once the
                        ' reader is done.
                        If Not dbCon2 Is Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        Dim cmd As New MySqlClient.MySqlCommand
                        cmd.Connection = dbCon2
                        ' Same month-level query again. The CALENDARIO row set is re-read for each
                        ' of the diah days.
                        cmd.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        cmd.Parameters.AddWithValue("@calendario", calendario)
                        cmd.Parameters.AddWithValue("@mes", mes_actual)
                        cmd.CommandType = CommandType.Text
                        Dim tr_ As IDataReader = cmd.ExecuteReader()
                        ' Scans each returned row for the pair whose day value equals Dia_actual.
                        While tr_.Read()
                            If tr_("L___1") = Dia_actual Then
                                tramo = tr_("Ln___1")
                            ElseIf tr_("M___1") = Dia_actual Then
                                tramo = tr_("Mn___1")
                            ElseIf tr_("X___1") = Dia_actual Then
                                tramo = tr_("Xn___1")
                            ElseIf tr_("J___1") = Dia_actual Then
                                tramo = tr_("Jn___1")
                            ElseIf tr_("V___1") = Dia_actual Then
                                tramo = tr_("Vn___1")
                            ElseIf tr_("S___1") = Dia_actual Then
                                tramo = tr_("Sn___1")
                            ElseIf tr_("D___1") = Dia_actual Then
                                tramo = tr_("Dn___1")
                            ElseIf tr_("L___2") = Dia_actual Then
                                tramo = tr_("Ln___2")
                            ElseIf tr_("M___2") = Dia_actual Then
                                tramo = tr_("Mn___2")
                            ElseIf tr_("X___2") = Dia_actual Then
                                tramo = tr_("Xn___2")
                            ElseIf tr_("J___2") = Dia_actual Then
                                tramo = tr_("Jn___2")
                            ElseIf tr_("V___2") = Dia_actual Then
                                tramo = tr_("Vn___2")
                            ElseIf tr_("S___2") = Dia_actual Then
                                tramo = tr_("Sn___2")
                            ElseIf tr_("D___2") = Dia_actual Then
                                tramo = tr_("Dn___2")
                            ElseIf tr_("L___3") = Dia_actual Then
                                tramo = tr_("Ln___3")
                            ElseIf tr_("M___3") = Dia_actual Then
                                tramo = tr_("Mn___3")
                            ElseIf tr_("X___3") = Dia_actual Then
                                tramo = tr_("Xn___3")
                            ElseIf tr_("J___3") = Dia_actual Then
                                tramo = tr_("Jn___3")
                            ElseIf tr_("V___3") = Dia_actual Then
                                tramo = tr_("Vn___3")
                            ElseIf tr_("S___3") = Dia_actual Then
                                tramo = tr_("Sn___3")
                            ElseIf tr_("D___3") = Dia_actual Then
                                tramo = tr_("Dn___3")
                            ElseIf tr_("L___4") = Dia_actual Then
                                tramo = tr_("Ln___4")
                            ElseIf tr_("M___4") = Dia_actual Then
                                tramo = tr_("Mn___4")
                            ElseIf tr_("X___4") = Dia_actual Then
                                tramo = tr_("Xn___4")
                            ElseIf tr_("J___4") = Dia_actual Then
                                tramo = tr_("Jn___4")
                            ElseIf tr_("V___4") = Dia_actual Then
                                tramo = tr_("Vn___4")
                            ElseIf tr_("S___4") = Dia_actual Then
                                tramo = tr_("Sn___4")
                            ElseIf tr_("D___4") = Dia_actual Then
                                tramo = tr_("Dn___4")
                            ElseIf tr_("L___5") = Dia_actual Then
                                tramo = tr_("Ln___5")
                            ElseIf tr_("M___5") = Dia_actual Then
                                tramo = tr_("Mn___5")
                            ElseIf tr_("X___5") = Dia_actual Then
                                tramo = tr_("Xn___5")
                            ElseIf tr_("J___5") = Dia_actual Then
                                tramo = tr_("Jn___5")
                            ElseIf tr_("V___5") = Dia_actual Then
                                tramo = tr_("Vn___5")
                            ElseIf tr_("S___5") = Dia_actual Then
                                tramo = tr_("Sn___5")
                            ElseIf tr_("D___5") = Dia_actual Then
                                tramo = tr_("Dn___5")
                            ElseIf tr_("L___6") = Dia_actual Then
                                tramo = tr_("Ln___6")
                            ElseIf tr_("M___6") = Dia_actual Then
                                tramo = tr_("Mn___6")
                            ElseIf tr_("X___6") = Dia_actual Then
                                tramo = tr_("Xn___6")
                            ElseIf tr_("J___6") = Dia_actual Then
                                tramo = tr_("Jn___6")
                            ElseIf tr_("V___6") = Dia_actual Then
                                tramo = tr_("Vn___6")
                            ElseIf tr_("S___6") = Dia_actual Then
                                tramo = tr_("Sn___6")
                            ElseIf tr_("D___6") = Dia_actual Then
                                tramo = tr_("Dn___6")
                            End If
                        End While
                        tr_.Close()
                        tr_ = Nothing
                        dbCon2.Close()
                        ' Second character only, blanks trimmed away: a one-character code or a
                        ' blank second position yields "" and the day is skipped.
                        tramo = Trim(Mid(tramo, 2, 1))
                        If tramo = "a" Then
                            tramo = "10"
                        ElseIf tramo = "b" Then
                            tramo = "11"
                        ElseIf tramo = "c" Then
                            tramo = "12"
                        ElseIf tramo = "d" Then
                            tramo = "13"
                        ElseIf tramo = "e" Then
                            tramo = "14"
                        ElseIf tramo = "f" Then
                            tramo = "15"
                        ElseIf tramo = "g" Then
                            tramo = "16"
                        ElseIf tramo = "h" Then
                            tramo = "17"
                        ElseIf tramo = "i" Then
                            tramo = "18"
                        ElseIf tramo = "j" Then
                            tramo = "19"
                        ElseIf tramo = "k" Then
                            tramo = "20"
                        ElseIf tramo = "l" Then
                            tramo = "21"
                        ElseIf tramo = "m" Then
                            tramo = "22"
                        ElseIf tramo = "n" Then
                            tramo = "23"
                        ElseIf tramo = "o" Then
                            tramo = "24"
                        ElseIf tramo = "p" Then
                            tramo = "25"
                        ElseIf tramo = "q" Then
                            tramo = "26"
                        ElseIf tramo = "r" Then
                            tramo = "27"
                        End If

                        ' Empty code, no second query, no time added.
                        If tramo = "" Then
                        Else
                            ' Slot to id, e.g. "9" becomes id 10.
                            tramo = Int(tramo) + 1
                            If Not dbCon2 Is Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd2 As New MySqlClient.MySqlCommand
                            cmd2.Connection = dbCon2
                            cmd2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            ' The id parameter is the text form of the shifted number.
                            cmd2.Parameters.AddWithValue("@id", tramo)
                            cmd2.CommandType = CommandType.Text
                            Dim tr2_ As IDataReader = cmd2.ExecuteReader()
                            While tr2_.Read()
                                entrada1 = tr2_("he1")
                                salida1 = tr2_("hs1")
                                entrada2 = tr2_("he2")
                                salida2 = tr2_("hs2")
                                tramoini = tr2_("lABORABLE")
                            End While
                            tr2_.Close()
                            tr2_ = Nothing
                            dbCon2.Close()
                            ' Flag check: only "1" adds the two periods.
                            If tramoini = "1" Then
                                entr = sTiempo(entrada1, salida1)
                                sali = sTiempo(entrada2, salida2)
                                entr = entr.AddHours(sali.Hour)
                                entr = entr.AddMinutes(sali.Minute)
                                entr = entr.AddSeconds(sali.Second)
                                ' Adds this day's merged hours, minutes and seconds to total.
                                total = total.AddHours(entr.Hour)
                                total = total.AddMinutes(entr.Minute)
                                total = total.AddSeconds(entr.Second)
                            End If
                        End If
                    Next i
                Else
                    ' Every day number from 1 to 31 is tried. Days the grid does not list add
                    ' nothing, so short months need no special handling here.
                    For i = 1 To 31
                        Dia_actual = CStr(i)
                        ' Per-day reset, as in the other three branches.
                        tramo = ""
                        ' Close-then-open guard before each day's grid query.
                        If Not dbCon2 Is Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        Dim cmd As New MySqlClient.MySqlCommand
                        cmd.Connection = dbCon2
                        ' The same calendar code and month name are used for all 31 days of this
                        ' month.
                        cmd.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        cmd.Parameters.AddWithValue("@calendario", calendario)
                        cmd.Parameters.AddWithValue("@mes", mes_actual)
                        cmd.CommandType = CommandType.Text
                        Dim tr_ As IDataReader = cmd.ExecuteReader()
                        ' Row scan: the last row with a matching day value decides tramo.
                        While tr_.Read()
                            If tr_("L___1") = Dia_actual Then
                                tramo = tr_("Ln___1")
                            ElseIf tr_("M___1") = Dia_actual Then
                                tramo = tr_("Mn___1")
                            ElseIf tr_("X___1") = Dia_actual Then
                                tramo = tr_("Xn___1")
                            ElseIf tr_("J___1") = Dia_actual Then
                                tramo = tr_("Jn___1")
                            ElseIf tr_("V___1") = Dia_actual Then
                                tramo = tr_("Vn___1")
                            ElseIf tr_("S___1") = Dia_actual Then
                                tramo = tr_("Sn___1")
                            ElseIf tr_("D___1") = Dia_actual Then
                                tramo = tr_("Dn___1")
                            ElseIf tr_("L___2") = Dia_actual Then
                                tramo = tr_("Ln___2")
                            ElseIf tr_("M___2") = Dia_actual Then
                                tramo = tr_("Mn___2")
                            ElseIf tr_("X___2") = Dia_actual Then
                                tramo = tr_("Xn___2")
                            ElseIf tr_("J___2") = Dia_actual Then
                                tramo = tr_("Jn___2")
                            ElseIf tr_("V___2") = Dia_actual Then
                                tramo = tr_("Vn___2")
                            ElseIf tr_("S___2") = Dia_actual Then
                                tramo = tr_("Sn___2")
                            ElseIf tr_("D___2") = Dia_actual Then
                                tramo = tr_("Dn___2")
                            ElseIf tr_("L___3") = Dia_actual Then
                                tramo = tr_("Ln___3")
                            ElseIf tr_("M___3") = Dia_actual Then
                                tramo = tr_("Mn___3")
                            ElseIf tr_("X___3") = Dia_actual Then
                                tramo = tr_("Xn___3")
                            ElseIf tr_("J___3") = Dia_actual Then
                                tramo = tr_("Jn___3")
                            ElseIf tr_("V___3") = Dia_actual Then
                                tramo = tr_("Vn___3")
                            ElseIf tr_("S___3") = Dia_actual Then
                                tramo = tr_("Sn___3")
                            ElseIf tr_("D___3") = Dia_actual Then
                                tramo = tr_("Dn___3")
                            ElseIf tr_("L___4") = Dia_actual Then
                                tramo = tr_("Ln___4")
                            ElseIf tr_("M___4") = Dia_actual Then
                                tramo = tr_("Mn___4")
                            ElseIf tr_("X___4") = Dia_actual Then
                                tramo = tr_("Xn___4")
                            ElseIf tr_("J___4") = Dia_actual Then
                                tramo = tr_("Jn___4")
                            ElseIf tr_("V___4") = Dia_actual Then
                                tramo = tr_("Vn___4")
                            ElseIf tr_("S___4") = Dia_actual Then
                                tramo = tr_("Sn___4")
                            ElseIf tr_("D___4") = Dia_actual Then
                                tramo = tr_("Dn___4")
                            ElseIf tr_("L___5") = Dia_actual Then
                                tramo = tr_("Ln___5")
                            ElseIf tr_("M___5") = Dia_actual Then
                                tramo = tr_("Mn___5")
                            ElseIf tr_("X___5") = Dia_actual Then
                                tramo = tr_("Xn___5")
                            ElseIf tr_("J___5") = Dia_actual Then
                                tramo = tr_("Jn___5")
                            ElseIf tr_("V___5") = Dia_actual Then
                                tramo = tr_("Vn___5")
                            ElseIf tr_("S___5") = Dia_actual Then
                                tramo = tr_("Sn___5")
                            ElseIf tr_("D___5") = Dia_actual Then
                                tramo = tr_("Dn___5")
                            ElseIf tr_("L___6") = Dia_actual Then
                                tramo = tr_("Ln___6")
                            ElseIf tr_("M___6") = Dia_actual Then
                                tramo = tr_("Mn___6")
                            ElseIf tr_("X___6") = Dia_actual Then
                                tramo = tr_("Xn___6")
                            ElseIf tr_("J___6") = Dia_actual Then
                                tramo = tr_("Jn___6")
                            ElseIf tr_("V___6") = Dia_actual Then
                                tramo = tr_("Vn___6")
                            ElseIf tr_("S___6") = Dia_actual Then
                                tramo = tr_("Sn___6")
                            ElseIf tr_("D___6") = Dia_actual Then
                                tramo = tr_("Dn___6")
                            End If
                        End While
                        ' Reader and connection are closed before the slot lookup reopens dbCon2.
                        tr_.Close()
                        tr_ = Nothing
                        dbCon2.Close()
                        ' Decoding of the code's second character, the same as in the other
                        ' branches.
                        tramo = Trim(Mid(tramo, 2, 1))
                        If tramo = "a" Then
                            tramo = "10"
                        ElseIf tramo = "b" Then
                            tramo = "11"
                        ElseIf tramo = "c" Then
                            tramo = "12"
                        ElseIf tramo = "d" Then
                            tramo = "13"
                        ElseIf tramo = "e" Then
                            tramo = "14"
                        ElseIf tramo = "f" Then
                            tramo = "15"
                        ElseIf tramo = "g" Then
                            tramo = "16"
                        ElseIf tramo = "h" Then
                            tramo = "17"
                        ElseIf tramo = "i" Then
                            tramo = "18"
                        ElseIf tramo = "j" Then
                            tramo = "19"
                        ElseIf tramo = "k" Then
                            tramo = "20"
                        ElseIf tramo = "l" Then
                            tramo = "21"
                        ElseIf tramo = "m" Then
                            tramo = "22"
                        ElseIf tramo = "n" Then
                            tramo = "23"
                        ElseIf tramo = "o" Then
                            tramo = "24"
                        ElseIf tramo = "p" Then
                            tramo = "25"
                        ElseIf tramo = "q" Then
                            tramo = "26"
                        ElseIf tramo = "r" Then
                            tramo = "27"
                        End If

                        ' No code for this day, so nothing is added.
                        If tramo = "" Then
                        Else
                            ' Slot n maps to id n + 1, e.g. "a" became "10", which gives id 11.
                            tramo = Int(tramo) + 1
                            If Not dbCon2 Is Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd2 As New MySqlClient.MySqlCommand
                            cmd2.Connection = dbCon2
                            cmd2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            cmd2.Parameters.AddWithValue("@id", tramo)
                            cmd2.CommandType = CommandType.Text
                            Dim tr2_ As IDataReader = cmd2.ExecuteReader()
                            While tr2_.Read()
                                entrada1 = tr2_("he1")
                                salida1 = tr2_("hs1")
                                entrada2 = tr2_("he2")
                                salida2 = tr2_("hs2")
                                tramoini = tr2_("lABORABLE")
                            End While
                            tr2_.Close()
                            tr2_ = Nothing
                            dbCon2.Close()
                            ' Only a working slot, flag "1", contributes time.
                            If tramoini = "1" Then
                                entr = sTiempo(entrada1, salida1)
                                sali = sTiempo(entrada2, salida2)
                                entr = entr.AddHours(sali.Hour)
                                entr = entr.AddMinutes(sali.Minute)
                                entr = entr.AddSeconds(sali.Second)
                                ' total grows by the day's merged time, and its day part absorbs
                                ' whole days as the sum passes 24 hours.
                                total = total.AddHours(entr.Hour)
                                total = total.AddMinutes(entr.Minute)
                                total = total.AddSeconds(entr.Second)
                            End If
                        End If
                    Next i
                End If
            Else
                ' Weekly timetable path. For each day of the range in this month it reads the
                ' horarios row whose id is nhorariora_usu_term1 and takes that day's columns,
                ' chosen by i from the day of the week.
                Dim mes_fecha As New Date(fecha_desde.Year + (y - 1) \ 12, (y - 1) Mod 12 + 1, 1)
                ' Middle months cover every day from 1 to the real month length.
                Dim dia_ini As Integer = 1
                ' Unlike the calendar path, this uses the month's real length, so no day past the
                ' end of the month is visited.
                Dim dia_fin As Integer = Date.DaysInMonth(mes_fecha.Year, mes_fecha.Month)
                ' In the first month the count starts at fecha_desde's day.
                If y = mesd Then dia_ini = diad
                ' In the last month the end is fecha_hasta's day, capped at the month length. When
                ' the range fits in one month, both of these adjustments apply to the same month.
                If y = mesh Then dia_fin = Math.Min(diah, dia_fin)
                For dia As Integer = dia_ini To dia_fin
                ' DayOfWeek gives 0 for Sunday through 6 for Saturday. For example, day 1 plus
                ' (dia - 1) days lands on the date being counted, and its weekday picks the
                ' columns below.
                i = mes_fecha.AddDays(dia - 1).DayOfWeek
                ' Same guard as the calendar path: close before Open so that Open does not throw
                ' on an open connection.
                If Not dbCon2 Is Nothing Then dbCon2.Close()
                dbCon2.Open()
                Dim cmd As New MySqlClient.MySqlCommand
                cmd.Connection = dbCon2
                ' The same horarios row is fetched for every day of the range. Only the weekday,
                ' and therefore which of its columns are read, changes.
                cmd.CommandText = "SELECT * FROM horarios where id = @id"
                ' The row id comes from nhorariora_usu_term1, not from the calendario argument.
                cmd.Parameters.AddWithValue("@id", nhorariora_usu_term1)
                cmd.CommandType = CommandType.Text
                Dim tr_ As IDataReader = cmd.ExecuteReader()
                While tr_.Read()
                    ' Each weekday has its own five columns: two entry and exit pairs and a flag.
                    ' Values 1 to 6 pick the l, m, x, j, v and s groups, and Sunday, which is 0,
                    ' picks the d group.
                    Select Case i
                        Case 1
                            entrada1 = tr_("lhe1")
                            salida1 = tr_("lhs1")
                            entrada2 = tr_("lhe2")
                            salida2 = tr_("lhs2")
                            tramoini = tr_("ll")
                        Case 2
                            entrada1 = tr_("mhe1")
                            salida1 = tr_("mhs1")
                            entrada2 = tr_("mhe2")
                            salida2 = tr_("mhs2")
                            tramoini = tr_("ml")
                        Case 3
                            entrada1 = tr_("xhe1")
                            salida1 = tr_("xhs1")
                            entrada2 = tr_("xhe2")
                            salida2 = tr_("xhs2")
                            tramoini = tr_("xl")
                        Case 4
                            entrada1 = tr_("jhe1")
                            salida1 = tr_("jhs1")
                            entrada2 = tr_("jhe2")
                            salida2 = tr_("jhs2")
                            tramoini = tr_("jl")
                        Case 5
                            entrada1 = tr_("vhe1")
                            salida1 = tr_("vhs1")
                            entrada2 = tr_("vhe2")
                            salida2 = tr_("vhs2")
                            tramoini = tr_("vl")
                        Case 6
                            entrada1 = tr_("she1")
                            salida1 = tr_("shs1")
                            entrada2 = tr_("she2")
                            salida2 = tr_("shs2")
                            tramoini = tr_("sl")
                        Case 7
                            entrada1 = tr_("dhe1")
                            salida1 = tr_("dhs1")
                            entrada2 = tr_("dhe2")
                            salida2 = tr_("dhs2")
                            tramoini = tr_("dl")
                        ' Sunday reaches this case, since DayOfWeek reports it as 0.
                        Case 0
                            entrada1 = tr_("dhe1")
                            salida1 = tr_("dhs1")
                            entrada2 = tr_("dhe2")
                            salida2 = tr_("dhs2")
                            tramoini = tr_("dl")
                    End Select
                End While
                ' Reader and connection are released before the next day's query opens dbCon2
                ' again.
                tr_.Close()
                tr_ = Nothing
                dbCon2.Close()
                ' The weekday's flag column must hold "1" for the day to count. Otherwise the
                ' timetable's times for that day are ignored.
                If tramoini = "1" Then
                    entr = sTiempo(entrada1, salida1)
                    sali = sTiempo(entrada2, salida2)
                    ' Merges the two periods of the day into one time of day, the same way as on
                    ' the calendar path.
                    entr = entr.AddHours(sali.Hour)
                    entr = entr.AddMinutes(sali.Minute)
                    entr = entr.AddSeconds(sali.Second)
                    ' Adds the day's merged time to the running total shared by both paths.
                    total = total.AddHours(entr.Hour)
                    total = total.AddMinutes(entr.Minute)
                    total = total.AddSeconds(entr.Second)
                End If
                Next dia
            End If
        Next y
        ' The field is assigned, not added to, so each call replaces the value left by the
        ' previous call. It holds total as elapsed time since the default Date, as described
        ' above.
        fichtotal.horas_calen_usu = total
    End Sub

End Class
