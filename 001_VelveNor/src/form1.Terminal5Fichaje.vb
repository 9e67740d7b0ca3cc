' Handles one step for the user whose id is x at terminal 5, choosing the action from the shared
' menu state num_menu_term_5. The action is one of: start or finish an incident, store an
' automatic incident that is already finished, store a clock-in or clock-out with its lateness or
' earliness, or decide on access at a door. The incident and access branches move num_menu_term_5
' to a new value that the next call reads. For example, the "Finalizar?" prompt set by one call is
' answered by the "0,0,2,1" branch of the next, using the incident id kept in idi_ult_inci_term5.
' The day's times come either from CALENDARIO and TRAMO_HORARIO or from a weekly horarios row,
' chosen by My.Settings.Usar_calendario. Results reach the user through the status bar, the tray
' balloon and the terminal display.
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.IO.Ports
Imports System.Net.Sockets
Imports KimLib01
Imports System.DirectoryServices


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one step for user x; nothing is returned, and every result lands in form fields, the
    ''' database and the display. It reads but never sets inci_term5, nom_usu_term5, puerta5, the
    ''' per-zone siaccz and haccz fields and the day and month limits, so those must hold this
    ''' user's values before the call. The flags b5enprocesoa, b5enprocesoa2, b5enproceso2 and
    ''' b5enprocesoa3 are shared with the callers. On every normal exit b5enprocesoa3 ends True,
    ''' except when access is granted.
    ''' </summary>
    Private Sub anotar_fichaje5(ByVal x As Integer)
        ' Set before the state check, so that the "Comprobando" case, the early returns after a
        ' failed read and every non-access branch all leave it True without setting it again.
        b5enprocesoa3 = True
        ' While tipo5 is "Comprobando" nothing else happens: no query runs, no row is written and
        ' num_menu_term_5 keeps its value.
        If tipo5 = "Comprobando" Then
        Else

            Dim estadoFichaje As String
            Dim diasemana As String


            ' Date and time are taken once, so every row this call writes carries the same fecha
            ' and hora even if the queries take a moment. The status and balloon texts call Now()
            ' again for their own timestamp. fecha is in year/month/day order with slashes, as its
            ' format string gives.
            Dim fecha As String = Format(Now.Date, "yyyy/MM/dd")
            ' The time-of-day text converted back to Date keeps only the time, with the default
            ' date part. This lets hora be compared directly with the schedule times he1, hs1, he2
            ' and hs2 further down, and it is written into the SQL as text.
            Dim hora As Date = Now.TimeOfDay.ToString

            ' Closing first means Open is never called on a connection that is already open, which
            ' an ADO.NET connection rejects. The same close-then-open pair comes before most reads
            ' below, because most steps close dbCon when they finish.
            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If
            dbCon.Open()


            ' Manual incident: the user has picked the incident code in inci_term5. One call
            ' either asks to finish a different open incident, finishes the open one when its code
            ' matches, or starts a new incident when none is open.
            If num_menu_term_5 = "0,0,2" Then
                Dim dbReader5 As IDataReader
                Dim cmd5 As MySqlCommand

                cmd5 = New MySqlCommand
                cmd5.Connection = dbCon
                ' The user's open incidents are read, and the loop keeps the last row the reader
                ' returns, the newest by id. With no rows, the three fields stay "" and a new
                ' incident is started.
                cmd5.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                cmd5.CommandType = CommandType.Text
                Try
                    ' If the read fails, the exception text goes to insertar_notificacion and the
                    ' method returns. Nothing has been written at that point and num_menu_term_5
                    ' is unchanged, so the same step runs again on the next call.
                    dbReader5 = cmd5.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' Cleared before reading so that values left by an earlier call, possibly for
                ' another user, cannot make this user look as if an incident were still open.
                idi_ult_inci_term5 = ""
                inci_act_term5 = ""
                estadoinc5 = ""
                ' The empty Catch skips a row whose fields cannot be assigned. Fields are set in
                ' order, so a failure on incidencia leaves id already taken from that row, while
                ' estadoinc5 keeps whatever the previous row gave.
                While dbReader5.Read
                    Try
                        idi_ult_inci_term5 = dbReader5("id")
                        inci_act_term5 = dbReader5("incidencia")
                        estadoinc5 = dbReader5("estado")
                    Catch ex As Exception
                    End Try
                End While
                ' The reader is closed before the update or insert below, because those commands
                ' run on the same dbCon.
                dbReader5.Close()
                dbReader5 = Nothing


                ' Only the last row read decides. Example: open incidents with codes 7 and 9, the
                ' newest being 9. If the user picked 9, the Else path finishes incident 9. If the
                ' user picked 7, the terminal asks whether to finish 9, and nothing is started for
                ' 7 in this call.
                If estadoinc5 = "Iniciada" Then
                    If inci_act_term5 <> inci_term5 Then
                        Dim linea1 As String
                        Dim linea2 As String
                        Dim byData1 As Byte
                        Dim cons As String

                        cons = "Incidencia N. " & inci_act_term5
                        linea1 = StringLen20(cons)
                        cons = "Iniciada, Finalizar?"

                        linea2 = StringLen20(cons)
                        ' Each line passes through StringLen20, and the two are joined into one
                        ' string sent in a single WriteDisplay call, so the number and code appear
                        ' above the question.
                        byData1 = KBIOMAXctl5.WriteDisplay((linea1 + linea2))

                        ' "0,0,2,1" means the question is on screen. The next call in that state
                        ' finishes the incident whose id this read stored in idi_ult_inci_term5,
                        ' whatever code the user had picked.
                        num_menu_term_5 = "0,0,2,1"
                    Else

                        Dim cmd32 As MySqlCommand
                        cmd32 = New MySqlCommand
                        ' Finishes the open incident that has the picked code. Only hora_final and
                        ' estado change, so fecha and hora_inicio keep the values from when the
                        ' incident started, even if that was on an earlier day.
                        cmd32.CommandText = "update incidencias set hora_final= '" & hora & "', estado = 'Finalizada' Where ID = @id"
                        cmd32.Parameters.AddWithValue("@id", idi_ult_inci_term5)
                        cmd32.CommandType = CommandType.Text
                        cmd32.Connection = dbCon
                        cmd32.ExecuteNonQuery()

                        ' estinciden_term5 is the word both texts show: "Fin" when an incident is
                        ' finished, "Inicio" when one starts, and the minutes text for an
                        ' automatic one. The line reads "Ultima incidencia Nº", the code,
                        ' "Estado", that word, the user name and the current time.
                        estinciden_term5 = "Fin"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                        ' A no_globos setting of "1" suppresses only the balloon popup. The status
                        ' bar and the balloon's title and text are still updated.
                        If My.Settings.no_globos <> "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        ' "0,0,2,1,1" marks the incident step as done. No branch here tests for
                        ' it, so a further call while the state is still "0,0,2,1,1" runs the
                        ' clock branch below.
                        num_menu_term_5 = "0,0,2,1,1"

                    End If
                Else
                    Dim cmd3 As MySqlCommand
                    cmd3 = New MySqlCommand
                    ' No open incident: a new row is started with hora_inicio set to hora and no
                    ' hora_final yet. The user name and incident code go in as parameters, with
                    ' Nothing turned into an empty string, while the id, date and time are placed
                    ' in the text.
                    cmd3.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values('" & x & "',@usuario,'" & fecha & "','" & hora & "',@incidencia,'Iniciada')"
                    cmd3.Parameters.AddWithValue("@usuario", If(nom_usu_term5, ""))
                    cmd3.Parameters.AddWithValue("@incidencia", If(inci_term5, ""))
                    cmd3.CommandType = CommandType.Text
                    cmd3.Connection = dbCon
                    cmd3.ExecuteNonQuery()
                    estinciden_term5 = "Inicio"

                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    num_menu_term_5 = "0,0,2,1,1"
                End If

            ElseIf num_menu_term_5 = "0,0,2,1" Then

                ' Answer to the "Finalizar?" question: the row with the id kept from the earlier
                ' "0,0,2" call is finished with hora as its end time. The open incidents are not
                ' read again here, so this step depends on idi_ult_inci_term5 still holding that
                ' id.
                Dim cmd2 As MySqlCommand
                cmd2 = New MySqlCommand
                cmd2.CommandText = "update incidencias set hora_final= '" & hora & "', estado = 'Finalizada' Where ID = @id"
                cmd2.Parameters.AddWithValue("@id", idi_ult_inci_term5)
                cmd2.CommandType = CommandType.Text
                cmd2.Connection = dbCon
                cmd2.ExecuteNonQuery()

                estinciden_term5 = "Fin"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_5 = "0,0,2,1,1"

                ' This branch alone calls ShowWelcome5 with the user name, after the state has
                ' been moved to done.
                ShowWelcome5(nom_usu_term5)


            ElseIf num_menu_term_5 = "0,0b,2" Then

                ' Automatic incident: it is stored already finished, with the end time set to now
                ' plus the configured minutes. Example: a punch at 09:00 with 30 minutes gives an
                ' end time of 09:30. hor_f2 keeps its date: hora_final gets only its time, like
                ' hora, while List_inc_temp gets both.
                tiemp_inci_term5 = sacar_tiempo_inci_temp(inci_term5)
                dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                Dim hor_f As DateTime
                hor_f = Now()
                Dim hor_f2 As DateTime
                ' hor_f2 is a full date and time, so an end time past midnight rolls to the next
                ' day. Example: 23:50 plus 30 minutes gives 00:20 of the next day in
                ' List_inc_temp, while hora_final receives only 00:20.
                hor_f2 = hor_f.AddMinutes(tiemp_inci_term5)


                Dim cmd2 As MySqlCommand
                cmd2 = New MySqlCommand
                cmd2.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values('" & x & "',@usuario,'" & fecha & "','" & hora & "','" & CDate(hor_f2.TimeOfDay.ToString) & "',@incidencia,'Finalizada')"
                cmd2.Parameters.AddWithValue("@usuario", If(nom_usu_term5, ""))
                ' The incidencias row stores the code with an "A" prefix, so code 5 is stored as
                ' "A5". The List_inc_temp row below gets the plain code, and anything reading both
                ' tables has to allow for that difference.
                cmd2.Parameters.AddWithValue("@incidencia", "A" & inci_term5)
                cmd2.CommandType = CommandType.Text
                cmd2.Connection = dbCon
                cmd2.ExecuteNonQuery()

                cmd2 = New MySqlCommand
                ' One List_inc_temp row is written for each automatic incident, with the plain
                ' code, the user name and the date and time at which the incident ends.
                cmd2.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@incidencia,@usuario,'" & hor_f2 & "')"
                cmd2.Parameters.AddWithValue("@incidencia", If(inci_term5, ""))
                cmd2.Parameters.AddWithValue("@usuario", If(nom_usu_term5, ""))
                cmd2.CommandType = CommandType.Text
                cmd2.Connection = dbCon
                cmd2.ExecuteNonQuery()

                ' With 30 minutes configured, the state word reads "Incidencia Automatica 30 min"
                ' in both the status bar and the balloon.
                estinciden_term5 = "Incidencia Automatica " & tiemp_inci_term5 & " min"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term5 & " Estado " & estinciden_term5 & " " & nom_usu_term5 & " a las " & Now().ToString
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' The automatic incident has its own done-state, "0,0b,2,1,1", separate from the
                ' "0,0,2,1,1" of manual incidents. Like that one, it leads a further call into the
                ' clock branch.
                num_menu_term_5 = "0,0b,2,1,1"

            ElseIf num_menu_term_5 <> "0,1,2" AndAlso num_menu_term_5 <> "0,1,2,2,si" Then

                ' Clock branch, taken for any state other than the incident states above and the
                ' two access states "0,1,2" and "0,1,2,2,si". It refuses to clock while an
                ' incident is open, flips the user's in/out flag, works out the day's times and
                ' stores retraso and anticipo in a new fichajes row.
                If Not (dbCon Is Nothing) Then
                    dbCon.Close()
                End If
                dbCon.Open()

                Dim dbReader As IDataReader
                Dim cmd As MySqlCommand


                cmd = New MySqlCommand
                cmd.Connection = dbCon
                cmd.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                cmd.CommandType = CommandType.Text

                Try
                    dbReader = cmd.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' Any value other than "Iniciada" means no incident is open, so presetting
                ' "Finalizada" works the same as "" does in the incident branch.
                ' idi_ult_inci_term5 and inci_act_term5 are not cleared here, but they are only
                ' used when a row was read.
                estadoinc5 = "Finalizada"
                While dbReader.Read
                    Try
                        idi_ult_inci_term5 = dbReader("id")
                        inci_act_term5 = dbReader("incidencia")
                        estadoinc5 = dbReader("estado")
                    Catch ex As Exception
                    End Try
                End While
                ' dbCon is closed as soon as the reader ends, and every later step reopens it
                ' before its own read.
                dbReader.Close()
                dbReader = Nothing
                dbCon.Close()

                ' An open incident blocks clocking. The same question as in the incident branch is
                ' shown, the state moves to "0,0,2,1" so the next call can finish the incident,
                ' and seg_fich5 becomes "1". The method then returns without writing a fichajes
                ' row and leaves the df flag unchanged.
                If estadoinc5 = "Iniciada" Then

                    Dim linea1 As String
                    Dim linea2 As String
                    Dim BYDATA4 As Byte
                    Dim cons As String

                    cons = "Incidencia N. " & inci_act_term5
                    linea1 = StringLen20(cons)
                    cons = "Iniciada, Finalizar?"
                    linea2 = StringLen20(cons)
                    BYDATA4 = KBIOMAXctl5.WriteDisplay((linea1 + linea2))
                    num_menu_term_5 = "0,0,2,1"
                    seg_fich5 = "1"
                    Exit Sub
                End If

                If Not (dbCon Is Nothing) Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim df As String
                Dim dbReader2 As IDataReader
                Dim cmd2 As MySqlCommand
                Dim cmd22 As MySqlCommand
                Dim cmd23 As MySqlCommand


                cmd2 = New MySqlCommand
                cmd2.Connection = dbCon
                ' The user row supplies the schedule code (horario) used as CODIGO_CALENDARIO or
                ' as the horarios id, and the in/out flag df. nhorariora_usu_term5 is a form
                ' field, so if no row is read it keeps the code from an earlier call.
                cmd2.CommandText = "SELECT * FROM usuarios where id = " & x
                cmd2.CommandType = CommandType.Text

                Try
                    dbReader2 = cmd2.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                While dbReader2.Read
                    nhorariora_usu_term5 = dbReader2("horario")
                    If Not (dbCon2 Is Nothing) Then
                        dbCon2.Close()
                    End If
                    ' The updates go through dbCon2 because dbReader2 is still open on dbCon, and
                    ' a MySQL connection cannot run another command while one of its readers is
                    ' open. dbCon2 is closed again at the end of each pass.
                    dbCon2.Open()


                    ' df flips on each punch. "d" means this punch is an exit, so it is recorded
                    ' as Salida and the flag is set to "f"; "f" records an Entrada and sets "d".
                    ' Both checks read the local df, which neither changes, so one punch flips the
                    ' flag only once. Any other value records neither, leaving estadoFichaje empty
                    ' and Estado5 as it was.
                    df = dbReader2("df")
                    If df = "d" Then
                        estadoFichaje = "Salida"

                        cmd22 = New MySqlCommand
                        cmd22.CommandText = "update usuarios set DF= 'f' Where ID = '" & x & "'"
                        cmd22.CommandType = CommandType.Text
                        cmd22.Connection = dbCon2
                        cmd22.ExecuteNonQuery()

                        Estado5 = "Salida"

                    Else
                    End If

                    If df = "f" Then
                        estadoFichaje = "Entrada"
                        cmd23 = New MySqlCommand
                        cmd23.CommandText = "update usuarios set DF= 'd' Where ID = '" & x & "'"
                        cmd23.CommandType = CommandType.Text
                        cmd23.Connection = dbCon2
                        cmd23.ExecuteNonQuery()
                        Estado5 = "Entrada"
                    Else
                    End If
                    dbCon2.Close()
                End While
                dbReader2.Close()
                dbReader2 = Nothing
                dbCon.Close()

                Dim fechraw As Date
                fechraw = Now.Date
                ' Weekday with FirstDayOfWeek.Monday returns 1 for Monday to 7 for Sunday. Case 0
                ' is never reached on this path.
                Dim dia As String = Weekday(fechraw, FirstDayOfWeek.Monday)

                ' he1/hs1 and he2/hs2 bound the two periods that the entry and exit comparisons
                ' use, and laborable is read alongside them. All of them stay Nothing when no
                ' schedule row is read.
                Dim he1 As String
                Dim hs1 As String
                Dim he2 As String
                Dim hs2 As String
                Dim laborable As String

                ' With the calendar setting on, the user's code selects the month's CALENDARIO
                ' row, whose cell for today gives a TRAMO_HORARIO id. Otherwise the same code is
                ' the id of a horarios row with columns for each weekday.
                If My.Settings.Usar_calendario = True Then
                    Dim mesnum As String
                    Dim mes As String
                    Dim day As String
                    ' Both come from Integer properties, so day is the day number as text without
                    ' a leading zero, for example "5" rather than "05".
                    mesnum = Now().Month
                    day = Now().Day

                    ' CALENDARIO rows are keyed by the month name in capitals, so month 3 becomes
                    ' "MARZO". Month is always 1 to 12, so one case always matches.
                    Select Case mesnum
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

                    If Not (dbCon Is Nothing) Then
                        dbCon.Close()
                    End If
                    dbCon.Open()


                    Dim dbReader22 As IDataReader
                    Dim cmd222 As MySqlCommand


                    cmd222 = New MySqlCommand
                    cmd222.Connection = dbCon
                    ' The month name is placed in the text and the schedule code goes in as
                    ' @codigo, so one call reads the row or rows for that code and month.
                    cmd222.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = '" & mes & "');"
                    cmd222.Parameters.AddWithValue("@codigo", nhorariora_usu_term5)
                    cmd222.CommandType = CommandType.Text

                    dbReader22 = cmd222.ExecuteReader
                    ' Each row holds six weeks of seven day cells (L, M, X, J, V, S, D with suffix
                    ' 1 to 6) containing day-of-month numbers, and next to each an "n" cell with
                    ' that day's slot code. For today, say the 15th, the first cell equal to "15"
                    ' supplies the code. A later row that also matches overrides it, and a row
                    ' with no match leaves diasemana unchanged.
                    While dbReader22.Read
                        If dbReader22("L___1") = day Then
                            diasemana = dbReader22("Ln___1")
                        ElseIf dbReader22("M___1") = day Then
                            diasemana = dbReader22("Mn___1")
                        ElseIf dbReader22("X___1") = day Then
                            diasemana = dbReader22("Xn___1")
                        ElseIf dbReader22("J___1") = day Then
                            diasemana = dbReader22("Jn___1")
                        ElseIf dbReader22("V___1") = day Then
                            diasemana = dbReader22("Vn___1")
                        ElseIf dbReader22("S___1") = day Then
                            diasemana = dbReader22("Sn___1")
                        ElseIf dbReader22("D___1") = day Then
                            diasemana = dbReader22("Dn___1")
                        ElseIf dbReader22("L___2") = day Then
                            diasemana = dbReader22("Ln___2")
                        ElseIf dbReader22("M___2") = day Then
                            diasemana = dbReader22("Mn___2")
                        ElseIf dbReader22("X___2") = day Then
                            diasemana = dbReader22("Xn___2")
                        ElseIf dbReader22("J___2") = day Then
                            diasemana = dbReader22("Jn___2")
                        ElseIf dbReader22("V___2") = day Then
                            diasemana = dbReader22("Vn___2")
                        ElseIf dbReader22("S___2") = day Then
                            diasemana = dbReader22("Sn___2")
                        ElseIf dbReader22("D___2") = day Then
                            diasemana = dbReader22("Dn___2")
                        ElseIf dbReader22("L___3") = day Then
                            diasemana = dbReader22("Ln___3")
                        ElseIf dbReader22("M___3") = day Then
                            diasemana = dbReader22("Mn___3")
                        ElseIf dbReader22("X___3") = day Then
                            diasemana = dbReader22("Xn___3")
                        ElseIf dbReader22("J___3") = day Then
                            diasemana = dbReader22("Jn___3")
                        ElseIf dbReader22("V___3") = day Then
                            diasemana = dbReader22("Vn___3")
                        ElseIf dbReader22("S___3") = day Then
                            diasemana = dbReader22("Sn___3")
                        ElseIf dbReader22("D___3") = day Then
                            diasemana = dbReader22("Dn___3")
                        ElseIf dbReader22("L___4") = day Then
                            diasemana = dbReader22("Ln___4")
                        ElseIf dbReader22("M___4") = day Then
                            diasemana = dbReader22("Mn___4")
                        ElseIf dbReader22("X___4") = day Then
                            diasemana = dbReader22("Xn___4")
                        ElseIf dbReader22("J___4") = day Then
                            diasemana = dbReader22("Jn___4")
                        ElseIf dbReader22("V___4") = day Then
                            diasemana = dbReader22("Vn___4")
                        ElseIf dbReader22("S___4") = day Then
                            diasemana = dbReader22("Sn___4")
                        ElseIf dbReader22("D___4") = day Then
                            diasemana = dbReader22("Dn___4")
                        ElseIf dbReader22("L___5") = day Then
                            diasemana = dbReader22("Ln___5")
                        ElseIf dbReader22("M___5") = day Then
                            diasemana = dbReader22("Mn___5")
                        ElseIf dbReader22("X___5") = day Then
                            diasemana = dbReader22("Xn___5")
                        ElseIf dbReader22("J___5") = day Then
                            diasemana = dbReader22("Jn___5")
                        ElseIf dbReader22("V___5") = day Then
                            diasemana = dbReader22("Vn___5")
                        ElseIf dbReader22("S___5") = day Then
                            diasemana = dbReader22("Sn___5")
                        ElseIf dbReader22("D___5") = day Then
                            diasemana = dbReader22("Dn___5")
                        ElseIf dbReader22("L___6") = day Then
                            diasemana = dbReader22("Ln___6")
                        ElseIf dbReader22("M___6") = day Then
                            diasemana = dbReader22("Mn___6")
                        ElseIf dbReader22("X___6") = day Then
                            diasemana = dbReader22("Xn___6")
                        ElseIf dbReader22("J___6") = day Then
                            diasemana = dbReader22("Jn___6")
                        ElseIf dbReader22("V___6") = day Then
                            diasemana = dbReader22("Vn___6")
                        ElseIf dbReader22("S___6") = day Then
                            diasemana = dbReader22("Sn___6")
                        ElseIf dbReader22("D___6") = day Then
                            diasemana = dbReader22("Dn___6")
                        End If
                    End While
                    ' Closed right after the scan, so the TRAMO_HORARIO read below starts from a
                    ' freshly opened dbCon.
                    dbReader22.Close()
                    dbReader22 = Nothing
                    dbCon.Close()
                    ' Only the second character of the calendar code is used, and the first is
                    ' ignored. A digit passes through unchanged and the letters a to r become 10
                    ' to 27. The result plus one is the TRAMO_HORARIO ID. For example, code "x5"
                    ' gives "5" and ID 6, code "xc" gives "12" and ID 13, and the full range is
                    ' IDs 1 to 28. With no cell for today there is no slot, and no lateness is
                    ' stored.
                    diasemana = Trim(Mid(diasemana, 2, 1))
                    Select Case diasemana
                        Case "a"
                            diasemana = "10"
                        Case "b"
                            diasemana = "11"
                        Case "c"
                            diasemana = "12"
                        Case "d"
                            diasemana = "13"
                        Case "e"
                            diasemana = "14"
                        Case "f"
                            diasemana = "15"
                        Case "g"
                            diasemana = "16"
                        Case "h"
                            diasemana = "17"
                        Case "i"
                            diasemana = "18"
                        Case "j"
                            diasemana = "19"
                        Case "k"
                            diasemana = "20"
                        Case "l"
                            diasemana = "21"
                        Case "m"
                            diasemana = "22"
                        Case "n"
                            diasemana = "23"
                        Case "o"
                            diasemana = "24"
                        Case "p"
                            diasemana = "25"
                        Case "q"
                            diasemana = "26"
                        Case "r"
                            diasemana = "27"
                    End Select
                    If diasemana <> "" Then diasemana = Int(diasemana) + 1
                    If Not (dbCon Is Nothing) Then
                        dbCon.Close()
                    End If
                    dbCon.Open()


                    Dim dbReader222 As IDataReader
                    Dim cmd2222 As MySqlCommand


                    cmd2222 = New MySqlCommand
                    cmd2222.Connection = dbCon
                    cmd2222.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & diasemana & "';"
                    cmd2222.CommandType = CommandType.Text

                    dbReader222 = cmd2222.ExecuteReader


                    ' The slot's times are read as text together with lABORABLE. On this path
                    ' laborable is read but not used, because only the access branch checks it.
                    While dbReader222.Read
                        he1 = dbReader222("he1")
                        hs1 = dbReader222("hs1")
                        he2 = dbReader222("he2")
                        hs2 = dbReader222("hs2")
                        laborable = dbReader222("lABORABLE")

                    End While
                    dbReader222.Close()
                    dbReader222 = Nothing
                    dbCon.Close()
                Else

                    ' Weekly schedule: one horarios row per code, with five columns per weekday
                    ' whose first letter is l, m, x, j, v, s or d, for example lhe1 to lhs2 and ll
                    ' for Monday.
                    If Not (dbCon Is Nothing) Then
                        dbCon.Close()
                    End If
                    dbCon.Open()


                    Dim dbReader10 As IDataReader
                    Dim cmd10 As MySqlCommand


                    cmd10 = New MySqlCommand
                    cmd10.Connection = dbCon
                    cmd10.CommandText = "SELECT * FROM horarios where id = @id"
                    cmd10.Parameters.AddWithValue("@id", nhorariora_usu_term5)
                    cmd10.CommandType = CommandType.Text
                    dbReader10 = cmd10.ExecuteReader

                    While dbReader10.Read
                        ' dia runs from 1 for Monday to 7 for Sunday. A Wednesday gives 3 and
                        ' takes the x columns, and Sunday gives 7 and the d columns.
                        Select Case (dia)
                            Case 1
                                he1 = dbReader10("lhe1")
                                hs1 = dbReader10("lhs1")
                                he2 = dbReader10("lhe2")
                                hs2 = dbReader10("lhs2")
                                laborable = dbReader10("ll")
                            Case 2
                                he1 = dbReader10("mhe1")
                                hs1 = dbReader10("mhs1")
                                he2 = dbReader10("mhe2")
                                hs2 = dbReader10("mhs2")
                                laborable = dbReader10("ml")
                            Case 3
                                he1 = dbReader10("xhe1")
                                hs1 = dbReader10("xhs1")
                                he2 = dbReader10("xhe2")
                                hs2 = dbReader10("xhs2")
                                laborable = dbReader10("xl")
                            Case 4
                                he1 = dbReader10("jhe1")
                                hs1 = dbReader10("jhs1")
                                he2 = dbReader10("jhe2")
                                hs2 = dbReader10("jhs2")
                                laborable = dbReader10("jl")
                            Case 5
                                he1 = dbReader10("vhe1")
                                hs1 = dbReader10("vhs1")
                                he2 = dbReader10("vhe2")
                                hs2 = dbReader10("vhs2")
                                laborable = dbReader10("vl")
                            Case 6
                                he1 = dbReader10("she1")
                                hs1 = dbReader10("shs1")
                                he2 = dbReader10("she2")
                                hs2 = dbReader10("shs2")
                                laborable = dbReader10("sl")
                            Case 7
                                he1 = dbReader10("dhe1")
                                hs1 = dbReader10("dhs1")
                                he2 = dbReader10("dhe2")
                                hs2 = dbReader10("dhs2")
                                laborable = dbReader10("dl")
                            Case 0
                                he1 = dbReader10("dhe1")
                                hs1 = dbReader10("dhs1")
                                he2 = dbReader10("dhe2")
                                hs2 = dbReader10("dhs2")
                                laborable = dbReader10("dl")
                        End Select
                    End While
                    dbReader10.Close()
                    dbReader10 = Nothing
                    dbCon.Close()

                End If

                ' These defaults are stored whenever no adjustment applies, for example an entry
                ' at or after hs2. tiempo_fichaje_term5 starts as the current time and becomes a
                ' "Llega" or "Sale" text only when mostrar_llt_sp is "1".
                retraso = "00:00"
                anticipo = "00:00"
                tiempo_fichaje_term5 = Now().ToString
                ' With no schedule row hs1 is Nothing, so the Select gets "" and neither case
                ' runs, and the punch is stored with retraso and anticipo at "00:00". Estado5
                ' chooses between the entry and exit rules.
                Select Case If(hs1 Is Nothing, "", Estado5)
                    Case "Entrada"
                        ' Entry in the first period, measured against he1. Example with he1 08:00
                        ' and hs1 14:00: at 08:10, retraso comes from sTiempo(08:00, 08:10) and
                        ' anticipo is zero; at 07:50, anticipo comes from sTiempo(07:50, 08:00).
                        ' Every sTiempo call here passes the earlier time first.
                        If hora < hs1 Then
                            If hora > he1 Then
                                Dim he11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                he11 = he1
                                tiempo1 = sTiempo(he11, hora)
                                retraso = tiempo1
                                he1o = "00:00"
                                anticipo = he1o
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Llega Tarde " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            Else
                                Dim he11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                he11 = he1
                                tiempo1 = sTiempo(hora, he11)
                                retraso = "00:00"
                                anticipo = tiempo1
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Llega Pronto " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            End If
                        ElseIf hora < hs2 Then
                            ' Entry at or after hs1 but before hs2 is measured against he2 in the
                            ' same way. With he2 16:00 and hs2 20:00, a punch at 16:20 gives
                            ' retraso from sTiempo(16:00, 16:20), and one at 15:40 gives anticipo
                            ' from sTiempo(15:40, 16:00).
                            If hora > he2 Then
                                Dim he11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                he11 = he2
                                tiempo1 = sTiempo(he11, hora)
                                retraso = tiempo1
                                he1o = "00:00"
                                anticipo = he1o
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Llega Tarde " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            Else
                                Dim he11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                he11 = he2
                                tiempo1 = sTiempo(hora, he11)
                                retraso = "00:00"
                                anticipo = tiempo1
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Llega Pronto " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            End If
                        Else
                        End If
                    Case "Salida"
                        ' Exit before he2 is measured against hs1. Before hs1 it is an early leave
                        ' stored in retraso: hs1 14:00 and a punch at 13:45 give sTiempo(13:45,
                        ' 14:00). From hs1 up to he2 it is a late leave stored in anticipo. So on
                        ' exits retraso holds time left early and anticipo holds time stayed late.
                        If hora < he2 Then
                            If hora < hs1 Then
                                Dim hs11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                hs11 = hs1
                                tiempo1 = sTiempo(hora, hs11)
                                retraso = tiempo1
                                he1o = "00:00"
                                anticipo = he1o
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Sale Pronto " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            Else
                                Dim he11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                he11 = hs1
                                tiempo1 = sTiempo(he11, hora)
                                retraso = "00:00"
                                anticipo = tiempo1
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Sale Tarde " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            End If
                        ElseIf hora > he2 Then
                            ' Exit after he2 is measured against hs2 in the same way, with hs2
                            ' 20:00 and a punch at 19:30 giving retraso from sTiempo(19:30,
                            ' 20:00). A punch exactly at he2 passes neither test and keeps both
                            ' values at "00:00".
                            If hora < hs2 Then
                                Dim hs21 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                hs21 = hs2
                                tiempo1 = sTiempo(hora, hs21)
                                retraso = tiempo1
                                he1o = "00:00"
                                anticipo = he1o
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Sale Pronto " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If
                            Else
                                Dim he11 As Date
                                Dim he1o As Date
                                Dim tiempo1 As Date
                                he11 = hs2
                                tiempo1 = sTiempo(he11, hora)
                                retraso = "00:00"
                                anticipo = tiempo1
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term5 = "Sale Tarde " & tiempo1
                                Else
                                    tiempo_fichaje_term5 = Now().ToString
                                End If

                            End If
                        Else
                        End If
                End Select

                If Not (dbCon Is Nothing) Then
                    dbCon.Close()
                End If
                dbCon.Open()


                Dim cmd4 As MySqlCommand
                cmd4 = New MySqlCommand

                ' Writes the punch: ES is Entrada or Salida from the df flag, retraso and anticipo
                ' are the values worked out above, and the user name comes from textcompro2.Text
                ' rather than nom_usu_term5.
                cmd4.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values('" & x & "',@usuario,'" & fecha & "','" & hora & "','" & retraso & "','" & anticipo & "','" & estadoFichaje & "')"
                cmd4.Parameters.AddWithValue("@usuario", textcompro2.Text)
                cmd4.CommandType = CommandType.Text
                cmd4.Connection = dbCon

                cmd4.ExecuteNonQuery()
                dbCon.Close()

                ' The status bar and balloon report Estado5 with the name from textcompro2.Text
                ' and the current time.
                ToolStripStatusLabel1.Text = "Ultimo registro " & Estado5 & " " & textcompro2.Text & " a las " & Now().ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado5 & " " & textcompro2.Text & " a las " & Now().ToString

                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' After a stored punch the two in-progress flags are cleared and b5enprocesoa3
                ' stays True. num_menu_term_5 is left as it was.
                b5enproceso2 = False
                b5enprocesoa2 = False
                b5enprocesoa3 = True
                Exit Sub
            Else
                ' Access branch, reached only in states "0,1,2" and "0,1,2,2,si". The state starts
                ' as "0,1,2,no", and access is granted only if it is "0,1,2,si" after the zone,
                ' daily limit, monthly limit, working-day, time-slot and optional password checks.
                ' Every refusal sets b5enprocesoa False and b5enprocesoa3 True.
                num_menu_term_5 = "0,1,2,no"
                b5enprocesoa3 = False
                Dim scz5 As Integer
                scz5 = puerta5
                ' puerta5 picks one of 15 zones. For zone n, a siacczn of 1 allows it and hacczn
                ' gives the schedule code kept in acchorario5 for the lookups below. A door number
                ' outside 1 to 15 matches no case and leaves acchorario5 as an earlier call set
                ' it.
                Select Case scz5

                    Case "1"
                        If siaccz1 = 1 Then
                            acchorario5 = haccz1
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "2"
                        If siaccz2 = 1 Then
                            acchorario5 = haccz2
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "3"
                        If siaccz3 = 1 Then
                            acchorario5 = haccz3
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "4"
                        If siaccz4 = 1 Then
                            acchorario5 = haccz4
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "5"
                        If siaccz5 = 1 Then
                            acchorario5 = haccz5
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "6"
                        If siaccz6 = 1 Then
                            acchorario5 = haccz6
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "7"
                        If siaccz7 = 1 Then
                            acchorario5 = haccz7
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "8"
                        If siaccz8 = 1 Then
                            acchorario5 = haccz8
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "9"
                        If siaccz9 = 1 Then
                            acchorario5 = haccz9
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "10"
                        If siaccz10 = 1 Then
                            acchorario5 = haccz10
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "11"
                        If siaccz11 = 1 Then
                            acchorario5 = haccz11
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "12"
                        If siaccz12 = 1 Then
                            acchorario5 = haccz12
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "13"
                        If siaccz13 = 1 Then
                            acchorario5 = haccz13
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "14"
                        If siaccz14 = 1 Then
                            acchorario5 = haccz14
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "15"
                        If siaccz15 = 1 Then
                            acchorario5 = haccz15
                        Else
                            b5enprocesoa = False
                            b5enprocesoa3 = True
                            Exit Sub
                        End If
                End Select

                Dim npases As Integer = 0

                ' Daily limit: a max_acc_dia_5 of 0 or less means no limit. With a limit of 3,
                ' access is refused once buscar_numero_pases_dia returns 3 or more for this user
                ' and today's fecha.
                npases = buscar_numero_pases_dia(x, fecha, "")

                If max_acc_dia_5 > 0 Then
                    If npases >= Int(max_acc_dia_5) Then
                        b5enprocesoa = False
                        b5enprocesoa3 = True
                        Exit Sub
                    End If
                End If

                Dim npasesmes As Integer

                ' The monthly limit works the same way, using buscar_numero_pases_mes and
                ' max_acc_mes_5, and 0 again means no limit.
                npasesmes = buscar_numero_pases_mes(x)

                If max_acc_mes_5 > 0 Then
                    If npasesmes >= Int(max_acc_mes_5) Then
                        b5enprocesoa = False
                        b5enprocesoa3 = True
                        Exit Sub
                    End If
                End If

                Dim fechraw As Date
                fechraw = Now()
                ' DayOfWeek counts Sunday as 0 up to Saturday as 6, unlike the Monday-based
                ' Weekday on the clock path. On the weekly path, Case 0 therefore takes the Sunday
                ' columns and Case 7 is not reached. On the calendar path this value is replaced
                ' by the calendar cell's code.
                diasemana = fechraw.DayOfWeek

                Dim he1 As String
                Dim hs1 As String
                Dim he2 As String
                Dim hs2 As String
                Dim laborable As String

                If My.Settings.Usar_calendario = True Then
                    Dim mesnum As String
                    Dim mes As String
                    Dim day As String
                    mesnum = Now().Month
                    day = Now().Day

                    Select Case mesnum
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

                    If Not (dbCon Is Nothing) Then
                        dbCon.Close()
                    End If
                    dbCon.Open()


                    Dim dbReader As IDataReader
                    Dim cmd As MySqlCommand


                    cmd = New MySqlCommand
                    cmd.Connection = dbCon
                    cmd.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = '" & mes & "');"
                    ' Same calendar lookup as in the clock branch, but keyed by the zone's
                    ' schedule code acchorario5 instead of the user's own code.
                    cmd.Parameters.AddWithValue("@codigo", acchorario5)
                    cmd.CommandType = CommandType.Text

                    dbReader = cmd.ExecuteReader
                    While dbReader.Read
                        If dbReader("L___1") = day Then
                            diasemana = dbReader("Ln___1")
                        ElseIf dbReader("M___1") = day Then
                            diasemana = dbReader("Mn___1")
                        ElseIf dbReader("X___1") = day Then
                            diasemana = dbReader("Xn___1")
                        ElseIf dbReader("J___1") = day Then
                            diasemana = dbReader("Jn___1")
                        ElseIf dbReader("V___1") = day Then
                            diasemana = dbReader("Vn___1")
                        ElseIf dbReader("S___1") = day Then
                            diasemana = dbReader("Sn___1")
                        ElseIf dbReader("D___1") = day Then
                            diasemana = dbReader("Dn___1")
                        ElseIf dbReader("L___2") = day Then
                            diasemana = dbReader("Ln___2")
                        ElseIf dbReader("M___2") = day Then
                            diasemana = dbReader("Mn___2")
                        ElseIf dbReader("X___2") = day Then
                            diasemana = dbReader("Xn___2")
                        ElseIf dbReader("J___2") = day Then
                            diasemana = dbReader("Jn___2")
                        ElseIf dbReader("V___2") = day Then
                            diasemana = dbReader("Vn___2")
                        ElseIf dbReader("S___2") = day Then
                            diasemana = dbReader("Sn___2")
                        ElseIf dbReader("D___2") = day Then
                            diasemana = dbReader("Dn___2")
                        ElseIf dbReader("L___3") = day Then
                            diasemana = dbReader("Ln___3")
                        ElseIf dbReader("M___3") = day Then
                            diasemana = dbReader("Mn___3")
                        ElseIf dbReader("X___3") = day Then
                            diasemana = dbReader("Xn___3")
                        ElseIf dbReader("J___3") = day Then
                            diasemana = dbReader("Jn___3")
                        ElseIf dbReader("V___3") = day Then
                            diasemana = dbReader("Vn___3")
                        ElseIf dbReader("S___3") = day Then
                            diasemana = dbReader("Sn___3")
                        ElseIf dbReader("D___3") = day Then
                            diasemana = dbReader("Dn___3")
                        ElseIf dbReader("L___4") = day Then
                            diasemana = dbReader("Ln___4")
                        ElseIf dbReader("M___4") = day Then
                            diasemana = dbReader("Mn___4")
                        ElseIf dbReader("X___4") = day Then
                            diasemana = dbReader("Xn___4")
                        ElseIf dbReader("J___4") = day Then
                            diasemana = dbReader("Jn___4")
                        ElseIf dbReader("V___4") = day Then
                            diasemana = dbReader("Vn___4")
                        ElseIf dbReader("S___4") = day Then
                            diasemana = dbReader("Sn___4")
                        ElseIf dbReader("D___4") = day Then
                            diasemana = dbReader("Dn___4")
                        ElseIf dbReader("L___5") = day Then
                            diasemana = dbReader("Ln___5")
                        ElseIf dbReader("M___5") = day Then
                            diasemana = dbReader("Mn___5")
                        ElseIf dbReader("X___5") = day Then
                            diasemana = dbReader("Xn___5")
                        ElseIf dbReader("J___5") = day Then
                            diasemana = dbReader("Jn___5")
                        ElseIf dbReader("V___5") = day Then
                            diasemana = dbReader("Vn___5")
                        ElseIf dbReader("S___5") = day Then
                            diasemana = dbReader("Sn___5")
                        ElseIf dbReader("D___5") = day Then
                            diasemana = dbReader("Dn___5")
                        ElseIf dbReader("L___6") = day Then
                            diasemana = dbReader("Ln___6")
                        ElseIf dbReader("M___6") = day Then
                            diasemana = dbReader("Mn___6")
                        ElseIf dbReader("X___6") = day Then
                            diasemana = dbReader("Xn___6")
                        ElseIf dbReader("J___6") = day Then
                            diasemana = dbReader("Jn___6")
                        ElseIf dbReader("V___6") = day Then
                            diasemana = dbReader("Vn___6")
                        ElseIf dbReader("S___6") = day Then
                            diasemana = dbReader("Sn___6")
                        ElseIf dbReader("D___6") = day Then
                            diasemana = dbReader("Dn___6")
                        End If
                    End While
                    dbReader.Close()
                    dbReader = Nothing
                    dbCon.Close()
                    ' Same derivation as the clock-in path: the second character becomes 0 to 27,
                    ' and adding one gives TRAMO_HORARIO IDs 1 to 28. A second character "a" gives
                    ' ID 11. With no cell for today no row is read, and access is denied.
                    diasemana = Trim(Mid(diasemana, 2, 1))
                    Select Case diasemana
                        Case "a"
                            diasemana = "10"
                        Case "b"
                            diasemana = "11"
                        Case "c"
                            diasemana = "12"
                        Case "d"
                            diasemana = "13"
                        Case "e"
                            diasemana = "14"
                        Case "f"
                            diasemana = "15"
                        Case "g"
                            diasemana = "16"
                        Case "h"
                            diasemana = "17"
                        Case "i"
                            diasemana = "18"
                        Case "j"
                            diasemana = "19"
                        Case "k"
                            diasemana = "20"
                        Case "l"
                            diasemana = "21"
                        Case "m"
                            diasemana = "22"
                        Case "n"
                            diasemana = "23"
                        Case "o"
                            diasemana = "24"
                        Case "p"
                            diasemana = "25"
                        Case "q"
                            diasemana = "26"
                        Case "r"
                            diasemana = "27"
                    End Select
                    If diasemana <> "" Then diasemana = Int(diasemana) + 1
                    If Not (dbCon Is Nothing) Then
                        dbCon.Close()
                    End If
                    dbCon.Open()


                    Dim dbReader22 As IDataReader
                    Dim cmd22 As MySqlCommand


                    cmd22 = New MySqlCommand
                    cmd22.Connection = dbCon
                    cmd22.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & diasemana & "';"
                    cmd22.CommandType = CommandType.Text

                    dbReader22 = cmd22.ExecuteReader


                    ' Reads the zone's slot. Its lABORABLE value drives the working-day check
                    ' below, and its times drive the slot check.
                    While dbReader22.Read
                        he1 = dbReader22("he1")
                        hs1 = dbReader22("hs1")
                        he2 = dbReader22("he2")
                        hs2 = dbReader22("hs2")
                        laborable = dbReader22("lABORABLE")

                    End While
                    dbReader22.Close()
                    dbReader22 = Nothing
                    dbCon.Close()
                Else


                    ' Weekly lookup by the zone's schedule code, using the same horarios columns
                    ' as the clock branch.
                    Dim dbReader3 As IDataReader
                    Dim cmd3 As MySqlCommand


                    cmd3 = New MySqlCommand
                    cmd3.Connection = dbCon
                    cmd3.CommandText = "SELECT * FROM horarios where id = @id"
                    cmd3.Parameters.AddWithValue("@id", acchorario5)
                    cmd3.CommandType = CommandType.Text
                    dbReader3 = cmd3.ExecuteReader

                    While dbReader3.Read
                        ' diasemana holds the DayOfWeek number as text, so a Wednesday gives "3",
                        ' which matches Case 3 and the x columns.
                        Select Case (diasemana)
                            Case 1
                                he1 = dbReader3("lhe1")
                                hs1 = dbReader3("lhs1")
                                he2 = dbReader3("lhe2")
                                hs2 = dbReader3("lhs2")
                                laborable = dbReader3("ll")
                            Case 2
                                he1 = dbReader3("mhe1")
                                hs1 = dbReader3("mhs1")
                                he2 = dbReader3("mhe2")
                                hs2 = dbReader3("mhs2")
                                laborable = dbReader3("ml")
                            Case 3
                                he1 = dbReader3("xhe1")
                                hs1 = dbReader3("xhs1")
                                he2 = dbReader3("xhe2")
                                hs2 = dbReader3("xhs2")
                                laborable = dbReader3("xl")
                            Case 4
                                he1 = dbReader3("jhe1")
                                hs1 = dbReader3("jhs1")
                                he2 = dbReader3("jhe2")
                                hs2 = dbReader3("jhs2")
                                laborable = dbReader3("jl")
                            Case 5
                                he1 = dbReader3("vhe1")
                                hs1 = dbReader3("vhs1")
                                he2 = dbReader3("vhe2")
                                hs2 = dbReader3("vhs2")
                                laborable = dbReader3("vl")
                            Case 6
                                he1 = dbReader3("she1")
                                hs1 = dbReader3("shs1")
                                he2 = dbReader3("she2")
                                hs2 = dbReader3("shs2")
                                laborable = dbReader3("sl")
                            Case 7
                                he1 = dbReader3("dhe1")
                                hs1 = dbReader3("dhs1")
                                he2 = dbReader3("dhe2")
                                hs2 = dbReader3("dhs2")
                                laborable = dbReader3("dl")
                            Case 0
                                he1 = dbReader3("dhe1")
                                hs1 = dbReader3("dhs1")
                                he2 = dbReader3("dhe2")
                                hs2 = dbReader3("dhs2")
                                laborable = dbReader3("dl")
                        End Select
                    End While
                    dbReader3.Close()
                    dbReader3 = Nothing
                End If

                ' A laborable of 0 refuses access for the whole day, whatever the time, and the
                ' slot and password checks are skipped.
                If laborable = 0 Then
                    b5enprocesoa = False
                    b5enprocesoa3 = True
                Else

                    ' Reset on every pass so that a grant from an earlier call cannot carry over
                    ' into this one.
                    accporhora5 = False


                    ' Both tests are strict. With he1 08:00 and hs1 14:00, a time of exactly 08:00
                    ' or 14:00 falls outside the slot, while 09:30 sets the state to "0,1,2,si". A
                    ' match in either period is enough.
                    If hora > he1 And hora < hs1 Then
                        num_menu_term_5 = "0,1,2,si"
                    End If

                    If hora > he2 And hora < hs2 Then
                        num_menu_term_5 = "0,1,2,si"
                    End If

                    ' For the current door, when the time matched and that door's otp box holds
                    ' "1", a password is asked. The display shows "Introduzca Password:" and the
                    ' state becomes "0,4". The fifteen cases differ only in which otp box they
                    ' read.
                    Select Case puerta5
                        Case "1"
                            If num_menu_term_5 = "0,1,2,si" And otp1.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                ' DoEvents lets queued form events run while this call waits. The
                                ' loop ends only when num_menu_term_5 changes from "0,4" during
                                ' those events, and the value it is changed to decides the outcome
                                ' below.
                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While

                            End If
                        Case "2"
                            If num_menu_term_5 = "0,1,2,si" And otp2.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While

                            End If
                        Case "3"
                            If num_menu_term_5 = "0,1,2,si" And otp3.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While



                            End If
                        Case "4"
                            If num_menu_term_5 = "0,1,2,si" And otp4.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "5"
                            If num_menu_term_5 = "0,1,2,si" And otp5.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "6"
                            If num_menu_term_5 = "0,1,2,si" And otp6.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "7"
                            If num_menu_term_5 = "0,1,2,si" And otp7.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "8"
                            If num_menu_term_5 = "0,1,2,si" And otp8.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "9"
                            If num_menu_term_5 = "0,1,2,si" And otp9.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "10"
                            If num_menu_term_5 = "0,1,2,si" And otp10.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "11"
                            If num_menu_term_5 = "0,1,2,si" And otp11.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "12"
                            If num_menu_term_5 = "0,1,2,si" And otp12.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If

                        Case "13"
                            If num_menu_term_5 = "0,1,2,si" And otp13.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "14"
                            If num_menu_term_5 = "0,1,2,si" And otp14.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While


                            End If
                        Case "15"
                            If num_menu_term_5 = "0,1,2,si" And otp15.Text = "1" Then
                                Dim coun411 As String
                                Dim coun412 As String
                                Dim byData4 As Byte
                                Dim cons As String

                                cons = "Introduzca Password:"
                                coun411 = StringLen20(cons)

                                byData4 = KBIOMAXctl5.WriteDisplay((coun411 + coun412))
                                num_menu_term_5 = "0,4"

                                While num_menu_term_5 = "0,4"
                                    Application.DoEvents()

                                End While
                            End If
                    End Select


                    ' accporhora5 is set False above, and True here when a slot matched and any
                    ' password asked was right. Only then is tipo5 set to "Fichaje".
                    If num_menu_term_5 = "0,1,2,si" Then accporhora5 = True
                    ' Refused: the same flag pair as the other refusals. The state stays as it was
                    ' left, for example "0,1,2,no" when no slot matched.
                    If accporhora5 = False Then
                        b5enprocesoa = False
                        b5enprocesoa3 = True

                    Else
                        ' Granted: tipo5 becomes "Fichaje", and b5enprocesoa3 stays False as set
                        ' at the start of this branch.
                        tipo5 = "Fichaje"

                    End If

                End If

            End If
        End If
    End Sub

End Class
