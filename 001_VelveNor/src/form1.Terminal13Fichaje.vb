' Records one user's events from terminal 13 in MySQL: starting and finishing incidences,
' automatic timed incidences, entry and exit clockings with early or late time, and door access
' checks. Other code sets the shared state string num_menu_term_13 before calling
' anotar_fichaje13; each call runs the one branch that matches the state and usually leaves a new
' state for the next call. Incidence, user and schedule data travel between calls in form fields
' ending in 13, so "0,0,2,1" depends on the id that an earlier "0,0,2" or "0,2,2,2,si" pass
' stored. Access results are reported back through b13enprocesoa, b13enprocesoa3 and tipo13.
Imports MySql.Data.MySqlClient
Imports KimLib01
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one terminal event for the user whose code is x. x is used as codusuario in
    ''' incidencias and fichajes and as the id in usuarios. It does nothing while tipo13 is
    ''' "Comprobando". Otherwise it branches on num_menu_term_13. Results reach the database through
    ''' dbCon, reach the screen through the status label, the tray balloon and WriteDisplay, and
    ''' reach the rest of the form through the 13-suffixed fields it writes. Several branches close
    ''' and reopen dbCon between queries, so the connection is not guaranteed to be open or closed
    ''' when the method returns.
    ''' </summary>
    Private Sub anotar_fichaje13(ByVal x As Integer)
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        ' MySqlConnection.Open throws on a connection that is already open. Closing first gives
        ' every call a freshly opened connection, whatever state an earlier call or helper left it
        ' in.
        dbCon.Open()
        Dim Tiempo_p7 As Date
        Dim fecha As String
        Dim hora_act As Date
        Dim inout As String

        Dim hora1, hora2, hora3, hora4 As String
        Dim hora1_a, hora2_a, hora3_a, hora4_a As String
        Dim salv As String
        Dim linea1, linea2 As String
        Dim res_display As Byte

        ' In a .NET format pattern the "/" stands for the culture's date separator, so the stored
        ' fecha text follows the machine's regional settings. The same string is used for
        ' incidencias, fichajes and the daily pass count, so all three stay consistent with each
        ' other.
        fecha = Format(Now.Date, "yyyy/MM/dd")
        ' hora_act keeps only the time of day, with no date part. The schedule strings
        ' hora1..hora4 and hora1_a..hora4_a are later compared with it as times. Because there is
        ' no date part, a time just after midnight always compares as earlier than any schedule
        ' hour.
        hora_act = CDate(Now.TimeOfDay.ToString)

        ' The "Comprobando" branch is empty, so a call in that mode writes nothing and leaves
        ' num_menu_term_13 unchanged.
        If tipo13 = "Comprobando" Then

        Else

            ' The Select has no Case Else. Any state not listed, including the end states
            ' "0,0,2,1,1" and "0,0b,2,1,1", passes through without touching the database.
            Select Case num_menu_term_13

                ' This branch toggles the incidence chosen in inci_term13. If no incidence is
                ' open, a new one is started. If the open one has the same code, it is finished.
                ' If the open one has a different code, the user is asked to finish it first.
                Case "0,0,2"
                    Dim rdreaderex_1 As IDataReader
                    Dim cmdexist_1 As New MySqlCommand
                    cmdexist_1.Connection = dbCon
                    cmdexist_1.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmdexist_1.CommandType = CommandType.Text

                    Try
                        rdreaderex_1 = cmdexist_1.ExecuteReader
                    Catch ex As Exception
                        ' When the query fails, the error text goes to insertar_notificacion and
                        ' the method returns. num_menu_term_13 is left unchanged, so the terminal
                        ' stays in the same state.
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try

                    ' Clearing the three fields makes an empty result read as "nothing open".
                    ' Without this, values left from an earlier call or from another user would be
                    ' treated as this user's open incidence.
                    idi_ult_inci_term13 = ""
                    inci_act_term13 = ""
                    estadoinc13 = ""

                    ' The loop keeps the values of the last row read, the newest open one by id. A field
                    ' that fails to read skips the rest of that row, so the three
                    ' values can come from different rows. With no rows, all three stay empty and
                    ' a new incidence is started.
                    While rdreaderex_1.Read

                        Try
                            idi_ult_inci_term13 = rdreaderex_1("id")
                            inci_act_term13 = rdreaderex_1("incidencia")
                            estadoinc13 = rdreaderex_1("estado")
                        Catch ex As Exception
                        End Try

                    End While
                    rdreaderex_1.Close()
                    rdreaderex_1 = Nothing

                    ' The test uses only the estado read back from the query. Because the query
                    ' filters on 'Iniciada', any row that was read successfully makes this branch
                    ' true.
                    If estadoinc13 = "Iniciada" Then
                        ' Example: incidence 5 is open and the user picks 5. The codes match, so
                        ' incidence 5 is finished now. If the user picks 7 instead, incidence 7 is
                        ' not started; the display asks to finish 5 first.
                        If inci_act_term13 <> inci_term13 Then
                            linea1 = StringLen20("Incidencia N. " & inci_act_term13)
                            linea2 = StringLen20("Iniciada, Finalizar?")
                            res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                            ' The next call, in state "0,0,2,1", finishes the incidence whose id
                            ' was stored in idi_ult_inci_term13 above. That incidence is the one
                            ' shown on the display, not the newly chosen code.
                            num_menu_term_13 = "0,0,2,1"
                        Else
                            Dim cmd As MySqlCommand
                            cmd = New MySqlCommand
                            ' The row is matched by its id, not by user or code, so exactly the
                            ' incidence read in the loop above is closed. hora_final receives the
                            ' same time-of-day text format that hora_inicio received when the
                            ' incidence was started.
                            cmd.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            cmd.Parameters.AddWithValue("@hora_final", CStr(hora_act))
                            ' If() returns the empty string when the field is Nothing, so the
                            ' parameter always carries a value. With an empty id the update
                            ' matches no incidence row.
                            cmd.Parameters.AddWithValue("@id", If(idi_ult_inci_term13, ""))
                            cmd.CommandType = CommandType.Text
                            cmd.Connection = dbCon
                            cmd.ExecuteNonQuery()
                            estinciden_term13 = "Fin"
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                            ' The balloon is skipped only when the no_globos setting is exactly
                            ' "1". The status bar text is updated either way.
                            If My.Settings.no_globos <> "1" Then
                                NotifyIcon1.ShowBalloonTip(1000)
                            End If
                            ' Both outcomes of this branch end in "0,0,2,1,1". That state has no
                            ' Case here, so further calls do nothing until other code moves the
                            ' terminal on.
                            num_menu_term_13 = "0,0,2,1,1"
                        End If

                    Else
                        ' A new incidence is inserted with estado 'Iniciada' and no hora_final. A
                        ' later toggle with the same code finds this row through the 'Iniciada'
                        ' query and fills in hora_final.
                        Dim cmd As New MySqlCommand
                        cmd.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        cmd.Parameters.AddWithValue("@codusuario", CStr(x))
                        cmd.Parameters.AddWithValue("@usuario", If(nom_usu_term13, ""))
                        cmd.Parameters.AddWithValue("@fecha", fecha)
                        ' CStr of a time-only Date gives the time text in the current culture's
                        ' format. The same conversion is used for every hour column this method
                        ' writes.
                        cmd.Parameters.AddWithValue("@hora_inicio", CStr(hora_act))
                        cmd.Parameters.AddWithValue("@incidencia", If(inci_term13, ""))
                        cmd.CommandType = CommandType.Text
                        cmd.Connection = dbCon
                        cmd.ExecuteNonQuery()
                        estinciden_term13 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        num_menu_term_13 = "0,0,2,1,1"

                    End If

                ' This is the confirmation step after "0,0,2" or "0,2,2,2,si" found a different
                ' open incidence. It finishes the incidence with the stored id without reading the
                ' table again.
                Case "0,0,2,1"
                    Dim cmd2 As New MySqlCommand


                    cmd2.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    cmd2.Parameters.AddWithValue("@hora_final", CStr(hora_act))
                    ' idi_ult_inci_term13 was set by the last "0,0,2" or "0,2,2,2,si" pass.
                    ' Calling this state without one of those first reuses whatever id that field
                    ' still holds.
                    cmd2.Parameters.AddWithValue("@id", If(idi_ult_inci_term13, ""))


                    cmd2.CommandType = CommandType.Text
                    cmd2.Connection = dbCon
                    cmd2.ExecuteNonQuery()
                    estinciden_term13 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    num_menu_term_13 = "0,0,2,1,1"
                    ' Only this branch calls ShowWelcome13, after finishing the incidence and
                    ' setting the end state.
                    ShowWelcome13(nom_usu_term13)

                ' Records an automatic incidence that is already finished. Its length in minutes
                ' comes from sacar_tiempo_inci_temp for the chosen code, and it is also queued in
                ' List_inc_temp with its end time.
                Case "0,0b,2"

                    tiemp_inci_term13 = sacar_tiempo_inci_temp(inci_term13)
                    dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                    ' Example: a 15-minute incidence registered at 10:50 gives inci_tf7 = 11:05
                    ' today. A negative minute count would give an end time before the start.
                    Dim inci_tf7 As Date = Now.AddMinutes(tiemp_inci_term13)

                    Dim cmd2 As New MySqlCommand
                    cmd2.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                    cmd2.Parameters.AddWithValue("@codusuario", CStr(x))
                    cmd2.Parameters.AddWithValue("@usuario", If(nom_usu_term13, ""))
                    cmd2.Parameters.AddWithValue("@fecha", fecha)
                    cmd2.Parameters.AddWithValue("@hora_inicio", CStr(hora_act))
                    ' Only the time of day of inci_tf7 is stored. Example: 23:50 plus 20 minutes
                    ' stores 00:10 as hora_final, while fecha keeps today's date.
                    cmd2.Parameters.AddWithValue("@hora_final", CStr(CDate(inci_tf7.TimeOfDay.ToString)))
                    ' The "A" prefix keeps these rows apart from manually started incidences. The
                    ' 'Iniciada' queries in this method never see them, because they are inserted
                    ' as 'Finalizada'.
                    cmd2.Parameters.AddWithValue("@incidencia", "A" & inci_term13)
                    cmd2.CommandType = CommandType.Text
                    cmd2.Connection = dbCon
                    cmd2.ExecuteNonQuery()

                    Dim cmd2b As New MySqlCommand
                    ' List_inc_temp receives the plain code without the "A" prefix, the user name
                    ' in N_emple, and the full date and time of inci_tf7. Unlike hora_final above,
                    ' this value still carries the date.
                    cmd2b.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                    cmd2b.Parameters.AddWithValue("@n_inci", If(inci_term13, ""))
                    cmd2b.Parameters.AddWithValue("@n_emple", If(nom_usu_term13, ""))
                    cmd2b.Parameters.AddWithValue("@hora", CStr(inci_tf7))
                    cmd2b.CommandType = CommandType.Text
                    cmd2b.Connection = dbCon
                    cmd2b.ExecuteNonQuery()

                    ' The minute count is included in the status text, for example "Incidencia
                    ' Automatica 15 min".
                    estinciden_term13 = "Incidencia Automatica " & tiemp_inci_term13 & " min"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term13 & " Estado " & estinciden_term13 & " " & nom_usu_term13 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If

                    ' This end state differs from the manual one ("0,0,2,1,1"). Other code can
                    ' therefore tell an automatic incidence apart, and neither state has a Case
                    ' here.
                    num_menu_term_13 = "0,0b,2,1,1"

                ' This state is accepted but does nothing.
                Case "0,2,1"

                ' This is the entry/exit clocking path. It refuses to clock while an incidence is
                ' open, flips the user's DF flag, looks up today's schedule, works out early or
                ' late time, and inserts one fichajes row.
                Case "0,2,2,2,si"
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    Dim rdreaderex_1 As IDataReader
                    Dim cmdexist_1 As New MySqlCommand
                    cmdexist_1.Connection = dbCon
                    cmdexist_1.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmdexist_1.CommandType = CommandType.Text
                    Try
                        rdreaderex_1 = cmdexist_1.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try

                    ' The preset means that a user with no open incidence reaches the clocking
                    ' code below. The loop overwrites the value only when a row with estado
                    ' 'Iniciada' is read.
                    estadoinc13 = "Finalizada"

                    While rdreaderex_1.Read
                        Try
                            idi_ult_inci_term13 = rdreaderex_1("id")
                            inci_act_term13 = rdreaderex_1("incidencia")
                            estadoinc13 = rdreaderex_1("estado")
                        Catch ex As Exception
                        End Try
                    End While
                    rdreaderex_1.Close()
                    rdreaderex_1 = Nothing
                    dbCon.Close()

                    ' An open incidence blocks the clocking. The terminal shows the same "finish
                    ' it?" prompt as "0,0,2" and moves to "0,0,2,1", which closes that incidence
                    ' on the next call. No fichajes row is written on this call.
                    If estadoinc13 = "Iniciada" Then
                        linea1 = StringLen20("Incidencia N. " & inci_act_term13)
                        linea2 = StringLen20("Iniciada, Finalizar?")
                        res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                        num_menu_term_13 = "0,0,2,1"
                        ' seg_fich13 is set only on this path, where the clocking was interrupted
                        ' by an open incidence.
                        seg_fich13 = "1"
                        Exit Sub
                    End If


                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim rdreaderex_4 As IDataReader
                    Dim cmdexist_4 As New MySqlCommand
                    cmdexist_4.Connection = dbCon



                    ' Reads the user's row to get the schedule code and the current DF flag. With
                    ' no matching row, DF is not flipped, inout stays empty, and Estado13 keeps
                    ' its value from the previous clocking.
                    cmdexist_4.CommandText = "SELECT * FROM usuarios where id = " & x
                    cmdexist_4.CommandType = CommandType.Text
                    Try
                        rdreaderex_4 = cmdexist_4.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    While rdreaderex_4.Read
                        ' The schedule code is used either as CODIGO_CALENDARIO or as the horarios
                        ' id, depending on the Usar_calendario setting.
                        nhorariora_usu_term13 = rdreaderex_4("horario")
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        ' dbCon still has the usuarios reader open, and a MySQL connection cannot
                        ' run another command while a reader is open on it. The DF update
                        ' therefore goes through dbCon2, which is reopened fresh for each row.
                        dbCon2.Open()
                        salv = rdreaderex_4("df")

                        ' DF alternates on every clocking. "d" means this pass is an exit and sets
                        ' DF to "f"; "f" means this pass is an entry and sets DF to "d". Any other
                        ' DF value changes nothing.
                        If salv = "d" Then
                            inout = "Salida"
                            Dim cmd As New MySqlCommand
                            cmd.CommandText = "update usuarios set DF= '" & "f" & "' Where ID = " & "'" & x & "'"
                            cmd.CommandType = CommandType.Text
                            cmd.Connection = dbCon2
                            cmd.ExecuteNonQuery()
                            Estado13 = "Salida"
                        Else

                        End If

                        ' salv is a local copy that the first update does not change, so at most
                        ' one of the two Ifs fires per row. A "d" user never also gets the entry
                        ' update.
                        If salv = "f" Then
                            inout = "Entrada"
                            Dim cmd As New MySqlCommand
                            cmd.CommandText = "update usuarios set DF= '" & "d" & "' Where ID = " & "'" & x & "'"
                            cmd.CommandType = CommandType.Text
                            cmd.Connection = dbCon2
                            cmd.ExecuteNonQuery()
                            Estado13 = "Entrada"
                        Else

                        End If
                        ' dbCon2 is closed after each row, so it is never left open once the loop
                        ' ends.
                        dbCon2.Close()


                    End While

                    rdreaderex_4.Close()
                    rdreaderex_4 = Nothing
                    dbCon.Close()

                    Dim Fecha_l As Date
                    Dim Dia_sem, nmes, ndia, Tramo_de_ho, nhoratrl1 As String
                    Dim nmes_cal As String

                    Fecha_l = Now.Date
                    ' Weekday with FirstDayOfWeek.Monday numbers Monday 1 to Sunday 7, so the
                    ' Case 1..7 below maps Monday to the "l" columns, as the access branch does.
                    Dia_sem = Weekday(Fecha_l, FirstDayOfWeek.Monday)

                    ' When the setting is on, the slot comes from the monthly CALENDARIO grid.
                    ' Otherwise the week-based horarios row for today's weekday is used. Both
                    ' paths fill the same hora1..hora4.
                    If My.Settings.Usar_calendario = True Then

                        ' Month and day are integers turned into strings, so the Case labels
                        ' "1".."12" compare as text. The day has no leading zero: 5 May gives nmes
                        ' "5" and ndia "5".
                        nmes = Now.Month
                        ndia = Now.Day

                        Select Case nmes
                            Case "1"
                                nmes_cal = "ENERO"
                            Case "2"
                                nmes_cal = "FEBRERO"
                            Case "3"
                                nmes_cal = "MARZO"
                            Case "4"
                                nmes_cal = "ABRIL"
                            Case "5"
                                nmes_cal = "MAYO"
                            Case "6"
                                nmes_cal = "JUNIO"
                            Case "7"
                                nmes_cal = "JULIO"
                            Case "8"
                                nmes_cal = "AGOSTO"
                            Case "9"
                                nmes_cal = "SEPTIEMBRE"
                            Case "10"
                                nmes_cal = "OCTUBRE"
                            Case "11"
                                nmes_cal = "NOVIEMBRE"
                            Case "12"
                                nmes_cal = "DICIEMBRE"

                        End Select




                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim rdreaderex7 As IDataReader
                        Dim cmdexist7 As New MySqlCommand
                        cmdexist7.Connection = dbCon

                        ' The month name is written into the SQL text, while the calendar code is
                        ' a parameter. Each CALENDARIO row is a month grid of six weeks by seven
                        ' days for one calendar code.
                        cmdexist7.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = '" & nmes_cal & "');"
                        cmdexist7.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term13, ""))


                        cmdexist7.CommandType = CommandType.Text
                        rdreaderex7 = cmdexist7.ExecuteReader
                        ' Each row is a six-by-seven grid. Cells L___1..D___6 hold day numbers,
                        ' and the matching Ln___1..Dn___6 cells hold that day's code. The first
                        ' match in week order wins within a row. If several rows match, the last
                        ' one read wins.
                        While rdreaderex7.Read
                            If rdreaderex7("L___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___1")
                            ElseIf rdreaderex7("M___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___1")
                            ElseIf rdreaderex7("X___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___1")
                            ElseIf rdreaderex7("J___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___1")
                            ElseIf rdreaderex7("V___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___1")
                            ElseIf rdreaderex7("S___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___1")
                            ElseIf rdreaderex7("D___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___1")

                            ElseIf rdreaderex7("L___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___2")
                            ElseIf rdreaderex7("M___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___2")
                            ElseIf rdreaderex7("X___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___2")
                            ElseIf rdreaderex7("J___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___2")
                            ElseIf rdreaderex7("V___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___2")
                            ElseIf rdreaderex7("S___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___2")
                            ElseIf rdreaderex7("D___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___2")

                            ElseIf rdreaderex7("L___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___3")
                            ElseIf rdreaderex7("M___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___3")
                            ElseIf rdreaderex7("X___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___3")
                            ElseIf rdreaderex7("J___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___3")
                            ElseIf rdreaderex7("V___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___3")
                            ElseIf rdreaderex7("S___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___3")
                            ElseIf rdreaderex7("D___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___3")

                            ElseIf rdreaderex7("L___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___4")
                            ElseIf rdreaderex7("M___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___4")
                            ElseIf rdreaderex7("X___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___4")
                            ElseIf rdreaderex7("J___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___4")
                            ElseIf rdreaderex7("V___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___4")
                            ElseIf rdreaderex7("S___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___4")
                            ElseIf rdreaderex7("D___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___4")

                            ElseIf rdreaderex7("L___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___5")
                            ElseIf rdreaderex7("M___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___5")
                            ElseIf rdreaderex7("X___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___5")
                            ElseIf rdreaderex7("J___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___5")
                            ElseIf rdreaderex7("V___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___5")
                            ElseIf rdreaderex7("S___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___5")
                            ElseIf rdreaderex7("D___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___5")

                            ElseIf rdreaderex7("L___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___6")
                            ElseIf rdreaderex7("M___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___6")
                            ElseIf rdreaderex7("X___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___6")
                            ElseIf rdreaderex7("J___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___6")
                            ElseIf rdreaderex7("V___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___6")
                            ElseIf rdreaderex7("S___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___6")
                            ElseIf rdreaderex7("D___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___6")
                            End If

                        End While
                        rdreaderex7.Close()
                        rdreaderex7 = Nothing
                        dbCon.Close()  ' cerramos la base
                        ' Only the second character of the day's code selects the time slot. The
                        ' letters a..r extend the digits past 9, so "c" means 12. The +1 then
                        ' turns the slot into the TRAMO_HORARIO ID: "c" gives ID 13 and "4" gives
                        ' ID 5. With no cell for today there is no slot, and no lateness is stored.
                        Tramo_de_ho = Trim(Mid(Tramo_de_ho, 2, 1))

                        If Tramo_de_ho = "a" Then
                            Tramo_de_ho = "10"
                        ElseIf Tramo_de_ho = "b" Then
                            Tramo_de_ho = "11"
                        ElseIf Tramo_de_ho = "c" Then
                            Tramo_de_ho = "12"
                        ElseIf Tramo_de_ho = "d" Then
                            Tramo_de_ho = "13"
                        ElseIf Tramo_de_ho = "e" Then
                            Tramo_de_ho = "14"
                        ElseIf Tramo_de_ho = "f" Then
                            Tramo_de_ho = "15"
                        ElseIf Tramo_de_ho = "g" Then
                            Tramo_de_ho = "16"
                        ElseIf Tramo_de_ho = "h" Then
                            Tramo_de_ho = "17"
                        ElseIf Tramo_de_ho = "i" Then
                            Tramo_de_ho = "18"
                        ElseIf Tramo_de_ho = "j" Then
                            Tramo_de_ho = "19"
                        ElseIf Tramo_de_ho = "k" Then
                            Tramo_de_ho = "20"
                        ElseIf Tramo_de_ho = "l" Then
                            Tramo_de_ho = "21"
                        ElseIf Tramo_de_ho = "m" Then
                            Tramo_de_ho = "22"
                        ElseIf Tramo_de_ho = "n" Then
                            Tramo_de_ho = "23"
                        ElseIf Tramo_de_ho = "o" Then
                            Tramo_de_ho = "24"
                        ElseIf Tramo_de_ho = "p" Then
                            Tramo_de_ho = "25"
                        ElseIf Tramo_de_ho = "q" Then
                            Tramo_de_ho = "26"
                        ElseIf Tramo_de_ho = "r" Then
                            Tramo_de_ho = "27"

                        End If

                        ' Int() turns the slot text into a number before adding 1. Example: a code
                        ' whose second character is "7" gives slot 7 and TRAMO_HORARIO ID 8; "r"
                        ' gives 27 and ID 28.
                        If Tramo_de_ho <> "" Then Tramo_de_ho = Int(Tramo_de_ho) + 1

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()

                        ' definimos nuestra consulta.

                        Dim rdreaderex8 As IDataReader
                        Dim cmdexist8 As New MySqlCommand

                        cmdexist8.Connection = dbCon

                        ' The ID goes into the SQL as quoted text. With an empty slot the query
                        ' runs with ID '' and hora1..hora4 stay Nothing.
                        cmdexist8.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & Tramo_de_ho & "';"


                        cmdexist8.CommandType = CommandType.Text

                        rdreaderex8 = cmdexist8.ExecuteReader

                        While rdreaderex8.Read

                            ' he1/hs1 and he2/hs2 are the two entry–exit pairs of the day. The
                            ' later comparisons use them as hora1..hora4. The last row read wins.
                            hora1 = rdreaderex8("he1")
                            hora2 = rdreaderex8("hs1")
                            hora3 = rdreaderex8("he2")
                            hora4 = rdreaderex8("hs2")
                            nhoratrl1 = rdreaderex8("lABORABLE")

                        End While
                        rdreaderex8.Close()
                        rdreaderex8 = Nothing
                        dbCon.Close()
                    Else
                        ' The week-based path reads the user's horarios row. Each day has its own
                        ' column set, named by the day letters l, m, x, j, v, s, d.
                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()

                        ' definimos nuestra consulta.

                        Dim rdreaderex5_2 As IDataReader
                        Dim cmdexist5_2 As New MySqlCommand

                        cmdexist5_2.Connection = dbCon

                        cmdexist5_2.CommandText = "SELECT * FROM horarios where id = @id"
                        cmdexist5_2.Parameters.AddWithValue("@id", If(nhorariora_usu_term13, ""))


                        cmdexist5_2.CommandType = CommandType.Text

                        rdreaderex5_2 = cmdexist5_2.ExecuteReader

                        While rdreaderex5_2.Read

                            ' Dia_sem is a string compared with numeric labels, so "1" matches
                            ' Case 1 after conversion. Every value from 1 to 7 has a Case, so a
                            ' row that is read always fills all four hours.
                            Select Case Dia_sem
                                Case 1

                                    hora1 = rdreaderex5_2("lhe1")
                                    hora2 = rdreaderex5_2("lhs1")
                                    hora3 = rdreaderex5_2("lhe2")
                                    hora4 = rdreaderex5_2("lhs2")
                                    nhoratrl1 = rdreaderex5_2("ll")

                                Case 2
                                    hora1 = rdreaderex5_2("mhe1")
                                    hora2 = rdreaderex5_2("mhs1")
                                    hora3 = rdreaderex5_2("mhe2")
                                    hora4 = rdreaderex5_2("mhs2")
                                    nhoratrl1 = rdreaderex5_2("ml")

                                Case 3
                                    hora1 = rdreaderex5_2("xhe1")
                                    hora2 = rdreaderex5_2("xhs1")
                                    hora3 = rdreaderex5_2("xhe2")
                                    hora4 = rdreaderex5_2("xhs2")
                                    nhoratrl1 = rdreaderex5_2("xl")


                                Case 4
                                    hora1 = rdreaderex5_2("jhe1")
                                    hora2 = rdreaderex5_2("jhs1")
                                    hora3 = rdreaderex5_2("jhe2")
                                    hora4 = rdreaderex5_2("jhs2")
                                    nhoratrl1 = rdreaderex5_2("jl")


                                Case 5
                                    hora1 = rdreaderex5_2("vhe1")
                                    hora2 = rdreaderex5_2("vhs1")
                                    hora3 = rdreaderex5_2("vhe2")
                                    hora4 = rdreaderex5_2("vhs2")
                                    nhoratrl1 = rdreaderex5_2("vl")


                                Case 6
                                    hora1 = rdreaderex5_2("she1")
                                    hora2 = rdreaderex5_2("shs1")
                                    hora3 = rdreaderex5_2("she2")
                                    hora4 = rdreaderex5_2("shs2")
                                    nhoratrl1 = rdreaderex5_2("sl")

                                Case 7
                                    hora1 = rdreaderex5_2("dhe1")
                                    hora2 = rdreaderex5_2("dhs1")
                                    hora3 = rdreaderex5_2("dhe2")
                                    hora4 = rdreaderex5_2("dhs2")
                                    nhoratrl1 = rdreaderex5_2("dl")

                            End Select

                        End While
                        rdreaderex5_2.Close()
                        rdreaderex5_2 = Nothing
                        dbCon.Close()

                    End If

                    ' Both values start at zero, so any case below that does not set one of them
                    ' stores 00:00 for it.
                    retraso = CDate("00:00")
                    anticipo = CDate("00:00")
                    ' Now.ToString is the default text. The "Llega…"/"Sale…" texts replace it only
                    ' when mostrar_llt_sp is "1".
                    tiempo_fichaje_term13 = Now.ToString
                    ' When the schedule gave no hours, hora2 is Nothing. The Select then tests "",
                    ' so no branch runs, and the defaults from just above are what gets stored.
                    Select Case If(hora2 Is Nothing, "", Estado13)

                        Case "Entrada"

                            ' For an entry, a pass before hora2 is measured against hora1, and a
                            ' pass before hora4 is measured against hora3. For example, with hora1
                            ' 08:00 and a clock-in at 08:12, the 08:00→08:12 difference goes to
                            ' retraso and anticipo is zeroed. After hora4, or with no slot for
                            ' today, both are stored as 00:00 and the display shows the current date
                            ' and time.
                            If hora_act < hora2 Then
                                ' Equality falls to the else branch. A clock-in exactly at hora1
                                ' is handled as early, with sTiempo given two equal times.
                                If hora_act > hora1 Then
                                    Tiempo_p7 = sTiempo(CDate(hora1), hora_act)
                                    retraso = Tiempo_p7
                                    anticipo = CDate("00:00")

                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term13 = "Llega Tarde " & Tiempo_p7
                                    Else
                                        tiempo_fichaje_term13 = Now.ToString

                                    End If

                                Else
                                    Tiempo_p7 = sTiempo(hora_act, CDate(hora1))
                                    retraso = CDate("00:00")

                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term13 = "Llega Pronto " & Tiempo_p7
                                    Else
                                        tiempo_fichaje_term13 = Now.ToString

                                    End If
                                    anticipo = Tiempo_p7
                                End If
                            ElseIf hora_act < hora4 Then
                                If hora_act > hora3 Then
                                    Tiempo_p7 = sTiempo(CDate(hora3), hora_act)
                                    retraso = Tiempo_p7
                                    anticipo = CDate("00:00")

                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term13 = "Llega Tarde " & Tiempo_p7
                                    Else
                                        tiempo_fichaje_term13 = Now.ToString

                                    End If
                                Else
                                    Tiempo_p7 = sTiempo(hora_act, CDate(hora3))

                                    retraso = CDate("00:00")
                                    anticipo = Tiempo_p7
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term13 = "Llega Pronto " & Tiempo_p7
                                    Else
                                        tiempo_fichaje_term13 = Now.ToString

                                    End If
                                End If
                            Else


                            End If

                        Case "Salida"

                            ' For an exit, retraso holds the time left before the scheduled end,
                            ' and anticipo holds the time stayed past it. Example: with hs1 at
                            ' 14:00, leaving at 13:40 puts 20 minutes in retraso ("Sale Pronto").
                            ' Leaving at 14:25 before he2 puts 25 minutes in anticipo ("Sale
                            ' Tarde").
                            If hora_act < hora3 Then
                                If hora_act < hora2 Then
                                    Tiempo_p7 = sTiempo(hora_act, CDate(hora2))
                                    retraso = Tiempo_p7
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term13 = "Sale Pronto " & Tiempo_p7
                                    Else
                                        tiempo_fichaje_term13 = Now.ToString

                                    End If
                                Else
                                    Tiempo_p7 = sTiempo(CDate(hora2), hora_act)
                                    retraso = CDate("00:00")
                                    anticipo = Tiempo_p7
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term13 = "Sale Tarde " & Tiempo_p7
                                    Else
                                        tiempo_fichaje_term13 = Now.ToString

                                    End If
                                End If
                            Else
                                ' An exit exactly at hora3 matches neither branch, so both values
                                ' stay 00:00. After hora3, the time is measured against hora4:
                                ' 17:50 against an 18:00 hs2 gives 10 minutes of retraso.
                                If hora_act > hora3 Then
                                    If hora_act < hora4 Then
                                        Tiempo_p7 = sTiempo(hora_act, CDate(hora4))
                                        retraso = Tiempo_p7
                                        anticipo = CDate("00:00")
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term13 = "Sale Pronto " & Tiempo_p7
                                        Else
                                            tiempo_fichaje_term13 = Now.ToString

                                        End If

                                    Else
                                        Tiempo_p7 = sTiempo(CDate(hora4), hora_act)
                                        retraso = CDate("00:00")
                                        anticipo = Tiempo_p7
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term13 = "Sale Tarde " & Tiempo_p7
                                        Else
                                            tiempo_fichaje_term13 = Now.ToString

                                        End If
                                    End If

                                Else

                                End If
                            End If
                    End Select

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    Dim cmd3 As New MySqlCommand

                    ' One row is written per clocking. It holds the time, retraso, anticipo and
                    ' the entry/exit direction. ES is empty when DF was neither "d" nor "f".
                    cmd3.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
                    cmd3.Parameters.AddWithValue("@codusuario", CStr(x))
                    cmd3.Parameters.AddWithValue("@usuario", If(nom_usu_term13, ""))
                    cmd3.Parameters.AddWithValue("@fecha", fecha)
                    cmd3.Parameters.AddWithValue("@hora", CStr(hora_act))
                    cmd3.Parameters.AddWithValue("@retraso", CStr(retraso))
                    cmd3.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                    cmd3.Parameters.AddWithValue("@es", If(inout, ""))

                    cmd3.CommandType = CommandType.Text
                    cmd3.Connection = dbCon
                    cmd3.ExecuteNonQuery()
                    dbCon.Close()

                    ' Estado13 holds the direction set by the DF flip above, or the previous value
                    ' if no flip happened.
                    ToolStripStatusLabel1.Text = "Ultimo registro " & Estado13 & " " & nom_usu_term13 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                    NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado13 & " " & nom_usu_term13 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If

                    ' Returning here skips the access-control case below, so a clocking never also
                    ' runs the door check.
                    Exit Sub

                ' This is the access-control check for door puerta13. It tests whether the door
                ' allows access, the daily and monthly pass limits, whether the day is a working
                ' day, the time windows and an optional password. The result goes to tipo13 or to
                ' the rejection flags.
                Case "0,1,2", "0,1,2,2,si"
                    ' The state starts as "no". Only a matching time window changes it to
                    ' "0,1,2,si", so any pass outside the windows ends rejected.
                    num_menu_term_13 = "0,1,2,no"

                    ' Each door 1..15 has an enable flag and a schedule code. A door value outside
                    ' 1..15 matches no Case, and acchorario13 keeps whatever it held before.
                    Select Case puerta13
                        Case "1"
                            If siaccz1 = 1 Then
                                acchorario13 = haccz1
                            Else
                                ' Every rejection in this branch sets the same pair, b13enprocesoa
                                ' to False and b13enprocesoa3 to True, before returning.
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "2"
                            If siaccz2 = 1 Then
                                acchorario13 = haccz2
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "3"

                            If siaccz3 = 1 Then
                                acchorario13 = haccz3
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "4"

                            If siaccz4 = 1 Then
                                acchorario13 = haccz4
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "5"

                            If siaccz5 = 1 Then
                                acchorario13 = haccz5
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "6"

                            If siaccz6 = 1 Then
                                acchorario13 = haccz6
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "7"
                            If siaccz7 = 1 Then
                                acchorario13 = haccz7
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "8"
                            If siaccz8 = 1 Then
                                acchorario13 = haccz8
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "9"
                            If siaccz9 = 1 Then
                                acchorario13 = haccz9
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "10"
                            If siaccz10 = 1 Then
                                acchorario13 = haccz10
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "11"
                            If siaccz11 = 1 Then
                                acchorario13 = haccz11
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "12"

                            If siaccz12 = 1 Then
                                acchorario13 = haccz12
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "13"

                            If siaccz13 = 1 Then
                                acchorario13 = haccz13
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "14"

                            If siaccz14 = 1 Then
                                acchorario13 = haccz14
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If

                        Case "15"

                            If siaccz15 = 1 Then
                                acchorario13 = haccz15
                            Else
                                b13enprocesoa = False
                                b13enprocesoa3 = True
                                Exit Sub
                            End If


                    End Select

                    Dim numero_accesos_dia As Integer
                    ' Counts today's passes using the same fecha text that this method writes.
                    numero_accesos_dia = buscar_numero_pases_dia(x, fecha, "")


                    ' A limit of 0 or less means no daily limit. Example: with a limit of 4, the
                    ' fifth pass of the day finds 4 already stored and is rejected.
                    If max_acc_dia_13 > 0 Then
                        If numero_accesos_dia >= Int(max_acc_dia_13) Then
                            b13enprocesoa = False
                            b13enprocesoa3 = True
                            Exit Sub
                        End If
                    Else

                    End If

                    Dim numero_accesos_mes As Integer
                    ' The monthly limit works the same way: 0 or less disables it, and a count
                    ' equal to the limit already rejects the pass.
                    numero_accesos_mes = buscar_numero_pases_mes(x)

                    If max_acc_mes_13 > 0 Then
                        If numero_accesos_mes >= Int(max_acc_mes_13) Then
                            b13enprocesoa = False
                            b13enprocesoa3 = True
                            Exit Sub
                        End If
                    Else

                    End If

                    Dim Dia_sem7, nmes, ndia, Tramo_de_ho, nhoratrl1 As String
                    Dim nmes_cal As String

                    ' DayOfWeek counts Sunday as 0, so Sunday is moved to 7. This gives Monday 1
                    ' to Sunday 7, the same numbering the clocking path gets from Weekday.
                    Dia_sem7 = Now.DayOfWeek
                    If Dia_sem7 = "0" Then Dia_sem7 = "7"

                    ' The door's schedule code, not the user's, selects the calendar or horarios
                    ' row here. The hours go into hora1_a..hora4_a so the clocking fields stay
                    ' untouched.
                    If My.Settings.Usar_calendario = True Then

                        nmes = Now.Month
                        ndia = Now.Day

                        Select Case nmes
                            Case "1"
                                nmes_cal = "ENERO"
                            Case "2"
                                nmes_cal = "FEBRERO"
                            Case "3"
                                nmes_cal = "MARZO"
                            Case "4"
                                nmes_cal = "ABRIL"
                            Case "5"
                                nmes_cal = "MAYO"
                            Case "6"
                                nmes_cal = "JUNIO"
                            Case "7"
                                nmes_cal = "JULIO"
                            Case "8"
                                nmes_cal = "AGOSTO"
                            Case "9"
                                nmes_cal = "SEPTIEMBRE"
                            Case "10"
                                nmes_cal = "OCTUBRE"
                            Case "11"
                                nmes_cal = "NOVIEMBRE"
                            Case "12"
                                nmes_cal = "DICIEMBRE"

                        End Select

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim rdreaderex7 As IDataReader
                        Dim cmdexist7 As New MySqlCommand
                        cmdexist7.Connection = dbCon

                        cmdexist7.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = '" & nmes_cal & "');"
                        ' acchorario13 was set by the door Select above and is passed as a
                        ' parameter.
                        cmdexist7.Parameters.AddWithValue("@codigo", If(acchorario13, ""))


                        cmdexist7.CommandType = CommandType.Text
                        rdreaderex7 = cmdexist7.ExecuteReader
                        While rdreaderex7.Read
                            If rdreaderex7("L___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___1")

                            ElseIf rdreaderex7("M___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___1")
                            ElseIf rdreaderex7("X___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___1")
                            ElseIf rdreaderex7("J___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___1")
                            ElseIf rdreaderex7("V___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___1")
                            ElseIf rdreaderex7("S___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___1")
                            ElseIf rdreaderex7("D___1") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___1")

                            ElseIf rdreaderex7("L___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___2")
                            ElseIf rdreaderex7("M___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___2")
                            ElseIf rdreaderex7("X___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___2")
                            ElseIf rdreaderex7("J___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___2")
                            ElseIf rdreaderex7("V___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___2")
                            ElseIf rdreaderex7("S___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___2")
                            ElseIf rdreaderex7("D___2") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___2")

                            ElseIf rdreaderex7("L___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___3")
                            ElseIf rdreaderex7("M___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___3")
                            ElseIf rdreaderex7("X___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___3")
                            ElseIf rdreaderex7("J___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___3")
                            ElseIf rdreaderex7("V___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___3")
                            ElseIf rdreaderex7("S___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___3")
                            ElseIf rdreaderex7("D___3") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___3")

                            ElseIf rdreaderex7("L___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___4")
                            ElseIf rdreaderex7("M___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___4")
                            ElseIf rdreaderex7("X___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___4")
                            ElseIf rdreaderex7("J___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___4")
                            ElseIf rdreaderex7("V___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___4")
                            ElseIf rdreaderex7("S___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___4")
                            ElseIf rdreaderex7("D___4") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___4")

                            ElseIf rdreaderex7("L___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___5")
                            ElseIf rdreaderex7("M___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___5")
                            ElseIf rdreaderex7("X___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___5")
                            ElseIf rdreaderex7("J___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___5")
                            ElseIf rdreaderex7("V___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___5")
                            ElseIf rdreaderex7("S___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___5")
                            ElseIf rdreaderex7("D___5") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___5")

                            ElseIf rdreaderex7("L___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Ln___6")
                            ElseIf rdreaderex7("M___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Mn___6")
                            ElseIf rdreaderex7("X___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Xn___6")
                            ElseIf rdreaderex7("J___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Jn___6")
                            ElseIf rdreaderex7("V___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Vn___6")
                            ElseIf rdreaderex7("S___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Sn___6")
                            ElseIf rdreaderex7("D___6") = ndia Then
                                Tramo_de_ho = rdreaderex7("Dn___6")
                            End If

                        End While
                        rdreaderex7.Close()
                        rdreaderex7 = Nothing
                        dbCon.Close()  ' cerramos la base
                        ' Every day of the month must be found in the calendar row. If none
                        ' matches, Tramo_de_ho is still empty here, no row is read and the pass
                        ' is rejected.
                        Tramo_de_ho = Trim(Mid(Tramo_de_ho, 2, 1))

                        If Tramo_de_ho = "a" Then
                            Tramo_de_ho = "10"
                        ElseIf Tramo_de_ho = "b" Then
                            Tramo_de_ho = "11"
                        ElseIf Tramo_de_ho = "c" Then
                            Tramo_de_ho = "12"
                        ElseIf Tramo_de_ho = "d" Then
                            Tramo_de_ho = "13"
                        ElseIf Tramo_de_ho = "e" Then
                            Tramo_de_ho = "14"
                        ElseIf Tramo_de_ho = "f" Then
                            Tramo_de_ho = "15"
                        ElseIf Tramo_de_ho = "g" Then
                            Tramo_de_ho = "16"
                        ElseIf Tramo_de_ho = "h" Then
                            Tramo_de_ho = "17"
                        ElseIf Tramo_de_ho = "i" Then
                            Tramo_de_ho = "18"
                        ElseIf Tramo_de_ho = "j" Then
                            Tramo_de_ho = "19"
                        ElseIf Tramo_de_ho = "k" Then
                            Tramo_de_ho = "20"
                        ElseIf Tramo_de_ho = "l" Then
                            Tramo_de_ho = "21"
                        ElseIf Tramo_de_ho = "m" Then
                            Tramo_de_ho = "22"
                        ElseIf Tramo_de_ho = "n" Then
                            Tramo_de_ho = "23"
                        ElseIf Tramo_de_ho = "o" Then
                            Tramo_de_ho = "24"
                        ElseIf Tramo_de_ho = "p" Then
                            Tramo_de_ho = "25"
                        ElseIf Tramo_de_ho = "q" Then
                            Tramo_de_ho = "26"
                        ElseIf Tramo_de_ho = "r" Then
                            Tramo_de_ho = "27"

                        End If

                        If Tramo_de_ho <> "" Then Tramo_de_ho = Int(Tramo_de_ho) + 1

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()

                        ' definimos nuestra consulta.

                        Dim rdreaderex8 As IDataReader
                        Dim cmdexist8 As New MySqlCommand

                        cmdexist8.Connection = dbCon

                        cmdexist8.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & Tramo_de_ho & "';"


                        cmdexist8.CommandType = CommandType.Text

                        rdreaderex8 = cmdexist8.ExecuteReader

                        While rdreaderex8.Read

                            ' lABORABLE goes into nhoratrl1, which decides below whether this is a
                            ' working day for the door.
                            hora1_a = rdreaderex8("he1")
                            hora2_a = rdreaderex8("hs1")
                            hora3_a = rdreaderex8("he2")
                            hora4_a = rdreaderex8("hs2")
                            nhoratrl1 = rdreaderex8("lABORABLE")

                        End While
                        rdreaderex8.Close()
                        rdreaderex8 = Nothing
                        dbCon.Close()

                    Else
                        ' Unlike the calendar path, this query uses dbCon without reopening it
                        ' first.
                        Dim rdreaderex5_2 As IDataReader
                        Dim cmdexist5_2 As New MySqlCommand
                        cmdexist5_2.Connection = dbCon

                        cmdexist5_2.CommandText = "SELECT * FROM horarios where id = @id"
                        cmdexist5_2.Parameters.AddWithValue("@id", If(acchorario13, ""))


                        cmdexist5_2.CommandType = CommandType.Text

                        rdreaderex5_2 = cmdexist5_2.ExecuteReader

                        While rdreaderex5_2.Read

                            Select Case Dia_sem7
                                Case 1

                                    hora1_a = rdreaderex5_2("lhe1")
                                    hora2_a = rdreaderex5_2("lhs1")
                                    hora3_a = rdreaderex5_2("lhe2")
                                    hora4_a = rdreaderex5_2("lhs2")
                                    nhoratrl1 = rdreaderex5_2("ll")

                                Case 2
                                    hora1_a = rdreaderex5_2("mhe1")
                                    hora2_a = rdreaderex5_2("mhs1")
                                    hora3_a = rdreaderex5_2("mhe2")
                                    hora4_a = rdreaderex5_2("mhs2")
                                    nhoratrl1 = rdreaderex5_2("ml")

                                Case 3
                                    hora1_a = rdreaderex5_2("xhe1")
                                    hora2_a = rdreaderex5_2("xhs1")
                                    hora3_a = rdreaderex5_2("xhe2")
                                    hora4_a = rdreaderex5_2("xhs2")
                                    nhoratrl1 = rdreaderex5_2("xl")


                                Case 4
                                    hora1_a = rdreaderex5_2("jhe1")
                                    hora2_a = rdreaderex5_2("jhs1")
                                    hora3_a = rdreaderex5_2("jhe2")
                                    hora4_a = rdreaderex5_2("jhs2")
                                    nhoratrl1 = rdreaderex5_2("jl")


                                Case 5
                                    hora1_a = rdreaderex5_2("vhe1")
                                    hora2_a = rdreaderex5_2("vhs1")
                                    hora3_a = rdreaderex5_2("vhe2")
                                    hora4_a = rdreaderex5_2("vhs2")
                                    nhoratrl1 = rdreaderex5_2("vl")


                                Case 6
                                    hora1_a = rdreaderex5_2("she1")
                                    hora2_a = rdreaderex5_2("shs1")
                                    hora3_a = rdreaderex5_2("she2")
                                    hora4_a = rdreaderex5_2("shs2")
                                    nhoratrl1 = rdreaderex5_2("sl")

                                Case 7
                                    hora1_a = rdreaderex5_2("dhe1")
                                    hora2_a = rdreaderex5_2("dhs1")
                                    hora3_a = rdreaderex5_2("dhe2")
                                    hora4_a = rdreaderex5_2("dhs2")
                                    nhoratrl1 = rdreaderex5_2("dl")
                            End Select

                        End While
                        rdreaderex5_2.Close()
                        rdreaderex5_2 = Nothing
                    End If

                    ' A working-day flag of 0 rejects the pass before any time window is checked.
                    If nhoratrl1 = 0 Then
                        b13enprocesoa = False
                        b13enprocesoa3 = True
                        Exit Sub

                    Else


                        ' Reset before any password wait, and set at the final check when a
                        ' window matched and any password asked was right.
                        accporhora13 = False

                        ' Both bounds are strict. Example: with a window from 08:00 to 14:00, a
                        ' pass at 09:30 qualifies, but a pass exactly at 08:00 or 14:00 does not.
                        ' Either of the two windows is enough.
                        If hora_act > hora1_a And hora_act < hora2_a Then
                            num_menu_term_13 = "0,1,2,si"
                        End If

                        If hora_act > hora3_a And hora_act < hora4_a Then
                            num_menu_term_13 = "0,1,2,si"
                        End If

                        ' Each door has its own password switch control. A password is asked for
                        ' only when the pass is inside a window and that door's switch reads "1".
                        Select Case puerta13

                            Case "1"
                                If num_menu_term_13 = "0,1,2,si" And otp1.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    ' linea2 is not assigned on this path, so only the prompt line
                                    ' is sent to the display.
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"

                                    ' The loop keeps the form processing events until other code
                                    ' moves num_menu_term_13 away from "0,4". Access is granted
                                    ' below only if that code sets it back to "0,1,2,si".
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While

                                Else

                                End If

                            Case "2"
                                If num_menu_term_13 = "0,1,2,si" And otp2.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "3"
                                If num_menu_term_13 = "0,1,2,si" And otp3.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "4"
                                If num_menu_term_13 = "0,1,2,si" And otp4.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "5"
                                If num_menu_term_13 = "0,1,2,si" And otp5.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "6"
                                If num_menu_term_13 = "0,1,2,si" And otp6.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "7"

                                If num_menu_term_13 = "0,1,2,si" And otp7.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "8"

                                If num_menu_term_13 = "0,1,2,si" And otp8.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "9"
                                If num_menu_term_13 = "0,1,2,si" And otp9.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "10"
                                If num_menu_term_13 = "0,1,2,si" And otp10.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "11"

                                If num_menu_term_13 = "0,1,2,si" And otp11.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "12"

                                If num_menu_term_13 = "0,1,2,si" And otp12.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "13"

                                If num_menu_term_13 = "0,1,2,si" And otp13.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "14"

                                If num_menu_term_13 = "0,1,2,si" And otp14.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While
                                Else

                                End If

                            Case "15"
                                If num_menu_term_13 = "0,1,2,si" And otp15.Text = "1" Then
                                    linea1 = StringLen20("Introduzca Password:")
                                    res_display = KBIOMAXctl13.WriteDisplay(linea1 & linea2)
                                    num_menu_term_13 = "0,4"
                                    While num_menu_term_13 = "0,4"
                                        Application.DoEvents()
                                    End While

                                Else

                                End If

                        End Select

                        ' Reaching "0,1,2,si" here means a window matched and, if a password was
                        ' asked for, the state came back as "0,1,2,si" after the wait. Any other
                        ' final state leaves accporhora13 False.
                        If num_menu_term_13 = "0,1,2,si" Then accporhora13 = True
                        If accporhora13 = False Then
                            b13enprocesoa = False
                            b13enprocesoa3 = True
                        Else
                            ' Granted access is reported by setting tipo13 to "Fichaje". A
                            ' rejection leaves tipo13 unchanged and sets the two flags instead.
                            tipo13 = "Fichaje"
                        End If


                    End If

            End Select

        End If

    End Sub

End Class
