' Handles one user read at terminal 11 inside the form, choosing its work from the menu state
' string num_menu_term_11. Depending on that state it opens or finishes an incident, stores a
' timed automatic incident, checks whether the user may pass a door, or, for any other state,
' toggles the user between entry and exit and stores a clock record with lateness and earliness.
' All database work goes through the form's dbCon and dbCon2 connections. Results are left in form
' fields such as num_menu_term_11, tipo11, Estado11, the incident fields and the b11enprocesoa
' pair, so the path a read takes depends on the calls made before it.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects dbCon, and for the clock path also dbCon2, to exist already: the Close guards test
    ''' for Nothing, but Open is called either way. idUsuario is the user the read belongs to and is
    ''' the user key of the incident, user and clock queries. Nothing is returned. Each branch
    ''' reports through form fields, the status label, the tray balloon and the terminal display.
    ''' </summary>
    Private Sub anotar_fichaje11(ByVal idUsuario As Integer)
        Dim tipoES As String
        Dim linea1 As String
        Dim linea2 As String
        Dim accHe1, accHe2, accHs1, accHs2, accLaborable As String
        Dim he1, he2, hs1, hs2, laborable As String
        Dim mes, dia, numMes, tramo As String
        Dim accMes, accDia, accNumMes, accTramo As String
        Dim resultado As Byte
        Dim valorDF As String
        Dim fecha As String
        Dim pasesDia, pasesMes As Integer
        Dim hora As Date
        Dim horaFinal As Date
        Dim fechaHoy As Date
        Dim diaSemana As String
        Dim diaSemanaAcc As String
        Dim horaRef As Date
        Dim diferencia As Date
        Dim drIncidencias As IDataReader
        Dim cmdIncidencias As MySqlCommand
        Dim drIncidencias2 As IDataReader
        Dim cmdIncidencias2 As MySqlCommand
        Dim cmdFinIncidencia As MySqlCommand
        Dim cmdIniIncidencia As MySqlCommand
        Dim cmdFinIncidencia2 As MySqlCommand
        Dim cmdIncAuto As MySqlCommand
        Dim drUsuario As IDataReader
        Dim cmdUsuario As MySqlCommand
        Dim cmdSalida As MySqlCommand
        Dim cmdEntrada As MySqlCommand
        Dim cmdFichaje As MySqlCommand
        Dim drCalendario As IDataReader
        Dim cmdCalendario As MySqlCommand
        Dim drTramo As IDataReader
        Dim cmdTramo As MySqlCommand
        Dim drHorario As IDataReader
        Dim cmdHorario As MySqlCommand
        Dim drAccCalendario As IDataReader
        Dim cmdAccCalendario As MySqlCommand
        Dim drAccTramo As IDataReader
        Dim cmdAccTramo As MySqlCommand
        Dim drAccHorario As IDataReader
        Dim cmdAccHorario As MySqlCommand

        ' Closing first means Open starts from a closed connection even when an earlier call left
        ' dbCon open.
        If dbCon IsNot Nothing Then dbCon.Close()
        dbCon.Open()
        ' fecha is today's date as text and goes into each insert here that has a fecha column. In
        ' a custom .NET date format the slash stands for the current culture's date separator, so
        ' the stored text follows regional settings.
        fecha = Format(Now.Date, "yyyy/MM/dd")
        ' Turning the time of day into text and back yields a Date whose date part is the zero
        ' date. hora therefore compares by time alone against CDate of the stored hours, provided
        ' that text holds only a time. CStr of such a value also gives the time alone, and that is
        ' what the incident and clock inserts store.
        hora = CDate(Now.TimeOfDay.ToString)
        ' When tipo11 is "Comprobando", the whole body is skipped and the connection opened just
        ' above stays open.
        If tipo11 <> "Comprobando" Then
            ' The states handled here are: "0,0,2" toggles a manual incident; "0,0,2,1" finishes
            ' one after the display asked; "0,0b,2" stores a timed automatic incident; "0,1,2" and
            ' "0,1,2,2,si" check door access. Any other value runs the clock-in and clock-out
            ' path.
            Select Case num_menu_term_11
                Case "0,0,2"
                    ' Reads the user's incidents still marked Iniciada, on the connection opened
                    ' at the top of the method.
                    cmdIncidencias = New MySqlCommand()
                    cmdIncidencias.Connection = dbCon
                    cmdIncidencias.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                    cmdIncidencias.Parameters.AddWithValue("@codusuario", idUsuario)
                    cmdIncidencias.CommandType = CommandType.Text
                    Try
                        drIncidencias = cmdIncidencias.ExecuteReader()
                    Catch ex As Exception
                        ' If the query fails, the error text is stored as a notification and the
                        ' method returns with num_menu_term_11 unchanged and dbCon still open.
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' Clearing the three fields matters. When no open incident exists, estadoinc11
                    ' stays empty and the Else branch below starts a new incident instead of
                    ' acting on values left by an earlier read. idi_ult_inci_term11, set in the
                    ' loop, is the row id that the "0,0,2,1" step finishes later.
                    idi_ult_inci_term11 = ""
                    inci_act_term11 = ""
                    estadoinc11 = ""
                    ' Only open incidents are read, ordered by id, so the last row is the
                    ' user's current incident. A field that fails to convert is skipped
                    ' by the empty Catch, so the kept values can mix two rows.
                    While drIncidencias.Read()
                        Try
                            idi_ult_inci_term11 = drIncidencias("id")
                            inci_act_term11 = drIncidencias("incidencia")
                            estadoinc11 = drIncidencias("estado")
                        Catch ex As Exception
                        End Try
                    End While
                    ' Closing the reader frees dbCon for the update or insert that follows on the
                    ' same connection.
                    drIncidencias.Close()
                    drIncidencias = Nothing
                    If estadoinc11 = "Iniciada" Then
                        ' An open incident whose code differs from the chosen one, inci_term11, is
                        ' not finished at once. Instead the display asks, and the state moves to
                        ' "0,0,2,1", so the next call finishes row idi_ult_inci_term11. When the
                        ' open incident already has the chosen code, this same read finishes it
                        ' directly.
                        If inci_act_term11 <> inci_term11 Then
                            linea1 = KimLib01.StringLen20("Incidencia N. " & inci_act_term11)
                            linea2 = KimLib01.StringLen20("Iniciada, Finalizar?")
                            ' The two lines are joined and written to the terminal display in one
                            ' call.
                            resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                            num_menu_term_11 = "0,0,2,1"
                        Else
                            cmdFinIncidencia = New MySqlCommand()
                            ' Finishing sets hora_final to the current time text and estado to
                            ' Finalizada on the row whose ID matches; fecha and hora_inicio keep
                            ' their values. An unset id field is sent as an empty string.
                            cmdFinIncidencia.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            cmdFinIncidencia.Parameters.AddWithValue("@hora_final", CStr(hora))
                            cmdFinIncidencia.Parameters.AddWithValue("@id", If(idi_ult_inci_term11, ""))
                            cmdFinIncidencia.CommandType = CommandType.Text
                            cmdFinIncidencia.Connection = dbCon
                            cmdFinIncidencia.ExecuteNonQuery()
                            estinciden_term11 = "Fin"
                            ' The status text names inci_term11, the code the user chose.
                            ' estinciden_term11 is "Fin" here, "Inicio" for a new incident, and
                            ' the minutes text for an automatic one.
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                            ' The balloon is shown for 1000 ms unless the no_globos setting is the
                            ' text "1"; its title and text are set whether or not it appears.
                            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                            ' No case in this method matches "0,0,2,1,1", so a call made while
                            ' this value is still set runs the Case Else clock path.
                            num_menu_term_11 = "0,0,2,1,1"
                        End If
                    Else
                        ' With no open incident, a new row is inserted in state Iniciada with
                        ' fecha and hora_inicio only, and hora_final is left for a later finish
                        ' step to fill. The user id is sent as text, and a missing name or code as
                        ' an empty string.
                        cmdIniIncidencia = New MySqlCommand()
                        cmdIniIncidencia.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        cmdIniIncidencia.Parameters.AddWithValue("@codusuario", CStr(idUsuario))
                        cmdIniIncidencia.Parameters.AddWithValue("@usuario", If(nom_usu_term11, ""))
                        cmdIniIncidencia.Parameters.AddWithValue("@fecha", fecha)
                        cmdIniIncidencia.Parameters.AddWithValue("@hora_inicio", CStr(hora))
                        cmdIniIncidencia.Parameters.AddWithValue("@incidencia", If(inci_term11, ""))
                        cmdIniIncidencia.CommandType = CommandType.Text
                        cmdIniIncidencia.Connection = dbCon
                        cmdIniIncidencia.ExecuteNonQuery()
                        estinciden_term11 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                        num_menu_term_11 = "0,0,2,1,1"
                    End If

                ' Reached on the read after the display asked to finish. The row to close is
                ' idi_ult_inci_term11, set by the incident query of an earlier call: either the
                ' "0,0,2" step or the open-incident check in the clock path. Unlike the direct
                ' finish above, this step ends by calling ShowWelcome11 with the user name.
                Case "0,0,2,1"
                    cmdFinIncidencia2 = New MySqlCommand()
                    cmdFinIncidencia2.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    cmdFinIncidencia2.Parameters.AddWithValue("@hora_final", CStr(hora))
                    cmdFinIncidencia2.Parameters.AddWithValue("@id", If(idi_ult_inci_term11, ""))
                    cmdFinIncidencia2.CommandType = CommandType.Text
                    cmdFinIncidencia2.Connection = dbCon
                    cmdFinIncidencia2.ExecuteNonQuery()
                    estinciden_term11 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                    num_menu_term_11 = "0,0,2,1,1"
                    ShowWelcome11(nom_usu_term11)

                Case "0,0b,2"
                    ' sacar_tiempo_inci_temp gives the duration for the chosen code. CDbl below
                    ' must read it as a number, or the conversion throws before anything is
                    ' stored.
                    tiemp_inci_term11 = sacar_tiempo_inci_temp(inci_term11)
                    dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                    ' Example: a duration of "15" read at 10:50 gives horaFinal 11:05 on the same
                    ' day. A read at 23:50 gives 00:05 of the next day, while the incident row
                    ' keeps today's fecha with hora_inicio 23:50 and hora_final 00:05.
                    horaFinal = Now.AddMinutes(CDbl(tiemp_inci_term11))
                    cmdIncAuto = New MySqlCommand()
                    ' The automatic incident is stored already Finalizada with both start and end
                    ' times. No later finish step is needed, and no open-incident check runs first
                    ' in this state.
                    cmdIncAuto.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                    cmdIncAuto.Parameters.AddWithValue("@codusuario", CStr(idUsuario))
                    cmdIncAuto.Parameters.AddWithValue("@usuario", If(nom_usu_term11, ""))
                    cmdIncAuto.Parameters.AddWithValue("@fecha", fecha)
                    cmdIncAuto.Parameters.AddWithValue("@hora_inicio", CStr(hora))
                    ' horaFinal comes from Now: only its time goes in, as hora does.
                    cmdIncAuto.Parameters.AddWithValue("@hora_final", CStr(CDate(horaFinal.TimeOfDay.ToString)))
                    ' The stored code is inci_term11 with "A" in front, which keeps automatic rows
                    ' apart from manual ones with the same code; List_inc_temp below gets the bare
                    ' code.
                    cmdIncAuto.Parameters.AddWithValue("@incidencia", "A" & inci_term11)
                    cmdIncAuto.CommandType = CommandType.Text
                    cmdIncAuto.Connection = dbCon
                    cmdIncAuto.ExecuteNonQuery()
                    ' A new command object is made for the second insert, so the parameters of the
                    ' first are not carried over into it.
                    cmdIncAuto = New MySqlCommand()
                    cmdIncAuto.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                    cmdIncAuto.Parameters.AddWithValue("@n_inci", If(inci_term11, ""))
                    cmdIncAuto.Parameters.AddWithValue("@n_emple", If(nom_usu_term11, ""))
                    ' Here horaFinal goes in whole, date and time, through CStr, unlike
                    ' @hora_final in the incident row.
                    cmdIncAuto.Parameters.AddWithValue("@hora", CStr(horaFinal))
                    cmdIncAuto.CommandType = CommandType.Text
                    cmdIncAuto.Connection = dbCon
                    cmdIncAuto.ExecuteNonQuery()
                    ' For a duration of "15", the status text reads "Estado Incidencia Automatica
                    ' 15 min" after the incident code.
                    estinciden_term11 = "Incidencia Automatica " & tiemp_inci_term11 & " min"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term11 & " Estado " & estinciden_term11 & " " & nom_usu_term11 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                    ' Like "0,0,2,1,1", this value matches no case here, so a call made while it
                    ' is still set takes the Case Else path.
                    num_menu_term_11 = "0,0b,2,1,1"

                Case "0,1,2", "0,1,2,2,si"
                    ' The state is set to "0,1,2,no" before any check, and only the two
                    ' hour-window tests further down change it to "0,1,2,si". Each refusal before
                    ' those tests therefore leaves "no" in place.
                    num_menu_term_11 = "0,1,2,no"
                    ' puerta11 "1" to "15" picks the door. Its siacczN flag must be 1, and its
                    ' hacczN value becomes acchorario11, the calendar or schedule code used below.
                    ' A disabled door refuses: b11enprocesoa goes False, b11enprocesoa3 goes True,
                    ' and the method returns with dbCon still open. A puerta11 outside "1" to "15"
                    ' matches no case and keeps the acchorario11 from an earlier call.
                    Select Case puerta11
                        Case "1"
                            If siaccz1 = 1 Then
                                acchorario11 = haccz1
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "2"
                            If siaccz2 = 1 Then
                                acchorario11 = haccz2
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "3"
                            If siaccz3 = 1 Then
                                acchorario11 = haccz3
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "4"
                            If siaccz4 = 1 Then
                                acchorario11 = haccz4
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "5"
                            If siaccz5 = 1 Then
                                acchorario11 = haccz5
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "6"
                            If siaccz6 = 1 Then
                                acchorario11 = haccz6
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "7"
                            If siaccz7 = 1 Then
                                acchorario11 = haccz7
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "8"
                            If siaccz8 = 1 Then
                                acchorario11 = haccz8
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "9"
                            If siaccz9 = 1 Then
                                acchorario11 = haccz9
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "10"
                            If siaccz10 = 1 Then
                                acchorario11 = haccz10
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "11"
                            If siaccz11 = 1 Then
                                acchorario11 = haccz11
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "12"
                            If siaccz12 = 1 Then
                                acchorario11 = haccz12
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "13"
                            If siaccz13 = 1 Then
                                acchorario11 = haccz13
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "14"
                            If siaccz14 = 1 Then
                                acchorario11 = haccz14
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "15"
                            If siaccz15 = 1 Then
                                acchorario11 = haccz15
                            Else
                                b11enprocesoa = False
                                b11enprocesoa3 = True
                                Exit Sub
                            End If
                    End Select
                    ' A limit of zero or less turns the daily check off. Otherwise Int truncates
                    ' the limit, and the read is refused once the count reaches it. With a limit
                    ' of 3, a user with 3 counted passes today is refused and one with 2 is let
                    ' through.
                    pasesDia = buscar_numero_pases_dia(CStr(idUsuario), fecha, "")
                    If max_acc_dia_11 > 0 Then
                        If pasesDia >= Int(max_acc_dia_11) Then
                            b11enprocesoa = False
                            b11enprocesoa3 = True
                            Exit Sub
                        End If
                    End If
                    ' The monthly check works the same way with max_acc_mes_11, and runs only
                    ' after the daily check has passed.
                    pasesMes = buscar_numero_pases_mes(CStr(idUsuario))
                    If max_acc_mes_11 > 0 Then
                        If pasesMes >= Int(max_acc_mes_11) Then
                            b11enprocesoa = False
                            b11enprocesoa3 = True
                            Exit Sub
                        End If
                    End If
                    ' Weekday with FirstDayOfWeek.Monday gives 1 for Monday up to 7 for Sunday.
                    ' The text form still matches the numeric Case values of the schedule branch
                    ' because the comparison converts it.
                    diaSemanaAcc = CStr(Weekday(Now, FirstDayOfWeek.Monday))
                    ' The Usar_calendario setting chooses between two sources of the day's hours:
                    ' a monthly CALENDARIO row that leads to a TRAMO_HORARIO id, or the
                    ' per-weekday columns of a horarios row.
                    If My.Settings.Usar_calendario Then
                        accNumMes = Now.Month
                        accDia = Now.Day
                        ' The month number, held as text, is matched against "1" to "12" to get
                        ' the upper-case Spanish month name that the MES column is queried with.
                        Select Case accNumMes
                            Case "1"
                                accMes = "ENERO"
                            Case "2"
                                accMes = "FEBRERO"
                            Case "3"
                                accMes = "MARZO"
                            Case "4"
                                accMes = "ABRIL"
                            Case "5"
                                accMes = "MAYO"
                            Case "6"
                                accMes = "JUNIO"
                            Case "7"
                                accMes = "JULIO"
                            Case "8"
                                accMes = "AGOSTO"
                            Case "9"
                                accMes = "SEPTIEMBRE"
                            Case "10"
                                accMes = "OCTUBRE"
                            Case "11"
                                accMes = "NOVIEMBRE"
                            Case "12"
                                accMes = "DICIEMBRE"
                        End Select
                        ' The connection is closed and reopened so the calendar reader starts on a
                        ' fresh one.
                        If dbCon IsNot Nothing Then dbCon.Close()
                        dbCon.Open()
                        cmdAccCalendario = New MySqlCommand()
                        cmdAccCalendario.Connection = dbCon
                        cmdAccCalendario.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                        cmdAccCalendario.Parameters.AddWithValue("@codigo", If(acchorario11, ""))
                        cmdAccCalendario.Parameters.AddWithValue("@mes", If(accMes, ""))
                        cmdAccCalendario.CommandType = CommandType.Text
                        drAccCalendario = cmdAccCalendario.ExecuteReader()
                        ' Each calendar row is a month grid. The columns L___n to D___n, with n
                        ' from 1 to 6, hold day numbers, using the same letters L, M, X, J, V, S,
                        ' D that the horarios columns use for weekdays 1 to 7. The column with n
                        ' inserted after the letter (Ln___1 for L___1) holds that day's code.
                        ' Cells are tested week 1 first, and the first one equal to today's day
                        ' number gives accTramo; for example, day 14 found in X___3 takes Xn___3.
                        ' A later matching row overrides an earlier one, and a row with no match
                        ' leaves accTramo as it was.
                        While drAccCalendario.Read()
                            If drAccCalendario("L___1") = accDia Then
                                accTramo = drAccCalendario("Ln___1")
                            ElseIf drAccCalendario("M___1") = accDia Then
                                accTramo = drAccCalendario("Mn___1")
                            ElseIf drAccCalendario("X___1") = accDia Then
                                accTramo = drAccCalendario("Xn___1")
                            ElseIf drAccCalendario("J___1") = accDia Then
                                accTramo = drAccCalendario("Jn___1")
                            ElseIf drAccCalendario("V___1") = accDia Then
                                accTramo = drAccCalendario("Vn___1")
                            ElseIf drAccCalendario("S___1") = accDia Then
                                accTramo = drAccCalendario("Sn___1")
                            ElseIf drAccCalendario("D___1") = accDia Then
                                accTramo = drAccCalendario("Dn___1")
                            ElseIf drAccCalendario("L___2") = accDia Then
                                accTramo = drAccCalendario("Ln___2")
                            ElseIf drAccCalendario("M___2") = accDia Then
                                accTramo = drAccCalendario("Mn___2")
                            ElseIf drAccCalendario("X___2") = accDia Then
                                accTramo = drAccCalendario("Xn___2")
                            ElseIf drAccCalendario("J___2") = accDia Then
                                accTramo = drAccCalendario("Jn___2")
                            ElseIf drAccCalendario("V___2") = accDia Then
                                accTramo = drAccCalendario("Vn___2")
                            ElseIf drAccCalendario("S___2") = accDia Then
                                accTramo = drAccCalendario("Sn___2")
                            ElseIf drAccCalendario("D___2") = accDia Then
                                accTramo = drAccCalendario("Dn___2")
                            ElseIf drAccCalendario("L___3") = accDia Then
                                accTramo = drAccCalendario("Ln___3")
                            ElseIf drAccCalendario("M___3") = accDia Then
                                accTramo = drAccCalendario("Mn___3")
                            ElseIf drAccCalendario("X___3") = accDia Then
                                accTramo = drAccCalendario("Xn___3")
                            ElseIf drAccCalendario("J___3") = accDia Then
                                accTramo = drAccCalendario("Jn___3")
                            ElseIf drAccCalendario("V___3") = accDia Then
                                accTramo = drAccCalendario("Vn___3")
                            ElseIf drAccCalendario("S___3") = accDia Then
                                accTramo = drAccCalendario("Sn___3")
                            ElseIf drAccCalendario("D___3") = accDia Then
                                accTramo = drAccCalendario("Dn___3")
                            ElseIf drAccCalendario("L___4") = accDia Then
                                accTramo = drAccCalendario("Ln___4")
                            ElseIf drAccCalendario("M___4") = accDia Then
                                accTramo = drAccCalendario("Mn___4")
                            ElseIf drAccCalendario("X___4") = accDia Then
                                accTramo = drAccCalendario("Xn___4")
                            ElseIf drAccCalendario("J___4") = accDia Then
                                accTramo = drAccCalendario("Jn___4")
                            ElseIf drAccCalendario("V___4") = accDia Then
                                accTramo = drAccCalendario("Vn___4")
                            ElseIf drAccCalendario("S___4") = accDia Then
                                accTramo = drAccCalendario("Sn___4")
                            ElseIf drAccCalendario("D___4") = accDia Then
                                accTramo = drAccCalendario("Dn___4")
                            ElseIf drAccCalendario("L___5") = accDia Then
                                accTramo = drAccCalendario("Ln___5")
                            ElseIf drAccCalendario("M___5") = accDia Then
                                accTramo = drAccCalendario("Mn___5")
                            ElseIf drAccCalendario("X___5") = accDia Then
                                accTramo = drAccCalendario("Xn___5")
                            ElseIf drAccCalendario("J___5") = accDia Then
                                accTramo = drAccCalendario("Jn___5")
                            ElseIf drAccCalendario("V___5") = accDia Then
                                accTramo = drAccCalendario("Vn___5")
                            ElseIf drAccCalendario("S___5") = accDia Then
                                accTramo = drAccCalendario("Sn___5")
                            ElseIf drAccCalendario("D___5") = accDia Then
                                accTramo = drAccCalendario("Dn___5")
                            ElseIf drAccCalendario("L___6") = accDia Then
                                accTramo = drAccCalendario("Ln___6")
                            ElseIf drAccCalendario("M___6") = accDia Then
                                accTramo = drAccCalendario("Mn___6")
                            ElseIf drAccCalendario("X___6") = accDia Then
                                accTramo = drAccCalendario("Xn___6")
                            ElseIf drAccCalendario("J___6") = accDia Then
                                accTramo = drAccCalendario("Jn___6")
                            ElseIf drAccCalendario("V___6") = accDia Then
                                accTramo = drAccCalendario("Vn___6")
                            ElseIf drAccCalendario("S___6") = accDia Then
                                accTramo = drAccCalendario("Sn___6")
                            ElseIf drAccCalendario("D___6") = accDia Then
                                accTramo = drAccCalendario("Dn___6")
                            End If
                        End While
                        ' The reader and the connection are both closed here, and the conversion
                        ' below works only on the stored text.
                        drAccCalendario.Close()
                        drAccCalendario = Nothing
                        dbCon.Close()
                        ' Only the second character of the calendar cell is used. The letters
                        ' "a" to "r" stand for 10 to 27, so one character covers 0 to 27;
                        ' digits pass through unchanged. Any other character reaches Int
                        ' unchanged and does not convert to a number. An empty value (no cell,
                        ' or an uncoloured "H " one, for today) reads no row, and access is refused.
                        accTramo = Trim(Mid(accTramo, 2, 1))
                        If accTramo = "a" Then
                            accTramo = "10"
                        ElseIf accTramo = "b" Then
                            accTramo = "11"
                        ElseIf accTramo = "c" Then
                            accTramo = "12"
                        ElseIf accTramo = "d" Then
                            accTramo = "13"
                        ElseIf accTramo = "e" Then
                            accTramo = "14"
                        ElseIf accTramo = "f" Then
                            accTramo = "15"
                        ElseIf accTramo = "g" Then
                            accTramo = "16"
                        ElseIf accTramo = "h" Then
                            accTramo = "17"
                        ElseIf accTramo = "i" Then
                            accTramo = "18"
                        ElseIf accTramo = "j" Then
                            accTramo = "19"
                        ElseIf accTramo = "k" Then
                            accTramo = "20"
                        ElseIf accTramo = "l" Then
                            accTramo = "21"
                        ElseIf accTramo = "m" Then
                            accTramo = "22"
                        ElseIf accTramo = "n" Then
                            accTramo = "23"
                        ElseIf accTramo = "o" Then
                            accTramo = "24"
                        ElseIf accTramo = "p" Then
                            accTramo = "25"
                        ElseIf accTramo = "q" Then
                            accTramo = "26"
                        ElseIf accTramo = "r" Then
                            accTramo = "27"
                        End If
                        ' Example: a second character "c" becomes "12" and then the id 13, and "5"
                        ' becomes id 6. Because of the +1, a code of 0 points at TRAMO_HORARIO id
                        ' 1.
                        If accTramo <> "" Then accTramo = Int(accTramo) + 1
                        If dbCon IsNot Nothing Then dbCon.Close()
                        dbCon.Open()
                        cmdAccTramo = New MySqlCommand()
                        cmdAccTramo.Connection = dbCon
                        ' The TRAMO_HORARIO row gives two hour windows, he1 to hs1 and he2 to hs2,
                        ' plus a laborable value. If several rows came back, the last one's values
                        ' would stay.
                        cmdAccTramo.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                        cmdAccTramo.Parameters.AddWithValue("@id", accTramo)
                        cmdAccTramo.CommandType = CommandType.Text
                        drAccTramo = cmdAccTramo.ExecuteReader()
                        While drAccTramo.Read()
                            accHe1 = drAccTramo("he1")
                            accHs1 = drAccTramo("hs1")
                            accHe2 = drAccTramo("he2")
                            accHs2 = drAccTramo("hs2")
                            accLaborable = drAccTramo("lABORABLE")
                        End While
                        drAccTramo.Close()
                        drAccTramo = Nothing
                        dbCon.Close()
                    Else
                        ' Without the calendar, acchorario11 is used directly as a horarios id.
                        ' Unlike the calendar branch, this one does not reopen dbCon, so it relies
                        ' on the connection still being open here.
                        cmdAccHorario = New MySqlCommand()
                        cmdAccHorario.Connection = dbCon
                        cmdAccHorario.CommandText = "SELECT * FROM horarios where id = @id"
                        cmdAccHorario.Parameters.AddWithValue("@id", If(acchorario11, ""))
                        cmdAccHorario.CommandType = CommandType.Text
                        drAccHorario = cmdAccHorario.ExecuteReader()
                        While drAccHorario.Read()
                            ' diaSemanaAcc picks the column prefix: 1 reads l, 2 m, 3 x, 4 j, 5 v,
                            ' 6 s and 7 d. On a Wednesday (3), for example, the hours come from
                            ' xhe1, xhs1, xhe2 and xhs2, and the flag from xl.
                            Select Case diaSemanaAcc
                                Case 1
                                    accHe1 = drAccHorario("lhe1")
                                    accHs1 = drAccHorario("lhs1")
                                    accHe2 = drAccHorario("lhe2")
                                    accHs2 = drAccHorario("lhs2")
                                    accLaborable = drAccHorario("ll")
                                Case 2
                                    accHe1 = drAccHorario("mhe1")
                                    accHs1 = drAccHorario("mhs1")
                                    accHe2 = drAccHorario("mhe2")
                                    accHs2 = drAccHorario("mhs2")
                                    accLaborable = drAccHorario("ml")
                                Case 3
                                    accHe1 = drAccHorario("xhe1")
                                    accHs1 = drAccHorario("xhs1")
                                    accHe2 = drAccHorario("xhe2")
                                    accHs2 = drAccHorario("xhs2")
                                    accLaborable = drAccHorario("xl")
                                Case 4
                                    accHe1 = drAccHorario("jhe1")
                                    accHs1 = drAccHorario("jhs1")
                                    accHe2 = drAccHorario("jhe2")
                                    accHs2 = drAccHorario("jhs2")
                                    accLaborable = drAccHorario("jl")
                                Case 5
                                    accHe1 = drAccHorario("vhe1")
                                    accHs1 = drAccHorario("vhs1")
                                    accHe2 = drAccHorario("vhe2")
                                    accHs2 = drAccHorario("vhs2")
                                    accLaborable = drAccHorario("vl")
                                Case 6
                                    accHe1 = drAccHorario("she1")
                                    accHs1 = drAccHorario("shs1")
                                    accHe2 = drAccHorario("she2")
                                    accHs2 = drAccHorario("shs2")
                                    accLaborable = drAccHorario("sl")
                                Case 7
                                    accHe1 = drAccHorario("dhe1")
                                    accHs1 = drAccHorario("dhs1")
                                    accHe2 = drAccHorario("dhe2")
                                    accHs2 = drAccHorario("dhs2")
                                    accLaborable = drAccHorario("dl")
                            End Select
                        End While
                        drAccHorario.Close()
                        drAccHorario = Nothing
                    End If
                    ' A laborable value of 0 refuses access. When no hour row was read,
                    ' accLaborable is still Nothing, which CDbl turns into 0, so a missing
                    ' schedule also refuses.
                    If CDbl(accLaborable) = 0 Then
                        b11enprocesoa = False
                        b11enprocesoa3 = True
                    Else
                        ' Cleared before the password step, and set after it when a window
                        ' matched and any password asked was right.
                        accporhora11 = False
                        ' The window tests are strict. With he1 08:00 and hs1 14:00, a read at
                        ' 09:30 matches, while one at exactly 08:00 or 14:00 does not. The second
                        ' window can match on its own, and with no match the state stays
                        ' "0,1,2,no".
                        If hora > CDate(accHe1) And hora < CDate(accHs1) Then num_menu_term_11 = "0,1,2,si"
                        If hora > CDate(accHe2) And hora < CDate(accHs2) Then num_menu_term_11 = "0,1,2,si"
                        ' For the chosen door, an otpN box holding "1" adds a password step, but
                        ' only after a window matched. The display shows the prompt, the state
                        ' becomes "0,4", and the loop keeps handling window events until
                        ' num_menu_term_11 changes. The read counts as granted only if the new
                        ' value is "0,1,2,si". linea2 is never set in this branch, so only the
                        ' prompt line reaches the display.
                        Select Case puerta11
                            Case "1"
                                If num_menu_term_11 = "0,1,2,si" And otp1.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "2"
                                If num_menu_term_11 = "0,1,2,si" And otp2.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "3"
                                If num_menu_term_11 = "0,1,2,si" And otp3.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "4"
                                If num_menu_term_11 = "0,1,2,si" And otp4.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "5"
                                If num_menu_term_11 = "0,1,2,si" And otp5.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "6"
                                If num_menu_term_11 = "0,1,2,si" And otp6.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "7"
                                If num_menu_term_11 = "0,1,2,si" And otp7.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "8"
                                If num_menu_term_11 = "0,1,2,si" And otp8.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "9"
                                If num_menu_term_11 = "0,1,2,si" And otp9.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "10"
                                If num_menu_term_11 = "0,1,2,si" And otp10.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "11"
                                If num_menu_term_11 = "0,1,2,si" And otp11.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "12"
                                If num_menu_term_11 = "0,1,2,si" And otp12.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "13"
                                If num_menu_term_11 = "0,1,2,si" And otp13.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "14"
                                If num_menu_term_11 = "0,1,2,si" And otp14.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                            Case "15"
                                If num_menu_term_11 = "0,1,2,si" And otp15.Text = "1" Then
                                    linea1 = KimLib01.StringLen20("Introduzca Password:")
                                    resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                                    num_menu_term_11 = "0,4"
                                    While num_menu_term_11 = "0,4"
                                        Application.DoEvents()
                                    End While
                                End If
                        End Select
                        ' accporhora11 becomes True when the state is "0,1,2,si" at this point.
                        ' That happens either through a window with no password step or through a
                        ' password step that ended on that value.
                        If num_menu_term_11 = "0,1,2,si" Then accporhora11 = True
                        ' A refusal sets the b11enprocesoa pair as the door and limit checks do. A
                        ' grant sets tipo11 to "Fichaje" instead, and this branch writes no clock
                        ' record.
                        If Not accporhora11 Then
                            b11enprocesoa = False
                            b11enprocesoa3 = True
                        Else
                            tipo11 = "Fichaje"
                        End If
                    End If

                Case Else
                    ' The clock path starts by closing and reopening dbCon, then looks for
                    ' incidents the user left open.
                    If dbCon IsNot Nothing Then dbCon.Close()
                    dbCon.Open()
                    cmdIncidencias2 = New MySqlCommand()
                    cmdIncidencias2.Connection = dbCon
                    cmdIncidencias2.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                    cmdIncidencias2.Parameters.AddWithValue("@codusuario", idUsuario)
                    cmdIncidencias2.CommandType = CommandType.Text
                    Try
                        drIncidencias2 = cmdIncidencias2.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' Preset to "Finalizada" so that, when the user has no open incident, the
                    ' check below falls through to the clock step.
                    estadoinc11 = "Finalizada"
                    While drIncidencias2.Read()
                        Try
                            idi_ult_inci_term11 = drIncidencias2("id")
                            inci_act_term11 = drIncidencias2("incidencia")
                            estadoinc11 = drIncidencias2("estado")
                        Catch ex As Exception
                        End Try
                    End While
                    drIncidencias2.Close()
                    drIncidencias2 = Nothing
                    dbCon.Close()
                    ' An open incident blocks the clock record. The display asks to finish it, and
                    ' the state moves to "0,0,2,1" so the next read finishes row
                    ' idi_ult_inci_term11. seg_fich11 is set to "1", and the method returns with
                    ' nothing written; the connection was already closed above.
                    If estadoinc11 = "Iniciada" Then
                        linea1 = KimLib01.StringLen20("Incidencia N. " & inci_act_term11)
                        linea2 = KimLib01.StringLen20("Iniciada, Finalizar?")
                        resultado = KBIOMAXctl11.WriteDisplay(linea1 & linea2)
                        num_menu_term_11 = "0,0,2,1"
                        seg_fich11 = "1"
                        Exit Sub
                    End If
                    If dbCon IsNot Nothing Then dbCon.Close()
                    dbCon.Open()
                    cmdUsuario = New MySqlCommand()
                    cmdUsuario.Connection = dbCon
                    cmdUsuario.CommandText = "SELECT * FROM usuarios where id = @id"
                    cmdUsuario.Parameters.AddWithValue("@id", idUsuario)
                    cmdUsuario.CommandType = CommandType.Text
                    Try
                        drUsuario = cmdUsuario.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' With no user row, the loop body never runs: df is not toggled, tipoES stays
                    ' Nothing, and the clock record below is still written with the Estado11 and
                    ' horario code left by an earlier call.
                    While drUsuario.Read()
                        nhorariora_usu_term11 = drUsuario("horario")
                        ' The df update runs on dbCon2 because dbCon is still busy with the open
                        ' drUsuario reader, and a MySQL connection accepts no other command while
                        ' a reader is open on it. dbCon2 is closed and reopened for each user row
                        ' read.
                        If dbCon2 IsNot Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        valorDF = drUsuario("df")
                        ' A df of "d" makes this read an exit and flips the flag to "f"; "f" makes
                        ' it an entry and flips it to "d". Both tests read the local valorDF, not
                        ' the updated row, so only one fires. Any other value fires neither:
                        ' tipoES stays Nothing, so ES is stored empty, and Estado11 keeps its
                        ' earlier value, which then chooses the lateness branch below.
                        If valorDF = "d" Then
                            tipoES = "Salida"
                            cmdSalida = New MySqlCommand()
                            cmdSalida.CommandText = "update usuarios set DF= 'f' Where ID = @id"
                            cmdSalida.Parameters.AddWithValue("@id", CStr(idUsuario))
                            cmdSalida.CommandType = CommandType.Text
                            cmdSalida.Connection = dbCon2
                            cmdSalida.ExecuteNonQuery()
                            Estado11 = "Salida"
                        End If
                        If valorDF = "f" Then
                            tipoES = "Entrada"
                            cmdEntrada = New MySqlCommand()
                            cmdEntrada.CommandText = "update usuarios set DF= 'd' Where ID = @id"
                            cmdEntrada.Parameters.AddWithValue("@id", CStr(idUsuario))
                            cmdEntrada.CommandType = CommandType.Text
                            cmdEntrada.Connection = dbCon2
                            cmdEntrada.ExecuteNonQuery()
                            Estado11 = "Entrada"
                        End If
                        dbCon2.Close()
                    End While
                    drUsuario.Close()
                    drUsuario = Nothing
                    dbCon.Close()
                    fechaHoy = Now.Date
                    ' FirstDayOfWeek.Monday makes Monday 1, which reads the l columns, and
                    ' Sunday 7, which reads the d columns.
                    diaSemana = Weekday(fechaHoy, FirstDayOfWeek.Monday)
                    If My.Settings.Usar_calendario Then
                        ' This is the same calendar lookup as in the access branch, except that
                        ' CODIGO_CALENDARIO is the user's own horario code rather than a door's.
                        ' In March, for example, numMes is "3" and mes becomes "MARZO".
                        numMes = Now.Month
                        dia = Now.Day
                        Select Case numMes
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
                        If dbCon IsNot Nothing Then dbCon.Close()
                        dbCon.Open()
                        cmdCalendario = New MySqlCommand()
                        cmdCalendario.Connection = dbCon
                        cmdCalendario.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                        cmdCalendario.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term11, ""))
                        cmdCalendario.Parameters.AddWithValue("@mes", If(mes, ""))
                        cmdCalendario.CommandType = CommandType.Text
                        drCalendario = cmdCalendario.ExecuteReader()
                        ' Cells are tested in the same fixed order as in the access branch. Within
                        ' a row the first cell equal to today's day number gives tramo, and a
                        ' later matching row overrides it.
                        While drCalendario.Read()
                            If drCalendario("L___1") = dia Then
                                tramo = drCalendario("Ln___1")
                            ElseIf drCalendario("M___1") = dia Then
                                tramo = drCalendario("Mn___1")
                            ElseIf drCalendario("X___1") = dia Then
                                tramo = drCalendario("Xn___1")
                            ElseIf drCalendario("J___1") = dia Then
                                tramo = drCalendario("Jn___1")
                            ElseIf drCalendario("V___1") = dia Then
                                tramo = drCalendario("Vn___1")
                            ElseIf drCalendario("S___1") = dia Then
                                tramo = drCalendario("Sn___1")
                            ElseIf drCalendario("D___1") = dia Then
                                tramo = drCalendario("Dn___1")
                            ElseIf drCalendario("L___2") = dia Then
                                tramo = drCalendario("Ln___2")
                            ElseIf drCalendario("M___2") = dia Then
                                tramo = drCalendario("Mn___2")
                            ElseIf drCalendario("X___2") = dia Then
                                tramo = drCalendario("Xn___2")
                            ElseIf drCalendario("J___2") = dia Then
                                tramo = drCalendario("Jn___2")
                            ElseIf drCalendario("V___2") = dia Then
                                tramo = drCalendario("Vn___2")
                            ElseIf drCalendario("S___2") = dia Then
                                tramo = drCalendario("Sn___2")
                            ElseIf drCalendario("D___2") = dia Then
                                tramo = drCalendario("Dn___2")
                            ElseIf drCalendario("L___3") = dia Then
                                tramo = drCalendario("Ln___3")
                            ElseIf drCalendario("M___3") = dia Then
                                tramo = drCalendario("Mn___3")
                            ElseIf drCalendario("X___3") = dia Then
                                tramo = drCalendario("Xn___3")
                            ElseIf drCalendario("J___3") = dia Then
                                tramo = drCalendario("Jn___3")
                            ElseIf drCalendario("V___3") = dia Then
                                tramo = drCalendario("Vn___3")
                            ElseIf drCalendario("S___3") = dia Then
                                tramo = drCalendario("Sn___3")
                            ElseIf drCalendario("D___3") = dia Then
                                tramo = drCalendario("Dn___3")
                            ElseIf drCalendario("L___4") = dia Then
                                tramo = drCalendario("Ln___4")
                            ElseIf drCalendario("M___4") = dia Then
                                tramo = drCalendario("Mn___4")
                            ElseIf drCalendario("X___4") = dia Then
                                tramo = drCalendario("Xn___4")
                            ElseIf drCalendario("J___4") = dia Then
                                tramo = drCalendario("Jn___4")
                            ElseIf drCalendario("V___4") = dia Then
                                tramo = drCalendario("Vn___4")
                            ElseIf drCalendario("S___4") = dia Then
                                tramo = drCalendario("Sn___4")
                            ElseIf drCalendario("D___4") = dia Then
                                tramo = drCalendario("Dn___4")
                            ElseIf drCalendario("L___5") = dia Then
                                tramo = drCalendario("Ln___5")
                            ElseIf drCalendario("M___5") = dia Then
                                tramo = drCalendario("Mn___5")
                            ElseIf drCalendario("X___5") = dia Then
                                tramo = drCalendario("Xn___5")
                            ElseIf drCalendario("J___5") = dia Then
                                tramo = drCalendario("Jn___5")
                            ElseIf drCalendario("V___5") = dia Then
                                tramo = drCalendario("Vn___5")
                            ElseIf drCalendario("S___5") = dia Then
                                tramo = drCalendario("Sn___5")
                            ElseIf drCalendario("D___5") = dia Then
                                tramo = drCalendario("Dn___5")
                            ElseIf drCalendario("L___6") = dia Then
                                tramo = drCalendario("Ln___6")
                            ElseIf drCalendario("M___6") = dia Then
                                tramo = drCalendario("Mn___6")
                            ElseIf drCalendario("X___6") = dia Then
                                tramo = drCalendario("Xn___6")
                            ElseIf drCalendario("J___6") = dia Then
                                tramo = drCalendario("Jn___6")
                            ElseIf drCalendario("V___6") = dia Then
                                tramo = drCalendario("Vn___6")
                            ElseIf drCalendario("S___6") = dia Then
                                tramo = drCalendario("Sn___6")
                            ElseIf drCalendario("D___6") = dia Then
                                tramo = drCalendario("Dn___6")
                            End If
                        End While
                        drCalendario.Close()
                        drCalendario = Nothing
                        dbCon.Close()
                        ' The same conversion as for accTramo: take the second character, map
                        ' "a" to "r" to 10 to 27, then add one to get the TRAMO_HORARIO id. With
                        ' no cell for today there is no slot, and no lateness is stored.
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
                        ' Example: a second character "a" becomes "10" and then id 11, while "0"
                        ' becomes id 1.
                        If tramo <> "" Then tramo = Int(tramo) + 1
                        If dbCon IsNot Nothing Then dbCon.Close()
                        dbCon.Open()
                        cmdTramo = New MySqlCommand()
                        cmdTramo.Connection = dbCon
                        cmdTramo.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                        cmdTramo.Parameters.AddWithValue("@id", tramo)
                        cmdTramo.CommandType = CommandType.Text
                        drTramo = cmdTramo.ExecuteReader()
                        ' If several rows shared this id, the last one read would supply the
                        ' hours.
                        While drTramo.Read()
                            he1 = drTramo("he1")
                            hs1 = drTramo("hs1")
                            he2 = drTramo("he2")
                            hs2 = drTramo("hs2")
                            laborable = drTramo("lABORABLE")
                        End While
                        drTramo.Close()
                        drTramo = Nothing
                        dbCon.Close()
                    Else
                        ' Without the calendar, the user's horario code is used directly as a
                        ' horarios id, and the weekday columns give the day's hours.
                        If dbCon IsNot Nothing Then dbCon.Close()
                        dbCon.Open()
                        cmdHorario = New MySqlCommand()
                        cmdHorario.Connection = dbCon
                        cmdHorario.CommandText = "SELECT * FROM horarios where id = @id"
                        cmdHorario.Parameters.AddWithValue("@id", If(nhorariora_usu_term11, ""))
                        cmdHorario.CommandType = CommandType.Text
                        drHorario = cmdHorario.ExecuteReader()
                        While drHorario.Read()
                            ' This uses the same weekday mapping as the access branch. On a
                            ' Saturday diaSemana is 6, and the she1, shs1, she2, shs2 and sl
                            ' columns are read.
                            Select Case diaSemana
                                Case 1
                                    he1 = drHorario("lhe1")
                                    hs1 = drHorario("lhs1")
                                    he2 = drHorario("lhe2")
                                    hs2 = drHorario("lhs2")
                                    laborable = drHorario("ll")
                                Case 2
                                    he1 = drHorario("mhe1")
                                    hs1 = drHorario("mhs1")
                                    he2 = drHorario("mhe2")
                                    hs2 = drHorario("mhs2")
                                    laborable = drHorario("ml")
                                Case 3
                                    he1 = drHorario("xhe1")
                                    hs1 = drHorario("xhs1")
                                    he2 = drHorario("xhe2")
                                    hs2 = drHorario("xhs2")
                                    laborable = drHorario("xl")
                                Case 4
                                    he1 = drHorario("jhe1")
                                    hs1 = drHorario("jhs1")
                                    he2 = drHorario("jhe2")
                                    hs2 = drHorario("jhs2")
                                    laborable = drHorario("jl")
                                Case 5
                                    he1 = drHorario("vhe1")
                                    hs1 = drHorario("vhs1")
                                    he2 = drHorario("vhe2")
                                    hs2 = drHorario("vhs2")
                                    laborable = drHorario("vl")
                                Case 6
                                    he1 = drHorario("she1")
                                    hs1 = drHorario("shs1")
                                    he2 = drHorario("she2")
                                    hs2 = drHorario("shs2")
                                    laborable = drHorario("sl")
                                Case 7
                                    he1 = drHorario("dhe1")
                                    hs1 = drHorario("dhs1")
                                    he2 = drHorario("dhe2")
                                    hs2 = drHorario("dhs2")
                                    laborable = drHorario("dl")
                            End Select
                        End While
                        drHorario.Close()
                        drHorario = Nothing
                        dbCon.Close()
                    End If
                    ' An entry is measured against he1 while the time is before hs1, otherwise
                    ' against he2 while it is before hs2. At or after hs2, or with no slot for
                    ' today (the hours then stay unset), both are stored as 00:00 and the display
                    ' shows the current date and time. Example: with he1 08:00 and hs1 14:00, a
                    ' clock-in at 08:12 takes the late branch with sTiempo(08:00, 08:12). At 07:50
                    ' it takes the early branch with sTiempo(07:50, 08:00).
                    retraso = CDate("00:00")
                    anticipo = CDate("00:00")
                    ' tiempo_fichaje_term11 starts as the current date and time text. Only a
                    ' matched branch with mostrar_llt_sp set to "1" replaces it with a Llega or
                    ' Sale label followed by the difference.
                    tiempo_fichaje_term11 = Now.ToString
                    ' Choosing on an empty string when hs1 is Nothing keeps both cases from
                    ' running, so CDate is never applied to unread hours. The same happens for an
                    ' Estado11 that is neither "Entrada" nor "Salida".
                    Select Case If(hs1 Is Nothing, "", Estado11)
                        Case "Entrada"
                            ' In each sTiempo call of this Select, the earlier of the two times is
                            ' passed first, so the argument order flips between the late and early
                            ' branches. The result text is turned back into a Date by CDate and
                            ' kept in retraso or anticipo.
                            If hora < CDate(hs1) Then
                                If hora > CDate(he1) Then
                                    horaRef = CDate(he1)
                                    diferencia = CDate(sTiempo(horaRef, hora))
                                    retraso = diferencia
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term11 = "Llega Tarde " & diferencia
                                    Else
                                        tiempo_fichaje_term11 = Now.ToString
                                    End If
                                Else
                                    horaRef = CDate(he1)
                                    diferencia = CDate(sTiempo(hora, horaRef))
                                    retraso = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term11 = "Llega Pronto " & diferencia
                                    Else
                                        tiempo_fichaje_term11 = Now.ToString
                                    End If
                                    anticipo = diferencia
                                End If
                            Else
                                ' At or after hs1, the second window is used. With he2 16:00 and
                                ' hs2 20:00, an entry at 16:20 is late against 16:00, and one at
                                ' 15:45 is early against 16:00.
                                If hora < CDate(hs2) Then
                                    If hora > CDate(he2) Then
                                        horaRef = CDate(he2)
                                        diferencia = CDate(sTiempo(horaRef, hora))
                                        retraso = diferencia
                                        anticipo = CDate("00:00")
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term11 = "Llega Tarde " & diferencia
                                        Else
                                            tiempo_fichaje_term11 = Now.ToString
                                        End If
                                    Else
                                        horaRef = CDate(he2)
                                        diferencia = CDate(sTiempo(hora, horaRef))
                                        retraso = CDate("00:00")
                                        anticipo = diferencia
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term11 = "Llega Pronto " & diferencia
                                        Else
                                            tiempo_fichaje_term11 = Now.ToString
                                        End If
                                    End If
                                End If
                            End If
                        ' For exits the two stored fields swap meaning. Time left before the
                        ' end of a shift goes into retraso, and time stayed after it goes into
                        ' anticipo. A read exactly at he2 matches neither outer branch, so
                        ' retraso and anticipo are stored as 00:00.
                        Case "Salida"
                            ' Example with hs1 14:00, he2 16:00 and hs2 20:00. Leaving at 13:40
                            ' stores retraso from sTiempo(13:40, 14:00), and leaving at 15:00
                            ' stores anticipo from sTiempo(14:00, 15:00). Leaving at 19:00 stores
                            ' retraso from sTiempo(19:00, 20:00), and leaving at 20:30 stores
                            ' anticipo from sTiempo(20:00, 20:30). Any exit before he2 is measured
                            ' against hs1.
                            If hora < CDate(he2) Then
                                If hora < CDate(hs1) Then
                                    horaRef = CDate(hs1)
                                    diferencia = CDate(sTiempo(hora, horaRef))
                                    retraso = diferencia
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term11 = "Sale Pronto " & diferencia
                                    Else
                                        tiempo_fichaje_term11 = Now.ToString
                                    End If
                                Else
                                    horaRef = CDate(hs1)
                                    diferencia = CDate(sTiempo(horaRef, hora))
                                    retraso = CDate("00:00")
                                    anticipo = diferencia
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term11 = "Sale Tarde " & diferencia
                                    Else
                                        tiempo_fichaje_term11 = Now.ToString
                                    End If
                                End If
                            Else
                                If hora > CDate(he2) Then
                                    If hora < CDate(hs2) Then
                                        horaRef = CDate(hs2)
                                        diferencia = CDate(sTiempo(hora, horaRef))
                                        retraso = diferencia
                                        anticipo = CDate("00:00")
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term11 = "Sale Pronto " & diferencia
                                        Else
                                            tiempo_fichaje_term11 = Now.ToString
                                        End If
                                    Else
                                        horaRef = CDate(hs2)
                                        diferencia = CDate(sTiempo(horaRef, hora))
                                        retraso = CDate("00:00")
                                        anticipo = diferencia
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term11 = "Sale Tarde " & diferencia
                                        Else
                                            tiempo_fichaje_term11 = Now.ToString
                                        End If
                                    End If
                                End If
                            End If
                    End Select
                    ' The record is written on a freshly reopened connection, with hora, retraso
                    ' and anticipo as CStr text of time-only dates and ES taken from tipoES. The
                    ' insert is also reached when the day has no hours, with both differences then
                    ' at 00:00.
                    If dbCon IsNot Nothing Then dbCon.Close()
                    dbCon.Open()
                    cmdFichaje = New MySqlCommand()
                    cmdFichaje.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
                    cmdFichaje.Parameters.AddWithValue("@codusuario", CStr(idUsuario))
                    cmdFichaje.Parameters.AddWithValue("@usuario", If(nom_usu_term11, ""))
                    cmdFichaje.Parameters.AddWithValue("@fecha", fecha)
                    cmdFichaje.Parameters.AddWithValue("@hora", CStr(hora))
                    cmdFichaje.Parameters.AddWithValue("@retraso", CStr(retraso))
                    cmdFichaje.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                    cmdFichaje.Parameters.AddWithValue("@es", If(tipoES, ""))
                    cmdFichaje.CommandType = CommandType.Text
                    cmdFichaje.Connection = dbCon
                    cmdFichaje.ExecuteNonQuery()
                    dbCon.Close()
                    ' The status label and balloon show Estado11, which a df value other than "d"
                    ' or "f" leaves at its earlier value.
                    ToolStripStatusLabel1.Text = "Ultimo registro " & Estado11 & " " & nom_usu_term11 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                    NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado11 & " " & nom_usu_term11 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
            End Select
        End If
    End Sub

End Class
