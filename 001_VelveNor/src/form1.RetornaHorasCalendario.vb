' Adds up the working time between two dates, one day at a time, counting only working days.
' My.Settings.Usar_calendario chooses where each day's schedule comes from. When it is True, the
' day's cell in a CALENDARIO month grid gives a code, and that code leads to a TRAMO_HORARIO row.
' When it is False, the schedule comes from the weekday columns of the single horarios row picked
' by nhorariora_usu_term1. Every query closes and reopens the shared dbCon2 connection. For each
' working day, the times of the day's two spans, as returned by sTiempo, are added onto a Date
' that starts at its default value, and that Date is returned as text.
Option Explicit On
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports MySql.Data.MySqlClient
Imports System.DBNull
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography.MD5CryptoServiceProvider
Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the summed working time for every day from fecha_desde to fecha_hasta, counting both
    ''' ends. The total is built as a Date in fecha_temp1 and handed back through the implicit
    ''' Date-to-String conversion. Only month and day numbers drive the loops. The year of
    ''' fecha_desde gives month lengths and weekdays, and the year of fecha_hasta is never read.
    ''' calendario is used only on the CALENDARIO path; on the weekday path the schedule row comes
    ''' from nhorariora_usu_term1 instead.
    ''' </summary>
    Public Function retorna_calcular_horas_calendario(ByVal fecha_desde As Date, ByVal fecha_hasta As Date, ByVal calendario As String) As String
        ' These hold plain day numbers (1 to 31) and month numbers (1 to 12), with the years
        ' dropped. So a range from day 20 of month 11 to day 5 of month 2 gives fin_mes below
        ' inicio_mes. The month loop then makes no pass, and the Date's default value is returned.
        ' Both dates are expected to fall in the same year, with fecha_hasta not before
        ' fecha_desde.
        Dim inicio_dia, fin_dia, inicio_mes, fin_mes As Integer

        inicio_dia = fecha_desde.Day
        inicio_mes = fecha_desde.Month
        fin_dia = fecha_hasta.Day
        fin_mes = fecha_hasta.Month

        Dim dia_str As String
        Dim mes_str As String
        Dim tramo_horario_id As String
        ' he1, hs1, he2, hs2 and laborable are declared once for the whole function and are never
        ' reset. A day whose schedule query returns no row therefore keeps the values read for an
        ' earlier day. Before any row has been read they are Nothing. Nothing = "1" is False, so
        ' such a day adds no time.
        Dim he1, hs1, he2, hs2, laborable, NOMBRE As String
        ' DT1 and DT2 hold the two sTiempo results for one day. fecha_temp1 is the running total.
        ' It is never assigned a starting value, so it begins at Date's default, whose time of day
        ' is zero. Its time of day therefore equals the total so far until 24 hours are passed.
        Dim DT1, DT2, fecha_temp1 As Date

        Dim k2, k1, k As Integer
        k1 = inicio_mes
        ' k2 walks the month numbers from the start month to the end month, and each pass handles
        ' one whole month. Example: day 15 of month 3 to day 10 of month 5 gives k2 = 3, 4 and 5.
        ' Month 3 covers days 15 to its end, month 4 all of its days, and month 5 days 1 to 10.
        For k2 = k1 To fin_mes
            ' mes_str is the month number as text, "1" to "12", which is the form the Case labels
            ' below compare with.
            mes_str = k2
            dia_str = Now.Day
            ' The setting chooses one schedule source for every month of the call. True reads the
            ' CALENDARIO grid and TRAMO_HORARIO; False reads weekday columns of a horarios row.
            ' Both paths use the same summing steps and add into the same fecha_temp1.
            If My.Settings.Usar_calendario = True Then
                ' NOMBRE is the month name that CALENDARIO.MES is compared with. k2 always comes
                ' from the Month of a valid Date, so it stays within 1 to 12. One Case therefore
                ' always matches, and NOMBRE is set before any grid query uses it.
                Select Case mes_str
                    Case "1"
                        NOMBRE = "ENERO"
                    Case "2"
                        NOMBRE = "FEBRERO"
                    Case "3"
                        NOMBRE = "MARZO"
                    Case "4"
                        NOMBRE = "ABRIL"
                    Case "5"
                        NOMBRE = "MAYO"
                    Case "6"
                        NOMBRE = "JUNIO"
                    Case "7"
                        NOMBRE = "JULIO"
                    Case "8"
                        NOMBRE = "AGOSTO"
                    Case "9"
                        NOMBRE = "SEPTIEMBRE"
                    Case "10"
                        NOMBRE = "OCTUBRE"
                    Case "11"
                        NOMBRE = "NOVIEMBRE"
                    Case "12"
                        NOMBRE = "DICIEMBRE"
                End Select
                ' Each month of the range gets one of four day ranges. A range inside a single
                ' month runs from inicio_dia to fin_dia. The first month of a longer range runs
                ' from inicio_dia to the month's last day, the last month from 1 to fin_dia, and
                ' every month between from 1 to 31. In the months between, day numbers past the
                ' end of a shorter month are still looked up.
                If inicio_mes = fin_mes Then
                    ' Days inicio_dia to fin_dia of the single month are counted. For day 3 to day
                    ' 7 that is five passes, each running one grid query and, when the day has a
                    ' code, one TRAMO_HORARIO query. If fecha_hasta is earlier in the same month,
                    ' inicio_dia exceeds fin_dia, no day is counted and the default Date comes
                    ' back.
                    For k = inicio_dia To fin_dia
                        ' dia_str holds the day as text, for example "7". Each grid cell is
                        ' compared with it using Visual Basic's late-bound equality, so a cell
                        ' matches when its value equals this day number.
                        dia_str = k
                        ' Closing first means Open is never called on a connection left open
                        ' elsewhere, which the MySQL connection class rejects. dbCon2 is
                        ' form-level state shared with the rest of the class. It is closed again
                        ' after each reader so that the next query can reopen it.
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()
                        Dim SqlCmd2 As New MySqlCommand
                        SqlCmd2.Connection = dbCon2
                        ' Rows are selected by calendar code and month name. The result depends
                        ' only on calendario and NOMBRE, so every day of the month reads the same
                        ' rows; only dia_str changes which cell matches. NOMBRE is joined into the
                        ' text and holds only one of the twelve names set above.
                        SqlCmd2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = '" & NOMBRE & "');"
                        ' If calendario is Nothing, an empty string is sent in its place, so the
                        ' parameter always gets a string value.
                        SqlCmd2.Parameters.AddWithValue("@calendario", If(calendario, ""))
                        SqlCmd2.CommandType = CommandType.Text
                        Dim Reader2 As IDataReader = SqlCmd2.ExecuteReader
                        ' The code is cleared for each day. A day with no matching cell then ends
                        ' with an empty code and adds nothing, instead of reusing the code found
                        ' for the previous day.
                        tramo_horario_id = ""
                        ' Every row returned for the month is checked. Within a row, the chain
                        ' stops at the first cell equal to dia_str. A later row with a match
                        ' overwrites tramo_horario_id, so the last matching row decides the day's
                        ' code.
                        While Reader2.Read
                            ' The grid has six groups of seven columns, with suffixes 1 to 6 and
                            ' the letters L, M, X, J, V, S and D in each group. A column such as
                            ' L___1 holds a day number, and its partner Ln___1 holds that cell's
                            ' code. Cells are checked group 1 from L to D, then group 2, and so
                            ' on, ending at D___6. Example: for dia_str "9", if only X___2 holds
                            ' 9, the code becomes the value of Xn___2.
                            If Reader2("L___1") = dia_str Then
                                tramo_horario_id = Reader2("Ln___1")
                            ElseIf Reader2("M___1") = dia_str Then
                                tramo_horario_id = Reader2("Mn___1")
                            ElseIf Reader2("X___1") = dia_str Then
                                tramo_horario_id = Reader2("Xn___1")
                            ElseIf Reader2("J___1") = dia_str Then
                                tramo_horario_id = Reader2("Jn___1")
                            ElseIf Reader2("V___1") = dia_str Then
                                tramo_horario_id = Reader2("Vn___1")
                            ElseIf Reader2("S___1") = dia_str Then
                                tramo_horario_id = Reader2("Sn___1")
                            ElseIf Reader2("D___1") = dia_str Then
                                tramo_horario_id = Reader2("Dn___1")
                            ElseIf Reader2("L___2") = dia_str Then
                                tramo_horario_id = Reader2("Ln___2")
                            ElseIf Reader2("M___2") = dia_str Then
                                tramo_horario_id = Reader2("Mn___2")
                            ElseIf Reader2("X___2") = dia_str Then
                                tramo_horario_id = Reader2("Xn___2")
                            ElseIf Reader2("J___2") = dia_str Then
                                tramo_horario_id = Reader2("Jn___2")
                            ElseIf Reader2("V___2") = dia_str Then
                                tramo_horario_id = Reader2("Vn___2")
                            ElseIf Reader2("S___2") = dia_str Then
                                tramo_horario_id = Reader2("Sn___2")
                            ElseIf Reader2("D___2") = dia_str Then
                                tramo_horario_id = Reader2("Dn___2")
                            ElseIf Reader2("L___3") = dia_str Then
                                tramo_horario_id = Reader2("Ln___3")
                            ElseIf Reader2("M___3") = dia_str Then
                                tramo_horario_id = Reader2("Mn___3")
                            ElseIf Reader2("X___3") = dia_str Then
                                tramo_horario_id = Reader2("Xn___3")
                            ElseIf Reader2("J___3") = dia_str Then
                                tramo_horario_id = Reader2("Jn___3")
                            ElseIf Reader2("V___3") = dia_str Then
                                tramo_horario_id = Reader2("Vn___3")
                            ElseIf Reader2("S___3") = dia_str Then
                                tramo_horario_id = Reader2("Sn___3")
                            ElseIf Reader2("D___3") = dia_str Then
                                tramo_horario_id = Reader2("Dn___3")
                            ElseIf Reader2("L___4") = dia_str Then
                                tramo_horario_id = Reader2("Ln___4")
                            ElseIf Reader2("M___4") = dia_str Then
                                tramo_horario_id = Reader2("Mn___4")
                            ElseIf Reader2("X___4") = dia_str Then
                                tramo_horario_id = Reader2("Xn___4")
                            ElseIf Reader2("J___4") = dia_str Then
                                tramo_horario_id = Reader2("Jn___4")
                            ElseIf Reader2("V___4") = dia_str Then
                                tramo_horario_id = Reader2("Vn___4")
                            ElseIf Reader2("S___4") = dia_str Then
                                tramo_horario_id = Reader2("Sn___4")
                            ElseIf Reader2("D___4") = dia_str Then
                                tramo_horario_id = Reader2("Dn___4")
                            ElseIf Reader2("L___5") = dia_str Then
                                tramo_horario_id = Reader2("Ln___5")
                            ElseIf Reader2("M___5") = dia_str Then
                                tramo_horario_id = Reader2("Mn___5")
                            ElseIf Reader2("X___5") = dia_str Then
                                tramo_horario_id = Reader2("Xn___5")
                            ElseIf Reader2("J___5") = dia_str Then
                                tramo_horario_id = Reader2("Jn___5")
                            ElseIf Reader2("V___5") = dia_str Then
                                tramo_horario_id = Reader2("Vn___5")
                            ElseIf Reader2("S___5") = dia_str Then
                                tramo_horario_id = Reader2("Sn___5")
                            ElseIf Reader2("D___5") = dia_str Then
                                tramo_horario_id = Reader2("Dn___5")
                            ElseIf Reader2("L___6") = dia_str Then
                                tramo_horario_id = Reader2("Ln___6")
                            ElseIf Reader2("M___6") = dia_str Then
                                tramo_horario_id = Reader2("Mn___6")
                            ElseIf Reader2("X___6") = dia_str Then
                                tramo_horario_id = Reader2("Xn___6")
                            ElseIf Reader2("J___6") = dia_str Then
                                tramo_horario_id = Reader2("Jn___6")
                            ElseIf Reader2("V___6") = dia_str Then
                                tramo_horario_id = Reader2("Vn___6")
                            ElseIf Reader2("S___6") = dia_str Then
                                tramo_horario_id = Reader2("Sn___6")
                            ElseIf Reader2("D___6") = dia_str Then
                                ' If no cell in a row equals dia_str, the row leaves
                                ' tramo_horario_id unchanged. It keeps a code from an earlier row,
                                ' or the empty string set before the loop.
                                tramo_horario_id = Reader2("Dn___6")
                            End If
                        End While
                        ' The grid reader is closed before dbCon2 is closed and reopened for the
                        ' TRAMO_HORARIO query, because a MySQL connection allows only one open
                        ' reader at a time.
                        Reader2.Close()
                        Reader2 = Nothing
                        dbCon2.Close()
                        ' Only the second character of the cell's code picks the schedule. It is
                        ' either a digit 0 to 9 or a lowercase letter a to r, and the chain below
                        ' turns the letters into 10 to 27. A code shorter than two characters, or
                        ' an uncoloured day's "H ", yields an empty string: the day adds nothing.
                        tramo_horario_id = Trim(Mid(tramo_horario_id, 2, 1))
                        ' Digits 0 to 9 pass through this chain unchanged, because they can
                        ' already be converted as numbers; only the letters a to r need mapping to
                        ' two-digit values.
                        If tramo_horario_id = "a" Then
                            tramo_horario_id = "10"
                        ElseIf tramo_horario_id = "b" Then
                            tramo_horario_id = "11"
                        ElseIf tramo_horario_id = "c" Then
                            tramo_horario_id = "12"
                        ElseIf tramo_horario_id = "d" Then
                            tramo_horario_id = "13"
                        ElseIf tramo_horario_id = "e" Then
                            tramo_horario_id = "14"
                        ElseIf tramo_horario_id = "f" Then
                            tramo_horario_id = "15"
                        ElseIf tramo_horario_id = "g" Then
                            tramo_horario_id = "16"
                        ElseIf tramo_horario_id = "h" Then
                            tramo_horario_id = "17"
                        ElseIf tramo_horario_id = "i" Then
                            tramo_horario_id = "18"
                        ElseIf tramo_horario_id = "j" Then
                            tramo_horario_id = "19"
                        ElseIf tramo_horario_id = "k" Then
                            tramo_horario_id = "20"
                        ElseIf tramo_horario_id = "l" Then
                            tramo_horario_id = "21"
                        ElseIf tramo_horario_id = "m" Then
                            tramo_horario_id = "22"
                        ElseIf tramo_horario_id = "n" Then
                            tramo_horario_id = "23"
                        ElseIf tramo_horario_id = "o" Then
                            tramo_horario_id = "24"
                        ElseIf tramo_horario_id = "p" Then
                            tramo_horario_id = "25"
                        ElseIf tramo_horario_id = "q" Then
                            tramo_horario_id = "26"
                        ElseIf tramo_horario_id = "r" Then
                            tramo_horario_id = "27"
                        End If
                        ' An empty code means this day has no schedule slot. The day adds nothing,
                        ' and no TRAMO_HORARIO query is made.
                        If tramo_horario_id = "" Then

                        Else
                            ' The decoded number plus one is the TRAMO_HORARIO ID, stored back as
                            ' text. Examples: "0" gives ID 1, "9" gives 10, "c" becomes "12" and
                            ' then ID 13, and "r" becomes "27" and then ID 28. Any other
                            ' character, such as an uppercase letter, reaches Int as a non-numeric
                            ' string and raises a conversion error.
                            tramo_horario_id = Int(tramo_horario_id) + 1

                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            ' The connection was closed after the grid reader, so it is opened
                            ' again here for the schedule-slot lookup.
                            dbCon2.Open()
                            Dim SqlCmd3 As New MySqlCommand
                            SqlCmd3.Connection = dbCon2
                            ' The schedule slot is looked up by the derived ID. The parameter
                            ' value is the text form of that number, for example "13".
                            SqlCmd3.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            SqlCmd3.Parameters.AddWithValue("@id", tramo_horario_id)
                            SqlCmd3.CommandType = CommandType.Text
                            Dim Reader3 As IDataReader = SqlCmd3.ExecuteReader
                            ' If several rows share the ID, the last one read wins. If no row has
                            ' it, the loop body never runs, and he1 through laborable keep
                            ' whatever an earlier day left in them.
                            While Reader3.Read
                                he1 = Reader3("he1")
                                hs1 = Reader3("hs1")
                                he2 = Reader3("he2")
                                hs2 = Reader3("hs2")
                                laborable = Reader3("lABORABLE")
                            End While
                            Reader3.Close()
                            Reader3 = Nothing
                            dbCon2.Close()
                            ' Only a laborable value of "1" counts. The column value became text
                            ' when it was assigned, so a numeric 1 also compares equal. Any other
                            ' value, or Nothing, skips the day.
                            If laborable = "1" Then
                                ' sTiempo is called once for each entry/exit pair. Only the Hour,
                                ' Minute and Second of its results are used in the steps below,
                                ' never their date part.
                                DT1 = sTiempo(he1, hs1)
                                DT2 = sTiempo(he2, hs2)
                                ' The second span's hours, minutes and seconds are added onto the
                                ' first, so DT1's time of day becomes the day's total. Example: if
                                ' sTiempo gives 04:00:00 and 03:30:00, DT1 ends at 07:30:00. A
                                ' total of 24 hours or more spills into DT1's date part, which the
                                ' next step does not carry over.
                                DT1 = DT1.AddHours(DT2.Hour)
                                DT1 = DT1.AddMinutes(DT2.Minute)
                                DT1 = DT1.AddSeconds(DT2.Second)
                                ' The day's total is added to the running sum one part at a time.
                                ' Continuing the example, two such days leave fecha_temp1 at
                                ' 15:00:00 on its default date. A fourth such day passes 24 hours,
                                ' moving fecha_temp1 onto the next day of its date part.
                                fecha_temp1 = fecha_temp1.AddHours(DT1.Hour)
                                fecha_temp1 = fecha_temp1.AddMinutes(DT1.Minute)
                                fecha_temp1 = fecha_temp1.AddSeconds(DT1.Second)

                            End If
                        End If
                    Next
                ElseIf inicio_mes = k2 Then
                    ' This is the first month of a range that spans several months. It uses the
                    ' same cell lookup, code decoding and summing as the single-month block, over
                    ' days inicio_dia to the last day of the month.
                    For k = inicio_dia To Date.DaysInMonth(fecha_desde.Year, k2)
                        ' This handles the first month of a range that spans several months. The
                        ' upper bound uses fecha_desde.Year, so month 2 ends at day 29 in a leap
                        ' year and at day 28 otherwise. Example: a start on day 27 of month 2 in a
                        ' common year counts days 27 and 28.
                        dia_str = k
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()
                        Dim SqlCmd2b As New MySqlCommand
                        SqlCmd2b.Connection = dbCon2
                        ' The query matches the single-month branch. Here k2 equals inicio_mes, so
                        ' NOMBRE is the name of fecha_desde's month, and the rows are re-read for
                        ' each day of that month.
                        SqlCmd2b.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = '" & NOMBRE & "');"
                        SqlCmd2b.Parameters.AddWithValue("@calendario", If(calendario, ""))
                        SqlCmd2b.CommandType = CommandType.Text
                        Dim Reader2 As IDataReader = SqlCmd2b.ExecuteReader
                        ' The code is cleared for each day here too, so one day's match never
                        ' carries over to the next day of the first month.
                        tramo_horario_id = ""
                        While Reader2.Read
                            If Reader2("L___1") = dia_str Then
                                tramo_horario_id = Reader2("Ln___1")
                            ElseIf Reader2("M___1") = dia_str Then
                                tramo_horario_id = Reader2("Mn___1")
                            ElseIf Reader2("X___1") = dia_str Then
                                tramo_horario_id = Reader2("Xn___1")
                            ElseIf Reader2("J___1") = dia_str Then
                                tramo_horario_id = Reader2("Jn___1")
                            ElseIf Reader2("V___1") = dia_str Then
                                tramo_horario_id = Reader2("Vn___1")
                            ElseIf Reader2("S___1") = dia_str Then
                                tramo_horario_id = Reader2("Sn___1")
                            ElseIf Reader2("D___1") = dia_str Then
                                tramo_horario_id = Reader2("Dn___1")
                            ElseIf Reader2("L___2") = dia_str Then
                                tramo_horario_id = Reader2("Ln___2")
                            ElseIf Reader2("M___2") = dia_str Then
                                tramo_horario_id = Reader2("Mn___2")
                            ElseIf Reader2("X___2") = dia_str Then
                                tramo_horario_id = Reader2("Xn___2")
                            ElseIf Reader2("J___2") = dia_str Then
                                tramo_horario_id = Reader2("Jn___2")
                            ElseIf Reader2("V___2") = dia_str Then
                                tramo_horario_id = Reader2("Vn___2")
                            ElseIf Reader2("S___2") = dia_str Then
                                tramo_horario_id = Reader2("Sn___2")
                            ElseIf Reader2("D___2") = dia_str Then
                                tramo_horario_id = Reader2("Dn___2")
                            ElseIf Reader2("L___3") = dia_str Then
                                tramo_horario_id = Reader2("Ln___3")
                            ElseIf Reader2("M___3") = dia_str Then
                                tramo_horario_id = Reader2("Mn___3")
                            ElseIf Reader2("X___3") = dia_str Then
                                tramo_horario_id = Reader2("Xn___3")
                            ElseIf Reader2("J___3") = dia_str Then
                                tramo_horario_id = Reader2("Jn___3")
                            ElseIf Reader2("V___3") = dia_str Then
                                tramo_horario_id = Reader2("Vn___3")
                            ElseIf Reader2("S___3") = dia_str Then
                                tramo_horario_id = Reader2("Sn___3")
                            ElseIf Reader2("D___3") = dia_str Then
                                tramo_horario_id = Reader2("Dn___3")
                            ElseIf Reader2("L___4") = dia_str Then
                                tramo_horario_id = Reader2("Ln___4")
                            ElseIf Reader2("M___4") = dia_str Then
                                tramo_horario_id = Reader2("Mn___4")
                            ElseIf Reader2("X___4") = dia_str Then
                                tramo_horario_id = Reader2("Xn___4")
                            ElseIf Reader2("J___4") = dia_str Then
                                tramo_horario_id = Reader2("Jn___4")
                            ElseIf Reader2("V___4") = dia_str Then
                                tramo_horario_id = Reader2("Vn___4")
                            ElseIf Reader2("S___4") = dia_str Then
                                tramo_horario_id = Reader2("Sn___4")
                            ElseIf Reader2("D___4") = dia_str Then
                                tramo_horario_id = Reader2("Dn___4")
                            ElseIf Reader2("L___5") = dia_str Then
                                tramo_horario_id = Reader2("Ln___5")
                            ElseIf Reader2("M___5") = dia_str Then
                                tramo_horario_id = Reader2("Mn___5")
                            ElseIf Reader2("X___5") = dia_str Then
                                tramo_horario_id = Reader2("Xn___5")
                            ElseIf Reader2("J___5") = dia_str Then
                                tramo_horario_id = Reader2("Jn___5")
                            ElseIf Reader2("V___5") = dia_str Then
                                tramo_horario_id = Reader2("Vn___5")
                            ElseIf Reader2("S___5") = dia_str Then
                                tramo_horario_id = Reader2("Sn___5")
                            ElseIf Reader2("D___5") = dia_str Then
                                tramo_horario_id = Reader2("Dn___5")
                            ElseIf Reader2("L___6") = dia_str Then
                                tramo_horario_id = Reader2("Ln___6")
                            ElseIf Reader2("M___6") = dia_str Then
                                tramo_horario_id = Reader2("Mn___6")
                            ElseIf Reader2("X___6") = dia_str Then
                                tramo_horario_id = Reader2("Xn___6")
                            ElseIf Reader2("J___6") = dia_str Then
                                tramo_horario_id = Reader2("Jn___6")
                            ElseIf Reader2("V___6") = dia_str Then
                                tramo_horario_id = Reader2("Vn___6")
                            ElseIf Reader2("S___6") = dia_str Then
                                tramo_horario_id = Reader2("Sn___6")
                            ElseIf Reader2("D___6") = dia_str Then
                                tramo_horario_id = Reader2("Dn___6")
                            End If
                        End While
                        Reader2.Close()
                        Reader2 = Nothing
                        dbCon2.Close()
                        tramo_horario_id = Trim(Mid(tramo_horario_id, 2, 1))
                        If tramo_horario_id = "a" Then
                            tramo_horario_id = "10"
                        ElseIf tramo_horario_id = "b" Then
                            tramo_horario_id = "11"
                        ElseIf tramo_horario_id = "c" Then
                            tramo_horario_id = "12"
                        ElseIf tramo_horario_id = "d" Then
                            tramo_horario_id = "13"
                        ElseIf tramo_horario_id = "e" Then
                            tramo_horario_id = "14"
                        ElseIf tramo_horario_id = "f" Then
                            tramo_horario_id = "15"
                        ElseIf tramo_horario_id = "g" Then
                            tramo_horario_id = "16"
                        ElseIf tramo_horario_id = "h" Then
                            tramo_horario_id = "17"
                        ElseIf tramo_horario_id = "i" Then
                            tramo_horario_id = "18"
                        ElseIf tramo_horario_id = "j" Then
                            tramo_horario_id = "19"
                        ElseIf tramo_horario_id = "k" Then
                            tramo_horario_id = "20"
                        ElseIf tramo_horario_id = "l" Then
                            tramo_horario_id = "21"
                        ElseIf tramo_horario_id = "m" Then
                            tramo_horario_id = "22"
                        ElseIf tramo_horario_id = "n" Then
                            tramo_horario_id = "23"
                        ElseIf tramo_horario_id = "o" Then
                            tramo_horario_id = "24"
                        ElseIf tramo_horario_id = "p" Then
                            tramo_horario_id = "25"
                        ElseIf tramo_horario_id = "q" Then
                            tramo_horario_id = "26"
                        ElseIf tramo_horario_id = "r" Then
                            tramo_horario_id = "27"
                        End If
                        If tramo_horario_id = "" Then

                        Else
                            ' The code is decoded and turned into an ID in the same way as in the
                            ' single-month branch. Example: a second character of "5" gives ID 6,
                            ' and "a" becomes "10" and then ID 11.
                            tramo_horario_id = Int(tramo_horario_id) + 1

                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            ' The connection is reopened for the schedule-slot lookup, closed
                            ' after reading, and reopened for the next day's grid query.
                            dbCon2.Open()
                            Dim SqlCmd3b As New MySqlCommand
                            SqlCmd3b.Connection = dbCon2
                            SqlCmd3b.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            SqlCmd3b.Parameters.AddWithValue("@id", tramo_horario_id)
                            SqlCmd3b.CommandType = CommandType.Text
                            Dim Reader3 As IDataReader = SqlCmd3b.ExecuteReader
                            ' Values read here replace the shared variables. A missing row leaves
                            ' the previous day's values, possibly read in an earlier month or
                            ' branch, in place.
                            While Reader3.Read
                                he1 = Reader3("he1")
                                hs1 = Reader3("hs1")
                                he2 = Reader3("he2")
                                hs2 = Reader3("hs2")
                                laborable = Reader3("lABORABLE")
                            End While
                            Reader3.Close()
                            Reader3 = Nothing
                            dbCon2.Close()
                            ' The summing matches the single-month branch and adds into the same
                            ' fecha_temp1, so the first month's hours are kept while later months
                            ' add to them.
                            If laborable = "1" Then
                                DT1 = sTiempo(he1, hs1)
                                DT2 = sTiempo(he2, hs2)
                                DT1 = DT1.AddHours(DT2.Hour)
                                DT1 = DT1.AddMinutes(DT2.Minute)
                                DT1 = DT1.AddSeconds(DT2.Second)
                                fecha_temp1 = fecha_temp1.AddHours(DT1.Hour)
                                fecha_temp1 = fecha_temp1.AddMinutes(DT1.Minute)
                                fecha_temp1 = fecha_temp1.AddSeconds(DT1.Second)

                            End If
                        End If
                    Next
                ElseIf fin_mes = k2 Then
                    ' This handles the last month of a range that spans several months, days 1 to
                    ' fin_dia. Example: ending on day 4 counts days 1, 2, 3 and 4. The end day
                    ' itself counts, just as the start day counts in the first month.
                    For k = 1 To fin_dia
                        dia_str = k
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()
                        Dim SqlCmd2c As New MySqlCommand
                        SqlCmd2c.Connection = dbCon2
                        ' NOMBRE here is the name of fin_mes, the month of fecha_hasta, set at the
                        ' start of this pass of the month loop.
                        SqlCmd2c.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = '" & NOMBRE & "');"
                        SqlCmd2c.Parameters.AddWithValue("@calendario", If(calendario, ""))
                        SqlCmd2c.CommandType = CommandType.Text
                        Dim Reader2 As IDataReader = SqlCmd2c.ExecuteReader
                        ' The code is cleared for each day, so a day with no matching cell adds
                        ' nothing even when the previous day had a code.
                        tramo_horario_id = ""
                        While Reader2.Read
                            If Reader2("L___1") = dia_str Then
                                tramo_horario_id = Reader2("Ln___1")
                            ElseIf Reader2("M___1") = dia_str Then
                                tramo_horario_id = Reader2("Mn___1")
                            ElseIf Reader2("X___1") = dia_str Then
                                tramo_horario_id = Reader2("Xn___1")
                            ElseIf Reader2("J___1") = dia_str Then
                                tramo_horario_id = Reader2("Jn___1")
                            ElseIf Reader2("V___1") = dia_str Then
                                tramo_horario_id = Reader2("Vn___1")
                            ElseIf Reader2("S___1") = dia_str Then
                                tramo_horario_id = Reader2("Sn___1")
                            ElseIf Reader2("D___1") = dia_str Then
                                tramo_horario_id = Reader2("Dn___1")
                            ElseIf Reader2("L___2") = dia_str Then
                                tramo_horario_id = Reader2("Ln___2")
                            ElseIf Reader2("M___2") = dia_str Then
                                tramo_horario_id = Reader2("Mn___2")
                            ElseIf Reader2("X___2") = dia_str Then
                                tramo_horario_id = Reader2("Xn___2")
                            ElseIf Reader2("J___2") = dia_str Then
                                tramo_horario_id = Reader2("Jn___2")
                            ElseIf Reader2("V___2") = dia_str Then
                                tramo_horario_id = Reader2("Vn___2")
                            ElseIf Reader2("S___2") = dia_str Then
                                tramo_horario_id = Reader2("Sn___2")
                            ElseIf Reader2("D___2") = dia_str Then
                                tramo_horario_id = Reader2("Dn___2")
                            ElseIf Reader2("L___3") = dia_str Then
                                tramo_horario_id = Reader2("Ln___3")
                            ElseIf Reader2("M___3") = dia_str Then
                                tramo_horario_id = Reader2("Mn___3")
                            ElseIf Reader2("X___3") = dia_str Then
                                tramo_horario_id = Reader2("Xn___3")
                            ElseIf Reader2("J___3") = dia_str Then
                                tramo_horario_id = Reader2("Jn___3")
                            ElseIf Reader2("V___3") = dia_str Then
                                tramo_horario_id = Reader2("Vn___3")
                            ElseIf Reader2("S___3") = dia_str Then
                                tramo_horario_id = Reader2("Sn___3")
                            ElseIf Reader2("D___3") = dia_str Then
                                tramo_horario_id = Reader2("Dn___3")
                            ElseIf Reader2("L___4") = dia_str Then
                                tramo_horario_id = Reader2("Ln___4")
                            ElseIf Reader2("M___4") = dia_str Then
                                tramo_horario_id = Reader2("Mn___4")
                            ElseIf Reader2("X___4") = dia_str Then
                                tramo_horario_id = Reader2("Xn___4")
                            ElseIf Reader2("J___4") = dia_str Then
                                tramo_horario_id = Reader2("Jn___4")
                            ElseIf Reader2("V___4") = dia_str Then
                                tramo_horario_id = Reader2("Vn___4")
                            ElseIf Reader2("S___4") = dia_str Then
                                tramo_horario_id = Reader2("Sn___4")
                            ElseIf Reader2("D___4") = dia_str Then
                                tramo_horario_id = Reader2("Dn___4")
                            ElseIf Reader2("L___5") = dia_str Then
                                tramo_horario_id = Reader2("Ln___5")
                            ElseIf Reader2("M___5") = dia_str Then
                                tramo_horario_id = Reader2("Mn___5")
                            ElseIf Reader2("X___5") = dia_str Then
                                tramo_horario_id = Reader2("Xn___5")
                            ElseIf Reader2("J___5") = dia_str Then
                                tramo_horario_id = Reader2("Jn___5")
                            ElseIf Reader2("V___5") = dia_str Then
                                tramo_horario_id = Reader2("Vn___5")
                            ElseIf Reader2("S___5") = dia_str Then
                                tramo_horario_id = Reader2("Sn___5")
                            ElseIf Reader2("D___5") = dia_str Then
                                tramo_horario_id = Reader2("Dn___5")
                            ElseIf Reader2("L___6") = dia_str Then
                                tramo_horario_id = Reader2("Ln___6")
                            ElseIf Reader2("M___6") = dia_str Then
                                tramo_horario_id = Reader2("Mn___6")
                            ElseIf Reader2("X___6") = dia_str Then
                                tramo_horario_id = Reader2("Xn___6")
                            ElseIf Reader2("J___6") = dia_str Then
                                tramo_horario_id = Reader2("Jn___6")
                            ElseIf Reader2("V___6") = dia_str Then
                                tramo_horario_id = Reader2("Vn___6")
                            ElseIf Reader2("S___6") = dia_str Then
                                tramo_horario_id = Reader2("Sn___6")
                            ElseIf Reader2("D___6") = dia_str Then
                                tramo_horario_id = Reader2("Dn___6")
                            End If
                        End While
                        Reader2.Close()
                        Reader2 = Nothing
                        dbCon2.Close()
                        tramo_horario_id = Trim(Mid(tramo_horario_id, 2, 1))
                        If tramo_horario_id = "a" Then
                            tramo_horario_id = "10"
                        ElseIf tramo_horario_id = "b" Then
                            tramo_horario_id = "11"
                        ElseIf tramo_horario_id = "c" Then
                            tramo_horario_id = "12"
                        ElseIf tramo_horario_id = "d" Then
                            tramo_horario_id = "13"
                        ElseIf tramo_horario_id = "e" Then
                            tramo_horario_id = "14"
                        ElseIf tramo_horario_id = "f" Then
                            tramo_horario_id = "15"
                        ElseIf tramo_horario_id = "g" Then
                            tramo_horario_id = "16"
                        ElseIf tramo_horario_id = "h" Then
                            tramo_horario_id = "17"
                        ElseIf tramo_horario_id = "i" Then
                            tramo_horario_id = "18"
                        ElseIf tramo_horario_id = "j" Then
                            tramo_horario_id = "19"
                        ElseIf tramo_horario_id = "k" Then
                            tramo_horario_id = "20"
                        ElseIf tramo_horario_id = "l" Then
                            tramo_horario_id = "21"
                        ElseIf tramo_horario_id = "m" Then
                            tramo_horario_id = "22"
                        ElseIf tramo_horario_id = "n" Then
                            tramo_horario_id = "23"
                        ElseIf tramo_horario_id = "o" Then
                            tramo_horario_id = "24"
                        ElseIf tramo_horario_id = "p" Then
                            tramo_horario_id = "25"
                        ElseIf tramo_horario_id = "q" Then
                            tramo_horario_id = "26"
                        ElseIf tramo_horario_id = "r" Then
                            tramo_horario_id = "27"
                        End If
                        If tramo_horario_id = "" Then

                        Else
                            ' The code is turned into an ID the same way: "7" gives ID 8, and "q"
                            ' becomes "26" and then ID 27.
                            tramo_horario_id = Int(tramo_horario_id) + 1

                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            dbCon2.Open()
                            Dim SqlCmd3c As New MySqlCommand
                            SqlCmd3c.Connection = dbCon2
                            SqlCmd3c.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            SqlCmd3c.Parameters.AddWithValue("@id", tramo_horario_id)
                            SqlCmd3c.CommandType = CommandType.Text
                            Dim Reader3 As IDataReader = SqlCmd3c.ExecuteReader
                            While Reader3.Read
                                he1 = Reader3("he1")
                                hs1 = Reader3("hs1")
                                he2 = Reader3("he2")
                                hs2 = Reader3("hs2")
                                ' As in the other branches, the last row read sets laborable. If
                                ' no row exists, the flag from an earlier day stays in effect for
                                ' this day.
                                laborable = Reader3("lABORABLE")
                            End While
                            Reader3.Close()
                            Reader3 = Nothing
                            dbCon2.Close()
                            ' These hours go into the same running total, so this last month's
                            ' time is added after the first month and any months between.
                            If laborable = "1" Then
                                DT1 = sTiempo(he1, hs1)
                                DT2 = sTiempo(he2, hs2)
                                DT1 = DT1.AddHours(DT2.Hour)
                                DT1 = DT1.AddMinutes(DT2.Minute)
                                DT1 = DT1.AddSeconds(DT2.Second)
                                fecha_temp1 = fecha_temp1.AddHours(DT1.Hour)
                                fecha_temp1 = fecha_temp1.AddMinutes(DT1.Minute)
                                fecha_temp1 = fecha_temp1.AddSeconds(DT1.Second)

                            End If
                        End If
                    Next
                Else
                    ' This handles months strictly between the first and the last, where every day
                    ' number 1 to 31 is tried. In month 4, for example, day 31 adds time only if
                    ' some cell of that month's rows holds 31. With no such cell, the code stays
                    ' empty and that day number is skipped.
                    For k = 1 To 31
                        dia_str = k
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()
                        Dim SqlCmd2d As New MySqlCommand
                        SqlCmd2d.Connection = dbCon2
                        ' The grid rows are re-read for every day number, so a month between the
                        ' first and last runs 31 grid queries. Each day number that has a code
                        ' also runs one TRAMO_HORARIO query.
                        SqlCmd2d.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = '" & NOMBRE & "');"
                        SqlCmd2d.Parameters.AddWithValue("@calendario", If(calendario, ""))
                        SqlCmd2d.CommandType = CommandType.Text
                        Dim Reader2 As IDataReader = SqlCmd2d.ExecuteReader
                        tramo_horario_id = ""
                        While Reader2.Read
                            If Reader2("L___1") = dia_str Then
                                tramo_horario_id = Reader2("Ln___1")
                            ElseIf Reader2("M___1") = dia_str Then
                                tramo_horario_id = Reader2("Mn___1")
                            ElseIf Reader2("X___1") = dia_str Then
                                tramo_horario_id = Reader2("Xn___1")
                            ElseIf Reader2("J___1") = dia_str Then
                                tramo_horario_id = Reader2("Jn___1")
                            ElseIf Reader2("V___1") = dia_str Then
                                tramo_horario_id = Reader2("Vn___1")
                            ElseIf Reader2("S___1") = dia_str Then
                                tramo_horario_id = Reader2("Sn___1")
                            ElseIf Reader2("D___1") = dia_str Then
                                tramo_horario_id = Reader2("Dn___1")
                            ElseIf Reader2("L___2") = dia_str Then
                                tramo_horario_id = Reader2("Ln___2")
                            ElseIf Reader2("M___2") = dia_str Then
                                tramo_horario_id = Reader2("Mn___2")
                            ElseIf Reader2("X___2") = dia_str Then
                                tramo_horario_id = Reader2("Xn___2")
                            ElseIf Reader2("J___2") = dia_str Then
                                tramo_horario_id = Reader2("Jn___2")
                            ElseIf Reader2("V___2") = dia_str Then
                                tramo_horario_id = Reader2("Vn___2")
                            ElseIf Reader2("S___2") = dia_str Then
                                tramo_horario_id = Reader2("Sn___2")
                            ElseIf Reader2("D___2") = dia_str Then
                                tramo_horario_id = Reader2("Dn___2")
                            ElseIf Reader2("L___3") = dia_str Then
                                tramo_horario_id = Reader2("Ln___3")
                            ElseIf Reader2("M___3") = dia_str Then
                                tramo_horario_id = Reader2("Mn___3")
                            ElseIf Reader2("X___3") = dia_str Then
                                tramo_horario_id = Reader2("Xn___3")
                            ElseIf Reader2("J___3") = dia_str Then
                                tramo_horario_id = Reader2("Jn___3")
                            ElseIf Reader2("V___3") = dia_str Then
                                tramo_horario_id = Reader2("Vn___3")
                            ElseIf Reader2("S___3") = dia_str Then
                                tramo_horario_id = Reader2("Sn___3")
                            ElseIf Reader2("D___3") = dia_str Then
                                tramo_horario_id = Reader2("Dn___3")
                            ElseIf Reader2("L___4") = dia_str Then
                                tramo_horario_id = Reader2("Ln___4")
                            ElseIf Reader2("M___4") = dia_str Then
                                tramo_horario_id = Reader2("Mn___4")
                            ElseIf Reader2("X___4") = dia_str Then
                                tramo_horario_id = Reader2("Xn___4")
                            ElseIf Reader2("J___4") = dia_str Then
                                tramo_horario_id = Reader2("Jn___4")
                            ElseIf Reader2("V___4") = dia_str Then
                                tramo_horario_id = Reader2("Vn___4")
                            ElseIf Reader2("S___4") = dia_str Then
                                tramo_horario_id = Reader2("Sn___4")
                            ElseIf Reader2("D___4") = dia_str Then
                                tramo_horario_id = Reader2("Dn___4")
                            ElseIf Reader2("L___5") = dia_str Then
                                tramo_horario_id = Reader2("Ln___5")
                            ElseIf Reader2("M___5") = dia_str Then
                                tramo_horario_id = Reader2("Mn___5")
                            ElseIf Reader2("X___5") = dia_str Then
                                tramo_horario_id = Reader2("Xn___5")
                            ElseIf Reader2("J___5") = dia_str Then
                                tramo_horario_id = Reader2("Jn___5")
                            ElseIf Reader2("V___5") = dia_str Then
                                tramo_horario_id = Reader2("Vn___5")
                            ElseIf Reader2("S___5") = dia_str Then
                                tramo_horario_id = Reader2("Sn___5")
                            ElseIf Reader2("D___5") = dia_str Then
                                tramo_horario_id = Reader2("Dn___5")
                            ElseIf Reader2("L___6") = dia_str Then
                                tramo_horario_id = Reader2("Ln___6")
                            ElseIf Reader2("M___6") = dia_str Then
                                tramo_horario_id = Reader2("Mn___6")
                            ElseIf Reader2("X___6") = dia_str Then
                                tramo_horario_id = Reader2("Xn___6")
                            ElseIf Reader2("J___6") = dia_str Then
                                tramo_horario_id = Reader2("Jn___6")
                            ElseIf Reader2("V___6") = dia_str Then
                                tramo_horario_id = Reader2("Vn___6")
                            ElseIf Reader2("S___6") = dia_str Then
                                tramo_horario_id = Reader2("Sn___6")
                            ElseIf Reader2("D___6") = dia_str Then
                                tramo_horario_id = Reader2("Dn___6")
                            End If
                        End While
                        Reader2.Close()
                        Reader2 = Nothing
                        dbCon2.Close()
                        tramo_horario_id = Trim(Mid(tramo_horario_id, 2, 1))
                        If tramo_horario_id = "a" Then
                            tramo_horario_id = "10"
                        ElseIf tramo_horario_id = "b" Then
                            tramo_horario_id = "11"
                        ElseIf tramo_horario_id = "c" Then
                            tramo_horario_id = "12"
                        ElseIf tramo_horario_id = "d" Then
                            tramo_horario_id = "13"
                        ElseIf tramo_horario_id = "e" Then
                            tramo_horario_id = "14"
                        ElseIf tramo_horario_id = "f" Then
                            tramo_horario_id = "15"
                        ElseIf tramo_horario_id = "g" Then
                            tramo_horario_id = "16"
                        ElseIf tramo_horario_id = "h" Then
                            tramo_horario_id = "17"
                        ElseIf tramo_horario_id = "i" Then
                            tramo_horario_id = "18"
                        ElseIf tramo_horario_id = "j" Then
                            tramo_horario_id = "19"
                        ElseIf tramo_horario_id = "k" Then
                            tramo_horario_id = "20"
                        ElseIf tramo_horario_id = "l" Then
                            tramo_horario_id = "21"
                        ElseIf tramo_horario_id = "m" Then
                            tramo_horario_id = "22"
                        ElseIf tramo_horario_id = "n" Then
                            tramo_horario_id = "23"
                        ElseIf tramo_horario_id = "o" Then
                            tramo_horario_id = "24"
                        ElseIf tramo_horario_id = "p" Then
                            tramo_horario_id = "25"
                        ElseIf tramo_horario_id = "q" Then
                            tramo_horario_id = "26"
                        ElseIf tramo_horario_id = "r" Then
                            tramo_horario_id = "27"
                        End If
                        If tramo_horario_id = "" Then

                        Else
                            ' The ID is formed exactly as in the other branches, so the same code
                            ' maps to the same TRAMO_HORARIO row in every month.
                            tramo_horario_id = Int(tramo_horario_id) + 1

                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            dbCon2.Open()
                            Dim SqlCmd3c As New MySqlCommand
                            SqlCmd3c.Connection = dbCon2
                            SqlCmd3c.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            SqlCmd3c.Parameters.AddWithValue("@id", tramo_horario_id)
                            SqlCmd3c.CommandType = CommandType.Text
                            Dim Reader3 As IDataReader = SqlCmd3c.ExecuteReader
                            While Reader3.Read
                                he1 = Reader3("he1")
                                hs1 = Reader3("hs1")
                                he2 = Reader3("he2")
                                hs2 = Reader3("hs2")
                                laborable = Reader3("lABORABLE")
                            End While
                            Reader3.Close()
                            Reader3 = Nothing
                            dbCon2.Close()
                            ' Hours from the months between are added to the same total as those
                            ' of the first and last months.
                            If laborable = "1" Then
                                DT1 = sTiempo(he1, hs1)
                                DT2 = sTiempo(he2, hs2)
                                DT1 = DT1.AddHours(DT2.Hour)
                                DT1 = DT1.AddMinutes(DT2.Minute)
                                DT1 = DT1.AddSeconds(DT2.Second)
                                fecha_temp1 = fecha_temp1.AddHours(DT1.Hour)
                                fecha_temp1 = fecha_temp1.AddMinutes(DT1.Minute)
                                fecha_temp1 = fecha_temp1.AddSeconds(DT1.Second)

                            End If
                        End If
                    Next
                End If
            Else
                ' This path loops over the days of the month that fall in the range and adds the
                ' hours that the horarios row gives for each day's weekday.
                For dia As Integer = If(k2 = inicio_mes, inicio_dia, 1) To If(k2 = fin_mes, fin_dia, Date.DaysInMonth(fecha_desde.Year, k2))
                ' k is the weekday of this day in fecha_desde's year: DayOfWeek gives 0 for
                ' Sunday, 1 for Monday and so on up to 6 for Saturday. Example: from day 28 of
                ' month 1 to day 2 of month 3, the passes cover days 28 to 31 of month 1, every
                ' day of month 2, and days 1 and 2 of month 3.
                k = CInt(DateSerial(fecha_desde.Year, k2, dia).DayOfWeek)
                If Not dbCon2 Is Nothing Then
                    dbCon2.Close()
                End If
                dbCon2.Open()
                Dim SqlCmd3c As New MySqlCommand
                SqlCmd3c.Connection = dbCon2
                ' The horarios row is chosen by nhorariora_usu_term1, not by calendario. Every day
                ' reads the same row, and only k decides which of its column sets is used.
                SqlCmd3c.CommandText = "SELECT * FROM horarios where id = @id"
                SqlCmd3c.Parameters.AddWithValue("@id", nhorariora_usu_term1)
                SqlCmd3c.CommandType = CommandType.Text
                Dim Reader3 As IDataReader = SqlCmd3c.ExecuteReader
                ' If the id matches no row, the loop body never runs, and he1 through laborable
                ' keep their earlier values. If several rows match, the last one read wins.
                While Reader3.Read
                    ' k is the day's weekday, 0 for Sunday to 6 for Saturday. Case 0 reads the
                    ' same columns as Case 7. Any k outside 0 to 7 matches no case and leaves he1
                    ' through laborable unchanged.
                    Select Case k
                        ' Cases 1 to 6 cover Monday to Saturday with the column prefixes l, m, x,
                        ' j, v and s. Each set has two entry/exit pairs and a flag column whose
                        ' name ends in l. A Monday therefore reads lhe1, lhs1, lhe2, lhs2 and ll.
                        Case 1
                            he1 = Reader3("lhe1")
                            hs1 = Reader3("lhs1")
                            he2 = Reader3("lhe2")
                            hs2 = Reader3("lhs2")
                            laborable = Reader3("ll")
                        Case 2
                            he1 = Reader3("mhe1")
                            hs1 = Reader3("mhs1")
                            he2 = Reader3("mhe2")
                            hs2 = Reader3("mhs2")
                            laborable = Reader3("ml")
                        Case 3
                            he1 = Reader3("xhe1")
                            hs1 = Reader3("xhs1")
                            he2 = Reader3("xhe2")
                            hs2 = Reader3("xhs2")
                            laborable = Reader3("xl")
                        Case 4
                            he1 = Reader3("jhe1")
                            hs1 = Reader3("jhs1")
                            he2 = Reader3("jhe2")
                            hs2 = Reader3("jhs2")
                            laborable = Reader3("jl")
                        Case 5
                            he1 = Reader3("vhe1")
                            hs1 = Reader3("vhs1")
                            he2 = Reader3("vhe2")
                            hs2 = Reader3("vhs2")
                            laborable = Reader3("vl")
                        Case 6
                            he1 = Reader3("she1")
                            hs1 = Reader3("shs1")
                            he2 = Reader3("she2")
                            hs2 = Reader3("shs2")
                            laborable = Reader3("sl")
                        Case 7
                            he1 = Reader3("dhe1")
                            hs1 = Reader3("dhs1")
                            he2 = Reader3("dhe2")
                            hs2 = Reader3("dhs2")
                            laborable = Reader3("dl")
                        Case 0
                            he1 = Reader3("dhe1")
                            hs1 = Reader3("dhs1")
                            he2 = Reader3("dhe2")
                            hs2 = Reader3("dhs2")
                            laborable = Reader3("dl")
                    End Select
                End While
                ' The reader and the connection are closed before summing, and the next day's pass
                ' reopens dbCon2 for the same query.
                Reader3.Close()
                Reader3 = Nothing
                dbCon2.Close()
                ' The summing here matches the CALENDARIO path: both spans are joined in DT1, and
                ' DT1's time of day is added to fecha_temp1. Both paths therefore build the total
                ' the same way.
                If laborable = "1" Then
                    DT1 = sTiempo(he1, hs1)
                    DT2 = sTiempo(he2, hs2)
                    DT1 = DT1.AddHours(DT2.Hour)
                    DT1 = DT1.AddMinutes(DT2.Minute)
                    DT1 = DT1.AddSeconds(DT2.Second)
                    fecha_temp1 = fecha_temp1.AddHours(DT1.Hour)
                    fecha_temp1 = fecha_temp1.AddMinutes(DT1.Minute)
                    fecha_temp1 = fecha_temp1.AddSeconds(DT1.Second)
                End If
                Next
            End If
        Next
        ' The Date is returned through Visual Basic's Date-to-String conversion. While fecha_temp1
        ' stays on its default date, the text is only a time in the current culture's long time
        ' format. Example: two days of 8 hours give a 16:00:00 time. From 24 hours on, the date
        ' has moved forward, and the text also shows a date part.
        Return fecha_temp1
    End Function

End Class
