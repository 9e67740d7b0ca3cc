' Adds up the daily time spans of every day flagged with "1" between two dates and stores the
' total in fichemp.horas_calen_usu as a Date, counted from the default Date value. The one method
' walks the range month by month and then day by day. When My.Settings.Usar_calendario is True,
' each day number is matched against the CALENDARIO rows for the given calendar code and month
' name to get a one-character code. That code becomes a TRAMO_HORARIO ID, and the row with that ID
' supplies two time spans and a flag. Otherwise the weekday of each date picks four times and a
' flag from the horarios row whose id is nhorariora_usu_term1. Both paths share dbCon2, closing
' and reopening it around every query, and add into one running total.
Imports NITGEN.SDK.NBioBSP
Imports DxVBLib
Imports System.Management
Imports MySql.Data.MySqlClient


Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Nothing is returned; the total ends up in fichemp.horas_calen_usu. Both bounds are
    ''' inclusive. The calendar branches count from day an_ini of the first month to day mn_fin of
    ''' the last. The other branch compares Date parts only, so the times of day in fecha_desde and
    ''' fecha_hasta never matter. calendario is used only as the CODIGO_CALENDARIO filter. dbCon2
    ''' has to be assigned before the call: the guard in each step only skips Close, and Open is
    ''' then called on dbCon2 regardless.
    ''' </summary>
    Public Sub calcular_horas_dia_calendario_emparejado(ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal calendario As String)
        ' These five values are declared once for the whole call and are never cleared, so they
        ' carry over from one day to the next. pp_he1 to pp_hs2 go through CDate later, so they
        ' must hold text that CDate accepts as a time. pp_l is compared with "1" to decide whether
        ' a day counts.
        Dim pp_he1, pp_hs1, pp_he2, pp_hs2, pp_l As String
        ' Scratch values for the calendar branches: entraT first takes the first span and then the
        ' sum of both spans, while saleT holds only the second span.
        Dim entraT, saleT As Date
        Dim codigo_dia_semana As String
        Dim mes As String
        Dim mes_numero, dia_semana As String
        Dim dia As Integer

        ' Running total for the whole range. It starts at the default Date value, at time
        ' 00:00:00, and every counted day adds hours, minutes and seconds to it, so the total is
        ' the elapsed time since that default value. For example, twenty days of 8 hours add 160
        ' hours, which shows up as six days and 16 hours past the default value.
        Dim horas_calendarios_usu As Date
        ' The other branch's counterparts of entraT and saleT: term1 takes the first span and then
        ' the sum of both, and term2 holds the second span.
        Dim horas_diarias_usu_term1, horas_diarias_usu_term2 As Date

        ' These four hold parts of the two input dates: an_ini is the day of fecha_desde, mn_ini
        ' its month, mn_fin the day of fecha_hasta and an_fin its month. For a range from day 20
        ' of month 11 to day 5 of month 2 of the next year, an_ini is 20, mn_ini 11, mn_fin 5 and
        ' an_fin 2. Only the calendar branches read the two day values; the other branch works
        ' from the dates directly.
        Dim an_ini As Integer = fecha_desde.Day
        Dim mn_fin As Integer
        Dim mn_ini As Integer = fecha_desde.Month
        mn_fin = fecha_hasta.Day
        Dim an_fin As Integer = fecha_hasta.Month

        ' i2 counts the months from the month of fecha_desde, years included. When fecha_hasta
        ' falls in an earlier month than fecha_desde, the loop body never runs and the stored
        ' total stays at the default Date value.
        Dim n_meses As Integer = (fecha_hasta.Year - fecha_desde.Year) * 12 + an_fin - mn_ini
        ' Each pass handles one month. For the range above the years differ by one, so n_meses is
        ' 1 * 12 + 2 - 11 = 3 and i2 runs 0, 1, 2, 3. Pass 0 is the partial first month, pass 3 is
        ' the partial last month, and passes 1 and 2 are whole months. For a range inside one
        ' month n_meses is 0 and the body runs once.
        For i2 As Integer = 0 To n_meses
            ' The Mod keeps the month number within 1 to 12 across a year change: with mn_ini 11,
            ' passes 0 to 3 give 11, 12, 1 and 2. mes_numero is a String, so the number is stored
            ' as text such as "2", and that text is what the Select Case below compares against.
            mes_numero = (mn_ini - 1 + i2) Mod 12 + 1
            dia_semana = Now.Day

            ' When this is True, each day is looked up through CALENDARIO and TRAMO_HORARIO. When
            ' it is False, the weekly timetable in horarios is used instead, once per day.
            If My.Settings.Usar_calendario = True Then

                ' MES values must be spelled exactly like these names. mes_numero is taken modulo
                ' 12, so it is always between 1 and 12 and one case always applies.
                Select Case mes_numero
                    Case "1"
                        mes = "ENERO"
                    Case "2"
                        mes = "FEBRERO"
                    Case "3"
                        mes = "MARZO"
                    Case "4"
                        mes = "ABRIL"
                    Case "5"
                        mes = "MAYO"
                    Case "6"
                        mes = "JUNIO"
                    Case "7"
                        mes = "JULIO"
                    Case "8"
                        mes = "AGOSTO"
                    Case "9"
                        mes = "SEPTIEMBRE"
                    Case "10"
                        mes = "OCTUBRE"
                    Case "11"
                        mes = "NOVIEMBRE"
                    Case "12"
                        mes = "DICIEMBRE"

                End Select

                ' The order of these tests matters. A range within one month must be caught first:
                ' there i2 is both 0 and n_meses, and neither of the next two cases would honour
                ' both ends. After that, pass 0 starts at an_ini, the pass equal to n_meses stops
                ' at mn_fin, and any other pass covers a whole month.
                If n_meses = 0 Then

                    ' Days an_ini through mn_fin, both included. With an_ini 3 and mn_fin 10 this
                    ' visits eight days; if mn_fin is less than an_ini the loop does not run and
                    ' nothing is added. dia_semana then gets the day number as text, such as "3",
                    ' for matching against the calendar cells.
                    For dia = an_ini To mn_fin
                        dia_semana = dia
                        ' MySqlConnection.Open throws when the connection is already open, so
                        ' dbCon2 is closed first; Close on a closed connection does nothing. This
                        ' is repeated before every query because each step closes dbCon2 again
                        ' after reading.
                        If dbCon2 IsNot Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        ' A new command is built for every day. Its text and parameters depend
                        ' only on calendario and mes, so every day of the month gets the same
                        ' CALENDARIO rows back. Only dia_semana changes which cell is picked from
                        ' those rows.
                        Dim cmd2 = New MySql.Data.MySqlClient.MySqlCommand

                        cmd2.Connection = dbCon2
                        cmd2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        ' Both filters go in as parameters, so the calendar code and month name
                        ' reach MySQL as values rather than as part of the SQL text.
                        cmd2.Parameters.AddWithValue("@calendario", calendario)
                        cmd2.Parameters.AddWithValue("@mes", mes)
                        cmd2.CommandType = CommandType.Text
                        ' The reader is drained completely by the loop below and must be closed
                        ' before dbCon2 can run another command.
                        Dim r2 As IDataReader = cmd2.ExecuteReader


                        ' Every returned row is scanned. Within one row the first cell whose
                        ' content equals dia_semana wins, and its paired cell gives the code; the
                        ' paired cell has the same name with n added after the first letter. If
                        ' several rows match, the last one read decides. If no cell matches,
                        ' codigo_dia_semana keeps whatever value it already had.
                        While r2.Read
                            ' The 42 cells run from L___1 to D___6, seven letters times six
                            ' numbers, and are tested in that order. The comparison between a
                            ' database value and a String is resolved at run time, so a cell
                            ' holding 15 or "15" matches dia_semana "15".
                            If r2("L___1") = dia_semana Then
                                codigo_dia_semana = r2("Ln___1")
                            ElseIf r2("M___1") = dia_semana Then
                                codigo_dia_semana = r2("Mn___1")
                            ElseIf r2("X___1") = dia_semana Then
                                codigo_dia_semana = r2("Xn___1")
                            ElseIf r2("J___1") = dia_semana Then
                                codigo_dia_semana = r2("Jn___1")
                            ElseIf r2("V___1") = dia_semana Then
                                codigo_dia_semana = r2("Vn___1")
                            ElseIf r2("S___1") = dia_semana Then
                                codigo_dia_semana = r2("Sn___1")
                            ElseIf r2("D___1") = dia_semana Then
                                codigo_dia_semana = r2("Dn___1")
                            ElseIf r2("L___2") = dia_semana Then
                                codigo_dia_semana = r2("Ln___2")
                            ElseIf r2("M___2") = dia_semana Then
                                codigo_dia_semana = r2("Mn___2")
                            ElseIf r2("X___2") = dia_semana Then
                                codigo_dia_semana = r2("Xn___2")
                            ElseIf r2("J___2") = dia_semana Then
                                codigo_dia_semana = r2("Jn___2")
                            ElseIf r2("V___2") = dia_semana Then
                                codigo_dia_semana = r2("Vn___2")
                            ElseIf r2("S___2") = dia_semana Then
                                codigo_dia_semana = r2("Sn___2")
                            ElseIf r2("D___2") = dia_semana Then
                                codigo_dia_semana = r2("Dn___2")
                            ElseIf r2("L___3") = dia_semana Then
                                codigo_dia_semana = r2("Ln___3")
                            ElseIf r2("M___3") = dia_semana Then
                                codigo_dia_semana = r2("Mn___3")
                            ElseIf r2("X___3") = dia_semana Then
                                codigo_dia_semana = r2("Xn___3")
                            ElseIf r2("J___3") = dia_semana Then
                                codigo_dia_semana = r2("Jn___3")
                            ElseIf r2("V___3") = dia_semana Then
                                codigo_dia_semana = r2("Vn___3")
                            ElseIf r2("S___3") = dia_semana Then
                                codigo_dia_semana = r2("Sn___3")
                            ElseIf r2("D___3") = dia_semana Then
                                codigo_dia_semana = r2("Dn___3")
                            ElseIf r2("L___4") = dia_semana Then
                                codigo_dia_semana = r2("Ln___4")
                            ElseIf r2("M___4") = dia_semana Then
                                codigo_dia_semana = r2("Mn___4")
                            ElseIf r2("X___4") = dia_semana Then
                                codigo_dia_semana = r2("Xn___4")
                            ElseIf r2("J___4") = dia_semana Then
                                codigo_dia_semana = r2("Jn___4")
                            ElseIf r2("V___4") = dia_semana Then
                                codigo_dia_semana = r2("Vn___4")
                            ElseIf r2("S___4") = dia_semana Then
                                codigo_dia_semana = r2("Sn___4")
                            ElseIf r2("D___4") = dia_semana Then
                                codigo_dia_semana = r2("Dn___4")
                            ElseIf r2("L___5") = dia_semana Then
                                codigo_dia_semana = r2("Ln___5")
                            ElseIf r2("M___5") = dia_semana Then
                                codigo_dia_semana = r2("Mn___5")
                            ElseIf r2("X___5") = dia_semana Then
                                codigo_dia_semana = r2("Xn___5")
                            ElseIf r2("J___5") = dia_semana Then
                                codigo_dia_semana = r2("Jn___5")
                            ElseIf r2("V___5") = dia_semana Then
                                codigo_dia_semana = r2("Vn___5")
                            ElseIf r2("S___5") = dia_semana Then
                                codigo_dia_semana = r2("Sn___5")
                            ElseIf r2("D___5") = dia_semana Then
                                codigo_dia_semana = r2("Dn___5")
                            ElseIf r2("L___6") = dia_semana Then
                                codigo_dia_semana = r2("Ln___6")
                            ElseIf r2("M___6") = dia_semana Then
                                codigo_dia_semana = r2("Mn___6")
                            ElseIf r2("X___6") = dia_semana Then
                                codigo_dia_semana = r2("Xn___6")
                            ElseIf r2("J___6") = dia_semana Then
                                codigo_dia_semana = r2("Jn___6")
                            ElseIf r2("V___6") = dia_semana Then
                                codigo_dia_semana = r2("Vn___6")
                            ElseIf r2("S___6") = dia_semana Then
                                codigo_dia_semana = r2("Sn___6")
                            ElseIf r2("D___6") = dia_semana Then
                                codigo_dia_semana = r2("Dn___6")

                            End If

                        End While

                        ' The reader has to be closed before dbCon2 is closed and reused for the
                        ' TRAMO_HORARIO query, since a MySQL connection allows only one open
                        ' reader at a time.
                        r2.Close()
                        r2 = Nothing
                        dbCon2.Close()

                        ' Only the second character of the code is kept. A code such as "T5"
                        ' becomes "5", and "Tc" becomes "c". A code with fewer than two
                        ' characters, or no code at all, becomes an empty string, which the test
                        ' further down treats as a day with nothing to add.
                        codigo_dia_semana = Trim(Mid(codigo_dia_semana, 2, 1))

                        ' The letters a to r continue the digits, so one character can carry the
                        ' values 0 to 27: "c" becomes "12" and "r" becomes "27". Any character
                        ' that none of these tests matches and that is not a digit reaches Int as
                        ' it is. Int cannot turn such a character into a number, so an exception
                        ' ends the call.
                        If codigo_dia_semana = "a" Then
                            codigo_dia_semana = "10"
                        ElseIf codigo_dia_semana = "b" Then
                            codigo_dia_semana = "11"
                        ElseIf codigo_dia_semana = "c" Then
                            codigo_dia_semana = "12"
                        ElseIf codigo_dia_semana = "d" Then
                            codigo_dia_semana = "13"
                        ElseIf codigo_dia_semana = "e" Then
                            codigo_dia_semana = "14"
                        ElseIf codigo_dia_semana = "f" Then
                            codigo_dia_semana = "15"
                        ElseIf codigo_dia_semana = "g" Then
                            codigo_dia_semana = "16"
                        ElseIf codigo_dia_semana = "h" Then
                            codigo_dia_semana = "17"
                        ElseIf codigo_dia_semana = "i" Then
                            codigo_dia_semana = "18"
                        ElseIf codigo_dia_semana = "j" Then
                            codigo_dia_semana = "19"
                        ElseIf codigo_dia_semana = "k" Then
                            codigo_dia_semana = "20"
                        ElseIf codigo_dia_semana = "l" Then
                            codigo_dia_semana = "21"
                        ElseIf codigo_dia_semana = "m" Then
                            codigo_dia_semana = "22"
                        ElseIf codigo_dia_semana = "n" Then
                            codigo_dia_semana = "23"
                        ElseIf codigo_dia_semana = "o" Then
                            codigo_dia_semana = "24"
                        ElseIf codigo_dia_semana = "p" Then
                            codigo_dia_semana = "25"
                        ElseIf codigo_dia_semana = "q" Then
                            codigo_dia_semana = "26"
                        ElseIf codigo_dia_semana = "r" Then
                            codigo_dia_semana = "27"
                        End If

                        ' An empty code means the day has no entry and adds nothing. Otherwise Int
                        ' turns the text into a number, 1 is added, and the sum is stored back as
                        ' text: "5" gives "6", and "12", from the letter c, gives "13". The
                        ' resulting TRAMO_HORARIO IDs therefore run from 1 to 28.
                        If codigo_dia_semana = "" Then
                        Else
                            codigo_dia_semana = Int(codigo_dia_semana) + 1


                            'horario

                            'consultamos la mysqldb los horarios asociados al usuario
                            If dbCon2 IsNot Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            ' The second query looks up the day's time spans by the ID just
                            ' computed, which is sent as text.
                            Dim cmd3 = New MySql.Data.MySqlClient.MySqlCommand

                            cmd3.Connection = dbCon2
                            cmd3.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            cmd3.Parameters.AddWithValue("@id", codigo_dia_semana)
                            cmd3.CommandType = CommandType.Text
                            Dim r3 As IDataReader = cmd3.ExecuteReader


                            ' If several rows share the ID, the last one read supplies the values.
                            ' If no row has the ID, pp_he1 to pp_l keep what an earlier day left
                            ' in them, since they are only overwritten inside these read loops.
                            While r3.Read
                                pp_he1 = r3("he1")
                                pp_hs1 = r3("hs1")
                                pp_he2 = r3("he2")
                                pp_hs2 = r3("hs2")
                                pp_l = r3("lABORABLE")

                            End While

                            r3.Close()
                            r3 = Nothing
                            dbCon2.Close()

                            ' Only a lABORABLE value equal to "1" counts the day; any other value
                            ' adds nothing for it. The column value is converted to the String
                            ' pp_l first, so a numeric 1 in the table also matches.
                            If pp_l = "1" Then
                                'calcular horas diarias del calendario
                                entraT = sTiempo(CDate(pp_he1), CDate(pp_hs1))
                                ' Each span goes to sTiempo as a pair of times converted by CDate,
                                ' so he1, hs1, he2 and hs2 must hold text that CDate can read as a
                                ' time, such as "08:00". Only the Hour, Minute and Second of what
                                ' sTiempo returns are used below; any date part of its result is
                                ' ignored.
                                saleT = sTiempo(CDate(pp_he2), CDate(pp_hs2))

                                'sumar las horas diarias
                                entraT = entraT.AddHours(saleT.Hour)
                                ' The second span's hours, minutes and seconds are added to the
                                ' first one piece by piece, and Date arithmetic handles the
                                ' carries: 04:30:00 plus 03:45:00 gives 08:15:00. If the two spans
                                ' reach 24 hours or more, the extra day moves into the date part,
                                ' and the Hour read below starts again from 0.
                                entraT = entraT.AddMinutes(saleT.Minute)
                                entraT = entraT.AddSeconds(saleT.Second)

                                'horas totales del calendario 
                                horas_calendarios_usu = horas_calendarios_usu.AddHours(entraT.Hour)
                                ' The day's sum goes into the running total the same way. Because
                                ' the total is a Date, its own date part absorbs whole days, so no
                                ' hours are lost here. For example, three days of 8:15:00 give
                                ' 24:45:00, stored as one day and 00:45:00 past the default value.
                                horas_calendarios_usu = horas_calendarios_usu.AddMinutes(entraT.Minute)
                                horas_calendarios_usu = horas_calendarios_usu.AddSeconds(entraT.Second)

                            End If
                        End If
                    Next

                ElseIf i2 = 0 Then

                    ' First month of a multi-month range: from day an_ini to day 31, whatever the
                    ' month's real length. With an_ini 20 the loop visits days 20 to 31. Days the
                    ' month lacks, such as 31 in a 30-day month, are still looked up, and they add
                    ' hours only if some CALENDARIO cell holds that number.
                    For dia = an_ini To 31
                        dia_semana = dia
                        ' Clearing the code before each day's lookup means a day with no matching
                        ' cell ends with an empty code, which the test further down skips.
                        codigo_dia_semana = ""
                        If dbCon2 IsNot Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        Dim cmd2 = New MySql.Data.MySqlClient.MySqlCommand

                        cmd2.Connection = dbCon2
                        cmd2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        cmd2.Parameters.AddWithValue("@calendario", calendario)
                        cmd2.Parameters.AddWithValue("@mes", mes)
                        cmd2.CommandType = CommandType.Text
                        Dim r2 As IDataReader = cmd2.ExecuteReader


                        ' Same scan as in the single-month case: the first matching cell in a row
                        ' gives the code, and a later row overrides an earlier one.
                        While r2.Read
                            If r2("L___1") = dia_semana Then
                                codigo_dia_semana = r2("Ln___1")
                            ElseIf r2("M___1") = dia_semana Then
                                codigo_dia_semana = r2("Mn___1")
                            ElseIf r2("X___1") = dia_semana Then
                                codigo_dia_semana = r2("Xn___1")
                            ElseIf r2("J___1") = dia_semana Then
                                codigo_dia_semana = r2("Jn___1")
                            ElseIf r2("V___1") = dia_semana Then
                                codigo_dia_semana = r2("Vn___1")
                            ElseIf r2("S___1") = dia_semana Then
                                codigo_dia_semana = r2("Sn___1")
                            ElseIf r2("D___1") = dia_semana Then
                                codigo_dia_semana = r2("Dn___1")
                            ElseIf r2("L___2") = dia_semana Then
                                codigo_dia_semana = r2("Ln___2")
                            ElseIf r2("M___2") = dia_semana Then
                                codigo_dia_semana = r2("Mn___2")
                            ElseIf r2("X___2") = dia_semana Then
                                codigo_dia_semana = r2("Xn___2")
                            ElseIf r2("J___2") = dia_semana Then
                                codigo_dia_semana = r2("Jn___2")
                            ElseIf r2("V___2") = dia_semana Then
                                codigo_dia_semana = r2("Vn___2")
                            ElseIf r2("S___2") = dia_semana Then
                                codigo_dia_semana = r2("Sn___2")
                            ElseIf r2("D___2") = dia_semana Then
                                codigo_dia_semana = r2("Dn___2")
                            ElseIf r2("L___3") = dia_semana Then
                                codigo_dia_semana = r2("Ln___3")
                            ElseIf r2("M___3") = dia_semana Then
                                codigo_dia_semana = r2("Mn___3")
                            ElseIf r2("X___3") = dia_semana Then
                                codigo_dia_semana = r2("Xn___3")
                            ElseIf r2("J___3") = dia_semana Then
                                codigo_dia_semana = r2("Jn___3")
                            ElseIf r2("V___3") = dia_semana Then
                                codigo_dia_semana = r2("Vn___3")
                            ElseIf r2("S___3") = dia_semana Then
                                codigo_dia_semana = r2("Sn___3")
                            ElseIf r2("D___3") = dia_semana Then
                                codigo_dia_semana = r2("Dn___3")
                            ElseIf r2("L___4") = dia_semana Then
                                codigo_dia_semana = r2("Ln___4")
                            ElseIf r2("M___4") = dia_semana Then
                                codigo_dia_semana = r2("Mn___4")
                            ElseIf r2("X___4") = dia_semana Then
                                codigo_dia_semana = r2("Xn___4")
                            ElseIf r2("J___4") = dia_semana Then
                                codigo_dia_semana = r2("Jn___4")
                            ElseIf r2("V___4") = dia_semana Then
                                codigo_dia_semana = r2("Vn___4")
                            ElseIf r2("S___4") = dia_semana Then
                                codigo_dia_semana = r2("Sn___4")
                            ElseIf r2("D___4") = dia_semana Then
                                codigo_dia_semana = r2("Dn___4")
                            ElseIf r2("L___5") = dia_semana Then
                                codigo_dia_semana = r2("Ln___5")
                            ElseIf r2("M___5") = dia_semana Then
                                codigo_dia_semana = r2("Mn___5")
                            ElseIf r2("X___5") = dia_semana Then
                                codigo_dia_semana = r2("Xn___5")
                            ElseIf r2("J___5") = dia_semana Then
                                codigo_dia_semana = r2("Jn___5")
                            ElseIf r2("V___5") = dia_semana Then
                                codigo_dia_semana = r2("Vn___5")
                            ElseIf r2("S___5") = dia_semana Then
                                codigo_dia_semana = r2("Sn___5")
                            ElseIf r2("D___5") = dia_semana Then
                                codigo_dia_semana = r2("Dn___5")
                            ElseIf r2("L___6") = dia_semana Then
                                codigo_dia_semana = r2("Ln___6")
                            ElseIf r2("M___6") = dia_semana Then
                                codigo_dia_semana = r2("Mn___6")
                            ElseIf r2("X___6") = dia_semana Then
                                codigo_dia_semana = r2("Xn___6")
                            ElseIf r2("J___6") = dia_semana Then
                                codigo_dia_semana = r2("Jn___6")
                            ElseIf r2("V___6") = dia_semana Then
                                codigo_dia_semana = r2("Vn___6")
                            ElseIf r2("S___6") = dia_semana Then
                                codigo_dia_semana = r2("Sn___6")
                            ElseIf r2("D___6") = dia_semana Then
                                codigo_dia_semana = r2("Dn___6")

                            End If

                        End While

                        r2.Close()
                        r2 = Nothing
                        dbCon2.Close()

                        codigo_dia_semana = Trim(Mid(codigo_dia_semana, 2, 1))

                        ' The same mapping of the letters a to r onto 10 to 27 as in the
                        ' single-month case.
                        If codigo_dia_semana = "a" Then
                            codigo_dia_semana = "10"
                        ElseIf codigo_dia_semana = "b" Then
                            codigo_dia_semana = "11"
                        ElseIf codigo_dia_semana = "c" Then
                            codigo_dia_semana = "12"
                        ElseIf codigo_dia_semana = "d" Then
                            codigo_dia_semana = "13"
                        ElseIf codigo_dia_semana = "e" Then
                            codigo_dia_semana = "14"
                        ElseIf codigo_dia_semana = "f" Then
                            codigo_dia_semana = "15"
                        ElseIf codigo_dia_semana = "g" Then
                            codigo_dia_semana = "16"
                        ElseIf codigo_dia_semana = "h" Then
                            codigo_dia_semana = "17"
                        ElseIf codigo_dia_semana = "i" Then
                            codigo_dia_semana = "18"
                        ElseIf codigo_dia_semana = "j" Then
                            codigo_dia_semana = "19"
                        ElseIf codigo_dia_semana = "k" Then
                            codigo_dia_semana = "20"
                        ElseIf codigo_dia_semana = "l" Then
                            codigo_dia_semana = "21"
                        ElseIf codigo_dia_semana = "m" Then
                            codigo_dia_semana = "22"
                        ElseIf codigo_dia_semana = "n" Then
                            codigo_dia_semana = "23"
                        ElseIf codigo_dia_semana = "o" Then
                            codigo_dia_semana = "24"
                        ElseIf codigo_dia_semana = "p" Then
                            codigo_dia_semana = "25"
                        ElseIf codigo_dia_semana = "q" Then
                            codigo_dia_semana = "26"
                        ElseIf codigo_dia_semana = "r" Then
                            codigo_dia_semana = "27"
                        End If

                        If codigo_dia_semana = "" Then
                        Else
                            ' As before, the text becomes a number plus one. An empty code skips
                            ' the whole TRAMO_HORARIO lookup for this day, so dbCon2 is not
                            ' reopened.
                            codigo_dia_semana = Int(codigo_dia_semana) + 1


                            'horario

                            'consultamos la mysqldb los horarios asociados al usuario
                            If dbCon2 IsNot Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd3 = New MySql.Data.MySqlClient.MySqlCommand

                            cmd3.Connection = dbCon2
                            cmd3.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            cmd3.Parameters.AddWithValue("@id", codigo_dia_semana)
                            cmd3.CommandType = CommandType.Text
                            Dim r3 As IDataReader = cmd3.ExecuteReader


                            While r3.Read
                                pp_he1 = r3("he1")
                                pp_hs1 = r3("hs1")
                                pp_he2 = r3("he2")
                                pp_hs2 = r3("hs2")
                                pp_l = r3("lABORABLE")

                            End While

                            r3.Close()
                            r3 = Nothing
                            dbCon2.Close()

                            If pp_l = "1" Then
                                'calcular horas diarias del calendario
                                entraT = sTiempo(CDate(pp_he1), CDate(pp_hs1))
                                ' The first month's counted days feed the same running total as
                                ' every other pass, so the order in which months are visited does
                                ' not change the result.
                                saleT = sTiempo(CDate(pp_he2), CDate(pp_hs2))

                                'sumar las horas diarias
                                entraT = entraT.AddHours(saleT.Hour)
                                entraT = entraT.AddMinutes(saleT.Minute)
                                entraT = entraT.AddSeconds(saleT.Second)

                                'horas totales del calendario 
                                horas_calendarios_usu = horas_calendarios_usu.AddHours(entraT.Hour)
                                horas_calendarios_usu = horas_calendarios_usu.AddMinutes(entraT.Minute)
                                horas_calendarios_usu = horas_calendarios_usu.AddSeconds(entraT.Second)

                            End If
                        End If
                    Next

                ElseIf i2 = n_meses Then

                    ' Last month of a multi-month range: days 1 to mn_fin, so with mn_fin 5 this
                    ' visits days 1 to 5. mes was set from this pass's mes_numero, so the query
                    ' below reads the CALENDARIO rows for that final month.
                    For dia = 1 To mn_fin
                        dia_semana = dia
                        If dbCon2 IsNot Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        Dim cmd2 = New MySql.Data.MySqlClient.MySqlCommand

                        cmd2.Connection = dbCon2
                        cmd2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        cmd2.Parameters.AddWithValue("@calendario", calendario)
                        cmd2.Parameters.AddWithValue("@mes", mes)
                        cmd2.CommandType = CommandType.Text
                        Dim r2 As IDataReader = cmd2.ExecuteReader


                        ' The scan matches against dia_semana, set from dia just above, and leaves
                        ' codigo_dia_semana unchanged when no cell matches.
                        While r2.Read
                            If r2("L___1") = dia_semana Then
                                codigo_dia_semana = r2("Ln___1")
                            ElseIf r2("M___1") = dia_semana Then
                                codigo_dia_semana = r2("Mn___1")
                            ElseIf r2("X___1") = dia_semana Then
                                codigo_dia_semana = r2("Xn___1")
                            ElseIf r2("J___1") = dia_semana Then
                                codigo_dia_semana = r2("Jn___1")
                            ElseIf r2("V___1") = dia_semana Then
                                codigo_dia_semana = r2("Vn___1")
                            ElseIf r2("S___1") = dia_semana Then
                                codigo_dia_semana = r2("Sn___1")
                            ElseIf r2("D___1") = dia_semana Then
                                codigo_dia_semana = r2("Dn___1")
                            ElseIf r2("L___2") = dia_semana Then
                                codigo_dia_semana = r2("Ln___2")
                            ElseIf r2("M___2") = dia_semana Then
                                codigo_dia_semana = r2("Mn___2")
                            ElseIf r2("X___2") = dia_semana Then
                                codigo_dia_semana = r2("Xn___2")
                            ElseIf r2("J___2") = dia_semana Then
                                codigo_dia_semana = r2("Jn___2")
                            ElseIf r2("V___2") = dia_semana Then
                                codigo_dia_semana = r2("Vn___2")
                            ElseIf r2("S___2") = dia_semana Then
                                codigo_dia_semana = r2("Sn___2")
                            ElseIf r2("D___2") = dia_semana Then
                                codigo_dia_semana = r2("Dn___2")
                            ElseIf r2("L___3") = dia_semana Then
                                codigo_dia_semana = r2("Ln___3")
                            ElseIf r2("M___3") = dia_semana Then
                                codigo_dia_semana = r2("Mn___3")
                            ElseIf r2("X___3") = dia_semana Then
                                codigo_dia_semana = r2("Xn___3")
                            ElseIf r2("J___3") = dia_semana Then
                                codigo_dia_semana = r2("Jn___3")
                            ElseIf r2("V___3") = dia_semana Then
                                codigo_dia_semana = r2("Vn___3")
                            ElseIf r2("S___3") = dia_semana Then
                                codigo_dia_semana = r2("Sn___3")
                            ElseIf r2("D___3") = dia_semana Then
                                codigo_dia_semana = r2("Dn___3")
                            ElseIf r2("L___4") = dia_semana Then
                                codigo_dia_semana = r2("Ln___4")
                            ElseIf r2("M___4") = dia_semana Then
                                codigo_dia_semana = r2("Mn___4")
                            ElseIf r2("X___4") = dia_semana Then
                                codigo_dia_semana = r2("Xn___4")
                            ElseIf r2("J___4") = dia_semana Then
                                codigo_dia_semana = r2("Jn___4")
                            ElseIf r2("V___4") = dia_semana Then
                                codigo_dia_semana = r2("Vn___4")
                            ElseIf r2("S___4") = dia_semana Then
                                codigo_dia_semana = r2("Sn___4")
                            ElseIf r2("D___4") = dia_semana Then
                                codigo_dia_semana = r2("Dn___4")
                            ElseIf r2("L___5") = dia_semana Then
                                codigo_dia_semana = r2("Ln___5")
                            ElseIf r2("M___5") = dia_semana Then
                                codigo_dia_semana = r2("Mn___5")
                            ElseIf r2("X___5") = dia_semana Then
                                codigo_dia_semana = r2("Xn___5")
                            ElseIf r2("J___5") = dia_semana Then
                                codigo_dia_semana = r2("Jn___5")
                            ElseIf r2("V___5") = dia_semana Then
                                codigo_dia_semana = r2("Vn___5")
                            ElseIf r2("S___5") = dia_semana Then
                                codigo_dia_semana = r2("Sn___5")
                            ElseIf r2("D___5") = dia_semana Then
                                codigo_dia_semana = r2("Dn___5")
                            ElseIf r2("L___6") = dia_semana Then
                                codigo_dia_semana = r2("Ln___6")
                            ElseIf r2("M___6") = dia_semana Then
                                codigo_dia_semana = r2("Mn___6")
                            ElseIf r2("X___6") = dia_semana Then
                                codigo_dia_semana = r2("Xn___6")
                            ElseIf r2("J___6") = dia_semana Then
                                codigo_dia_semana = r2("Jn___6")
                            ElseIf r2("V___6") = dia_semana Then
                                codigo_dia_semana = r2("Vn___6")
                            ElseIf r2("S___6") = dia_semana Then
                                codigo_dia_semana = r2("Sn___6")
                            ElseIf r2("D___6") = dia_semana Then
                                codigo_dia_semana = r2("Dn___6")

                            End If

                        End While

                        r2.Close()
                        r2 = Nothing
                        dbCon2.Close()

                        codigo_dia_semana = Trim(Mid(codigo_dia_semana, 2, 1))

                        If codigo_dia_semana = "a" Then
                            codigo_dia_semana = "10"
                        ElseIf codigo_dia_semana = "b" Then
                            codigo_dia_semana = "11"
                        ElseIf codigo_dia_semana = "c" Then
                            codigo_dia_semana = "12"
                        ElseIf codigo_dia_semana = "d" Then
                            codigo_dia_semana = "13"
                        ElseIf codigo_dia_semana = "e" Then
                            codigo_dia_semana = "14"
                        ElseIf codigo_dia_semana = "f" Then
                            codigo_dia_semana = "15"
                        ElseIf codigo_dia_semana = "g" Then
                            codigo_dia_semana = "16"
                        ElseIf codigo_dia_semana = "h" Then
                            codigo_dia_semana = "17"
                        ElseIf codigo_dia_semana = "i" Then
                            codigo_dia_semana = "18"
                        ElseIf codigo_dia_semana = "j" Then
                            codigo_dia_semana = "19"
                        ElseIf codigo_dia_semana = "k" Then
                            codigo_dia_semana = "20"
                        ElseIf codigo_dia_semana = "l" Then
                            codigo_dia_semana = "21"
                        ElseIf codigo_dia_semana = "m" Then
                            codigo_dia_semana = "22"
                        ElseIf codigo_dia_semana = "n" Then
                            codigo_dia_semana = "23"
                        ElseIf codigo_dia_semana = "o" Then
                            codigo_dia_semana = "24"
                        ElseIf codigo_dia_semana = "p" Then
                            codigo_dia_semana = "25"
                        ElseIf codigo_dia_semana = "q" Then
                            codigo_dia_semana = "26"
                        ElseIf codigo_dia_semana = "r" Then
                            codigo_dia_semana = "27"
                        End If

                        If codigo_dia_semana = "" Then
                        Else
                            codigo_dia_semana = Int(codigo_dia_semana) + 1


                            'horario

                            'consultamos la mysqldb los horarios asociados al usuario
                            If dbCon2 IsNot Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd3 = New MySql.Data.MySqlClient.MySqlCommand

                            cmd3.Connection = dbCon2
                            cmd3.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            cmd3.Parameters.AddWithValue("@id", codigo_dia_semana)
                            cmd3.CommandType = CommandType.Text
                            Dim r3 As IDataReader = cmd3.ExecuteReader


                            While r3.Read
                                pp_he1 = r3("he1")
                                pp_hs1 = r3("hs1")
                                pp_he2 = r3("he2")
                                pp_hs2 = r3("hs2")
                                pp_l = r3("lABORABLE")

                            End While

                            r3.Close()
                            r3 = Nothing
                            dbCon2.Close()

                            ' A day of the final month counts only when its TRAMO_HORARIO row has
                            ' lABORABLE "1", as in the other passes.
                            If pp_l = "1" Then
                                'calcular horas diarias del calendario
                                entraT = sTiempo(CDate(pp_he1), CDate(pp_hs1))
                                saleT = sTiempo(CDate(pp_he2), CDate(pp_hs2))

                                'sumar las horas diarias
                                entraT = entraT.AddHours(saleT.Hour)
                                entraT = entraT.AddMinutes(saleT.Minute)
                                entraT = entraT.AddSeconds(saleT.Second)

                                'horas totales del calendario 
                                horas_calendarios_usu = horas_calendarios_usu.AddHours(entraT.Hour)
                                horas_calendarios_usu = horas_calendarios_usu.AddMinutes(entraT.Minute)
                                horas_calendarios_usu = horas_calendarios_usu.AddSeconds(entraT.Second)

                            End If
                        End If
                    Next

                Else

                    ' Any month strictly between the first and the last: all day numbers 1 to 31.
                    ' With the range from month 11 to month 2, passes 1 and 2 land here and cover
                    ' months 12 and 1 in full.
                    For dia = 1 To 31
                        dia_semana = dia
                        ' Reset per day, as in the first-month branch, so a day number that
                        ' matches no cell ends empty and is skipped.
                        codigo_dia_semana = ""
                        If dbCon2 IsNot Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        Dim cmd2 = New MySql.Data.MySqlClient.MySqlCommand

                        cmd2.Connection = dbCon2
                        cmd2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = @mes);"
                        cmd2.Parameters.AddWithValue("@calendario", calendario)
                        cmd2.Parameters.AddWithValue("@mes", mes)
                        cmd2.CommandType = CommandType.Text
                        Dim r2 As IDataReader = cmd2.ExecuteReader


                        While r2.Read
                            If r2("L___1") = dia_semana Then
                                codigo_dia_semana = r2("Ln___1")
                            ElseIf r2("M___1") = dia_semana Then
                                codigo_dia_semana = r2("Mn___1")
                            ElseIf r2("X___1") = dia_semana Then
                                codigo_dia_semana = r2("Xn___1")
                            ElseIf r2("J___1") = dia_semana Then
                                codigo_dia_semana = r2("Jn___1")
                            ElseIf r2("V___1") = dia_semana Then
                                codigo_dia_semana = r2("Vn___1")
                            ElseIf r2("S___1") = dia_semana Then
                                codigo_dia_semana = r2("Sn___1")
                            ElseIf r2("D___1") = dia_semana Then
                                codigo_dia_semana = r2("Dn___1")
                            ElseIf r2("L___2") = dia_semana Then
                                codigo_dia_semana = r2("Ln___2")
                            ElseIf r2("M___2") = dia_semana Then
                                codigo_dia_semana = r2("Mn___2")
                            ElseIf r2("X___2") = dia_semana Then
                                codigo_dia_semana = r2("Xn___2")
                            ElseIf r2("J___2") = dia_semana Then
                                codigo_dia_semana = r2("Jn___2")
                            ElseIf r2("V___2") = dia_semana Then
                                codigo_dia_semana = r2("Vn___2")
                            ElseIf r2("S___2") = dia_semana Then
                                codigo_dia_semana = r2("Sn___2")
                            ElseIf r2("D___2") = dia_semana Then
                                codigo_dia_semana = r2("Dn___2")
                            ElseIf r2("L___3") = dia_semana Then
                                codigo_dia_semana = r2("Ln___3")
                            ElseIf r2("M___3") = dia_semana Then
                                codigo_dia_semana = r2("Mn___3")
                            ElseIf r2("X___3") = dia_semana Then
                                codigo_dia_semana = r2("Xn___3")
                            ElseIf r2("J___3") = dia_semana Then
                                codigo_dia_semana = r2("Jn___3")
                            ElseIf r2("V___3") = dia_semana Then
                                codigo_dia_semana = r2("Vn___3")
                            ElseIf r2("S___3") = dia_semana Then
                                codigo_dia_semana = r2("Sn___3")
                            ElseIf r2("D___3") = dia_semana Then
                                codigo_dia_semana = r2("Dn___3")
                            ElseIf r2("L___4") = dia_semana Then
                                codigo_dia_semana = r2("Ln___4")
                            ElseIf r2("M___4") = dia_semana Then
                                codigo_dia_semana = r2("Mn___4")
                            ElseIf r2("X___4") = dia_semana Then
                                codigo_dia_semana = r2("Xn___4")
                            ElseIf r2("J___4") = dia_semana Then
                                codigo_dia_semana = r2("Jn___4")
                            ElseIf r2("V___4") = dia_semana Then
                                codigo_dia_semana = r2("Vn___4")
                            ElseIf r2("S___4") = dia_semana Then
                                codigo_dia_semana = r2("Sn___4")
                            ElseIf r2("D___4") = dia_semana Then
                                codigo_dia_semana = r2("Dn___4")
                            ElseIf r2("L___5") = dia_semana Then
                                codigo_dia_semana = r2("Ln___5")
                            ElseIf r2("M___5") = dia_semana Then
                                codigo_dia_semana = r2("Mn___5")
                            ElseIf r2("X___5") = dia_semana Then
                                codigo_dia_semana = r2("Xn___5")
                            ElseIf r2("J___5") = dia_semana Then
                                codigo_dia_semana = r2("Jn___5")
                            ElseIf r2("V___5") = dia_semana Then
                                codigo_dia_semana = r2("Vn___5")
                            ElseIf r2("S___5") = dia_semana Then
                                codigo_dia_semana = r2("Sn___5")
                            ElseIf r2("D___5") = dia_semana Then
                                codigo_dia_semana = r2("Dn___5")
                            ElseIf r2("L___6") = dia_semana Then
                                codigo_dia_semana = r2("Ln___6")
                            ElseIf r2("M___6") = dia_semana Then
                                codigo_dia_semana = r2("Mn___6")
                            ElseIf r2("X___6") = dia_semana Then
                                codigo_dia_semana = r2("Xn___6")
                            ElseIf r2("J___6") = dia_semana Then
                                codigo_dia_semana = r2("Jn___6")
                            ElseIf r2("V___6") = dia_semana Then
                                codigo_dia_semana = r2("Vn___6")
                            ElseIf r2("S___6") = dia_semana Then
                                codigo_dia_semana = r2("Sn___6")
                            ElseIf r2("D___6") = dia_semana Then
                                codigo_dia_semana = r2("Dn___6")

                            End If

                        End While

                        r2.Close()
                        r2 = Nothing
                        dbCon2.Close()

                        codigo_dia_semana = Trim(Mid(codigo_dia_semana, 2, 1))

                        If codigo_dia_semana = "a" Then
                            codigo_dia_semana = "10"
                        ElseIf codigo_dia_semana = "b" Then
                            codigo_dia_semana = "11"
                        ElseIf codigo_dia_semana = "c" Then
                            codigo_dia_semana = "12"
                        ElseIf codigo_dia_semana = "d" Then
                            codigo_dia_semana = "13"
                        ElseIf codigo_dia_semana = "e" Then
                            codigo_dia_semana = "14"
                        ElseIf codigo_dia_semana = "f" Then
                            codigo_dia_semana = "15"
                        ElseIf codigo_dia_semana = "g" Then
                            codigo_dia_semana = "16"
                        ElseIf codigo_dia_semana = "h" Then
                            codigo_dia_semana = "17"
                        ElseIf codigo_dia_semana = "i" Then
                            codigo_dia_semana = "18"
                        ElseIf codigo_dia_semana = "j" Then
                            codigo_dia_semana = "19"
                        ElseIf codigo_dia_semana = "k" Then
                            codigo_dia_semana = "20"
                        ElseIf codigo_dia_semana = "l" Then
                            codigo_dia_semana = "21"
                        ElseIf codigo_dia_semana = "m" Then
                            codigo_dia_semana = "22"
                        ElseIf codigo_dia_semana = "n" Then
                            codigo_dia_semana = "23"
                        ElseIf codigo_dia_semana = "o" Then
                            codigo_dia_semana = "24"
                        ElseIf codigo_dia_semana = "p" Then
                            codigo_dia_semana = "25"
                        ElseIf codigo_dia_semana = "q" Then
                            codigo_dia_semana = "26"
                        ElseIf codigo_dia_semana = "r" Then
                            codigo_dia_semana = "27"
                        End If

                        If codigo_dia_semana = "" Then
                        Else
                            codigo_dia_semana = Int(codigo_dia_semana) + 1


                            'horario

                            'consultamos la mysqldb los horarios asociados al usuario
                            If dbCon2 IsNot Nothing Then dbCon2.Close()
                            dbCon2.Open()
                            Dim cmd3 = New MySql.Data.MySqlClient.MySqlCommand

                            cmd3.Connection = dbCon2
                            cmd3.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            cmd3.Parameters.AddWithValue("@id", codigo_dia_semana)
                            cmd3.CommandType = CommandType.Text
                            Dim r3 As IDataReader = cmd3.ExecuteReader


                            While r3.Read
                                pp_he1 = r3("he1")
                                pp_hs1 = r3("hs1")
                                pp_he2 = r3("he2")
                                pp_hs2 = r3("hs2")
                                pp_l = r3("lABORABLE")

                            End While

                            r3.Close()
                            r3 = Nothing
                            dbCon2.Close()

                            ' Every day whose code resolves to a row with lABORABLE "1" adds its
                            ' two spans, whichever of the 42 cells the code came from.
                            If pp_l = "1" Then
                                'calcular horas diarias del calendario
                                entraT = sTiempo(CDate(pp_he1), CDate(pp_hs1))
                                saleT = sTiempo(CDate(pp_he2), CDate(pp_hs2))

                                'sumar las horas diarias
                                entraT = entraT.AddHours(saleT.Hour)
                                entraT = entraT.AddMinutes(saleT.Minute)
                                entraT = entraT.AddSeconds(saleT.Second)

                                'horas totales del calendario 
                                horas_calendarios_usu = horas_calendarios_usu.AddHours(entraT.Hour)
                                horas_calendarios_usu = horas_calendarios_usu.AddMinutes(entraT.Minute)
                                horas_calendarios_usu = horas_calendarios_usu.AddSeconds(entraT.Second)

                            End If
                        End If
                    Next
                End If

            Else
                'si no se ha usado calendario se usan los horarios HABITUALES

                Dim mes_base As Date = New Date(fecha_desde.Year, fecha_desde.Month, 1).AddMonths(i2)
                ' mes_base is the first day of this pass's month, counted from fecha_desde's month
                ' so that AddMonths handles year changes. Pass 0 starts at fecha_desde itself, and
                ' every later pass starts on the first of its month. With fecha_desde on day 20 of
                ' month 11, pass 0 starts on day 20 and pass 1 on day 1 of month 12.
                Dim primer_dia As Date = If(i2 = 0, fecha_desde.Date, mes_base)
                ' The last pass stops at fecha_hasta. Every other pass stops at the month's true
                ' last day, found as the first of the next month minus one day, so a 30-day month
                ' ends on day 30 and month 2 on day 28 or 29. When n_meses is 0, both ends come
                ' from the two input dates.
                Dim ultimo_dia As Date = If(i2 = n_meses, fecha_hasta.Date, mes_base.AddMonths(1).AddDays(-1))
                ' k counts days from primer_dia, and the bound is inclusive. From day 20 to day 30
                ' the difference is 10 days, so k runs 0 to 10 and covers eleven dates. If
                ' fecha_hasta is earlier in the same month than fecha_desde, the difference is
                ' negative and no day is counted.
                For k As Integer = 0 To (ultimo_dia - primer_dia).Days
                ' dia receives the weekday number from DayOfWeek, 0 to 6, not the day of the
                ' month.
                dia = CInt(primer_dia.AddDays(k).DayOfWeek)
                ' As in the calendar branches, dbCon2 is closed first so that Open never finds it
                ' already open.
                If dbCon2 IsNot Nothing Then dbCon2.Close()
                ' This runs once for each day of the month pass, and each day adds its own hours
                ' from horarios.
                dbCon2.Open()
                Dim cmd3 = New MySql.Data.MySqlClient.MySqlCommand

                cmd3.Connection = dbCon2
                cmd3.CommandText = "SELECT * FROM horarios where id = @id"
                ' The same horarios row, chosen by nhorariora_usu_term1, is fetched for every day;
                ' only the weekday decides which of its columns are read below.
                ' nhorariora_usu_term1 must therefore hold the wanted id before the call.
                cmd3.Parameters.AddWithValue("@id", nhorariora_usu_term1)
                cmd3.CommandType = CommandType.Text
                Dim r3 As IDataReader = cmd3.ExecuteReader

                ' If no horarios row has that id, the loop body never runs, and the test below
                ' uses whatever pp values an earlier day left.
                While r3.Read

                    ' Weekday 1 reads the columns starting with l, 2 those with m, 3 with x, 4
                    ' with j, 5 with v and 6 with s. Each set has two entry and exit times and a
                    ' flag, named like lhe1, lhs1, lhe2, lhs2 and ll.
                    Select Case dia
                        Case 1

                            pp_he1 = r3("lhe1")
                            pp_hs1 = r3("lhs1")
                            pp_he2 = r3("lhe2")
                            pp_hs2 = r3("lhs2")
                            pp_l = r3("ll")

                        Case 2

                            pp_he1 = r3("mhe1")
                            pp_hs1 = r3("mhs1")
                            pp_he2 = r3("mhe2")
                            pp_hs2 = r3("mhs2")
                            pp_l = r3("ml")

                        Case 3

                            pp_he1 = r3("xhe1")
                            pp_hs1 = r3("xhs1")
                            pp_he2 = r3("xhe2")
                            pp_hs2 = r3("xhs2")
                            pp_l = r3("xl")

                        Case 4

                            pp_he1 = r3("jhe1")
                            pp_hs1 = r3("jhs1")
                            pp_he2 = r3("jhe2")
                            pp_hs2 = r3("jhs2")
                            pp_l = r3("jl")

                        Case 5

                            pp_he1 = r3("vhe1")
                            pp_hs1 = r3("vhs1")
                            pp_he2 = r3("vhe2")
                            pp_hs2 = r3("vhs2")
                            pp_l = r3("vl")

                        Case 6

                            pp_he1 = r3("she1")
                            pp_hs1 = r3("shs1")
                            pp_he2 = r3("she2")
                            pp_hs2 = r3("shs2")
                            pp_l = r3("sl")

                        Case 7

                            pp_he1 = r3("dhe1")
                            pp_hs1 = r3("dhs1")
                            pp_he2 = r3("dhe2")
                            pp_hs2 = r3("dhs2")
                            pp_l = r3("dl")
                        ' DayOfWeek gives 0 for Sunday, so Sunday dates read the d columns.
                        Case 0

                            pp_he1 = r3("dhe1")
                            pp_hs1 = r3("dhs1")
                            pp_he2 = r3("dhe2")
                            pp_hs2 = r3("dhs2")
                            pp_l = r3("dl")


                    End Select
                End While

                ' The reader is closed before the connection so that dbCon2 is free for the next
                ' day's query.
                r3.Close()
                r3 = Nothing
                dbCon2.Close()

                ' A weekday whose flag column is not "1" adds nothing. For example, with the s and
                ' d flags at 0 and the other five at 1, a full week adds five days' worth of
                ' spans.
                If pp_l = "1" Then
                    'calcular horas diarias habituales
                    horas_diarias_usu_term1 = sTiempo(CDate(pp_he1), CDate(pp_hs1))
                    ' The weekday's two spans go through the same CDate conversions and sTiempo
                    ' calls as in the calendar branches, and only the time-of-day parts of the
                    ' results are used below.
                    horas_diarias_usu_term2 = sTiempo(CDate(pp_he2), CDate(pp_hs2))

                    'sumar las horas diarias
                    horas_diarias_usu_term1 = horas_diarias_usu_term1.AddHours(horas_diarias_usu_term2.Hour)
                    ' The second span is added to the first one piece by piece, so 04:00:00 and
                    ' 04:00:00 give 08:00:00. A sum of 25 hours would be read below as 1 hour,
                    ' because its Hour starts again after 23.
                    horas_diarias_usu_term1 = horas_diarias_usu_term1.AddMinutes(horas_diarias_usu_term2.Minute)
                    horas_diarias_usu_term1 = horas_diarias_usu_term1.AddSeconds(horas_diarias_usu_term2.Second)

                    'horas totales habituales 
                    horas_calendarios_usu = horas_calendarios_usu.AddHours(horas_diarias_usu_term1.Hour)
                    ' Both branches add into this same total. Eleven dates containing five counted
                    ' days of 8:00:00 add 40 hours, which the Date holds as one day and 16 hours
                    ' past its starting value.
                    horas_calendarios_usu = horas_calendarios_usu.AddMinutes(horas_diarias_usu_term1.Minute)
                    horas_calendarios_usu = horas_calendarios_usu.AddSeconds(horas_diarias_usu_term1.Second)


                End If
                Next
            End If

        Next


        ' The total is written to fichemp.horas_calen_usu as a Date, not a TimeSpan, so a reader
        ' of that field gets the hours as its distance from the default Date value. When no day
        ' counted, the stored value is the default Date itself.
        fichemp.horas_calen_usu = horas_calendarios_usu

    End Sub

End Class
