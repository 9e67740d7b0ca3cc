' Records one terminal event for user x, choosing the action from the menu state string
' num_menu_term_12: toggling or finishing a manual incident, logging an automatic timed incident,
' checking door access against a schedule, or by default storing an entry or exit punch. The
' branches share form fields with the terminal's other handlers, such as the state string, the
' open incident's id and number, the user name, the door and the schedule windows. Rows go to the
' MySQL tables incidencias, List_inc_temp and fichajes, and messages go to the device display,
' status bar and tray balloon. Schedules come from horarios, or from CALENDARIO and TRAMO_HORARIO
' when Usar_calendario is on.
Imports VelveNor.EvvetiaLib01
Imports System.threading
Imports KBioAPI.ComponentBase.DeviceManagement
Imports KBioAPI.ComponentBase.DeviceManagement.FingerprintReader
Imports KBioAPI.ComponentBase
Imports KBioAPI.FingerprintAlgorithms.BSP.NITGEN.SDK.NITGEN
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports System.Web
Imports KBioAPI.FingerprintAlgorithms.COMM.NITGEN.SDK.NITGEN
Imports System.Drawing.Printing

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x is the user id. It is codusuario in incidencias and fichajes and id in usuarios. Some
    ''' queries concatenate it into the SQL text and others bind it as a parameter. Because it is an
    ''' Integer, the concatenated text only ever holds digits. The sub returns nothing. Its effects
    ''' are the rows it writes, the state string it leaves behind and, in the access case, the
    ''' b12enprocesoa pair and tipo12.
    ''' </summary>
    Private Sub anotar_fichaje12(ByVal x As Integer)

        ' Set to "Entrada" or "Salida" only in the punch branch and written to the ES column. It
        ' stays Nothing when the user's df flag holds neither value, and the insert then stores an
        ' empty string in its place.
        Dim categoria As String
        ' Entry/exit flag read from usuarios.df. "d" means this punch is an exit and "f" means it
        ' is an entry, and the flag is flipped on every punch.
        Dim df As String
        Dim fecha As String
        ' Holds the time of day as a Date with no date part, built from TimeSpan text further
        ' down. It is compared with the schedule strings and stored through CStr, which for a
        ' date-less Date prints only the time.
        Dim time2 As DateTime
        Dim mes As String
        Dim dia_numero As String
        ' Start and end of the two daily windows as text, read from horarios or TRAMO_HORARIO.
        ' They stay Nothing when no schedule row is read, which the punch branch checks through
        ' tramo1_final.
        Dim tramo1_inicial As String
        Dim tramo1_final As String
        Dim tramo2_inicial As String
        Dim tramo2_final As String
        ' Working-day flag from the schedule row. In the access case a value of 0 refuses the pass
        ' before the time windows are looked at.
        Dim calendario As String
        ' Day code taken from a CALENDARIO cell. Only its second character is used, and that
        ' character selects the TRAMO_HORARIO row.
        Dim Lab_cas_des As String

        ' Closing first lets the Open below succeed whatever state an earlier call left the shared
        ' connection in, because opening an already open connection raises an error.
        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()


        ' fecha and time2 are taken once here and are the values stored in the fecha and hora
        ' columns further down. The status and balloon texts read Now again when they are built.
        Dim hora_actual12 As Date
        hora_actual12 = Now()
        'Calculo la fecha actual
        fecha = Format((hora_actual12.Date), "yyyy/MM/dd")
        'Calculo el tiempo de la fecha actual
        hora_actual12 = Now
        Dim NowTime2 As TimeSpan = hora_actual12.TimeOfDay
        ' Assigning the TimeSpan text to a Date keeps only the time of day. A punch at 10:15:30
        ' therefore compares as 10:15:30 against schedule strings such as "08:00", with no date
        ' getting in the way.
        time2 = NowTime2.ToString

        ' Under "Comprobando" nothing is recorded. The call only reopens the connection and
        ' returns.
        If tipo12 = "Comprobando" Then
            'Ya se ha comprobado si existe perfil

        Else
            ' Each case works from the state the terminal menu left and usually writes the next
            ' state before returning. The access case reports a refusal through b12enprocesoa and
            ' b12enprocesoa3. The punch case leaves the state unchanged unless an open incident
            ' stops it.
            Select Case num_menu_term_12
                ' Manual incident toggle for the number chosen on the terminal, inci_term12. An
                ' open incident with the same number is closed at once. An open incident with a
                ' different number makes the terminal ask before closing it. When nothing is open,
                ' inci_term12 is started.
                Case "0,0,2" 'Hay cuenta sigue comprobando fichajes e incidencias

                    Dim cmd_incid_abierta3 As New MySqlCommand
                    cmd_incid_abierta3.Connection = dbCon
                    cmd_incid_abierta3.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmd_incid_abierta3.CommandType = CommandType.Text
                    Dim r_incid_abierta3 As IDataReader
                    ' If the query fails, the error text is logged through insertar_notificacion
                    ' and the sub returns with num_menu_term_12 unchanged and no row written.
                    Try
                        r_incid_abierta3 = cmd_incid_abierta3.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString(), "0")
                        Exit Sub
                    End Try

                    ' Cleared first so that a user with no incident rows falls to the Else branch
                    ' and gets a new incident. After the loop the variables hold the id, number
                    ' and state of the last row the reader returned, the newest open one by id.
                    idi_ult_inci_term12 = ""
                    inci_act_term12 = ""
                    estadoinc12 = ""

                    While r_incid_abierta3.Read()
                        ' A row whose columns fail to convert leaves the values from the previous
                        ' row in place. The error is discarded and reading goes on.
                        Try
                            idi_ult_inci_term12 = r_incid_abierta3.Item("id")
                            inci_act_term12 = r_incid_abierta3.Item("incidencia")
                            estadoinc12 = r_incid_abierta3.Item("estado")
                        Catch ex As Exception

                        End Try

                    End While
                    ' The reader is closed before the update or insert below, because the
                    ' connection cannot run another command while a reader is still open on it.
                    r_incid_abierta3.Close()
                    r_incid_abierta3 = Nothing
                    ' estadoinc12 can only be "Iniciada" or empty here, because the query reads
                    ' nothing but open rows and the variable was cleared before the loop.
                    If estadoinc12 = "Iniciada" Then
                        ' Example: incident 3 is open and the user chose 5. The display shows
                        ' "Incidencia N. 3" and "Iniciada, Finalizar?" and the call stops at the
                        ' confirmation state without touching the database.
                        If inci_act_term12 <> inci_term12 Then

                            Dim textox As String = "Incidencia N. " & inci_act_term12
                            Dim Codigo_LCD_incidencia_act_texto As String = StringLen20(textox)
                            textox = "Iniciada, Finalizar?"
                            Dim Codigo_LCD_En_curso2 As String = StringLen20(textox)

                            ' Both texts go to the terminal display in one WriteDisplay call, the
                            ' incident line first and the question second.
                            Dim ret12incac As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_incidencia_act_texto + Codigo_LCD_En_curso2)

                            ' "0,0,2,1" sends the next call to the finish case, which closes the
                            ' row whose id was saved in idi_ult_inci_term12 just above.
                            num_menu_term_12 = "0,0,2,1"

                        Else

                            ' Same number as the open incident: close it immediately, stamping
                            ' hora_final with time2 and matching the row by the id read in the
                            ' loop.
                            Dim fini_inci_term5 As New MySqlCommand

                            fini_inci_term5.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            fini_inci_term5.Parameters.AddWithValue("@hora_final", CStr(time2))
                            fini_inci_term5.Parameters.AddWithValue("@id", idi_ult_inci_term12)
                            fini_inci_term5.CommandType = CommandType.Text
                            fini_inci_term5.Connection = dbCon
                            fini_inci_term5.ExecuteNonQuery()

                            estinciden_term12 = "Fin"
                            ' Here inci_term12 equals the open number, so the status text names
                            ' the incident that was just closed.
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                            ' The balloon is shown unless the no_globos setting is "1", while the
                            ' status bar text is always updated. The same rule holds for every
                            ' notice in this sub.
                            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                            ' "0,0,2,1,1" marks the manual incident action as finished for this
                            ' pass.
                            num_menu_term_12 = "0,0,2,1,1"

                        End If

                    Else

                        ' No open incident: inci_term12 starts now, with fecha and time2 as its
                        ' start. hora_final stays empty until a later pass closes the row.
                        Dim inci_nueva_term5 As New MySqlCommand
                        inci_nueva_term5.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        inci_nueva_term5.Parameters.AddWithValue("@codusuario", x)
                        inci_nueva_term5.Parameters.AddWithValue("@usuario", nom_usu_term12)
                        inci_nueva_term5.Parameters.AddWithValue("@fecha", fecha)
                        inci_nueva_term5.Parameters.AddWithValue("@hora_inicio", CStr(time2))
                        inci_nueva_term5.Parameters.AddWithValue("@incidencia", inci_term12)
                        inci_nueva_term5.CommandType = CommandType.Text
                        inci_nueva_term5.Connection = dbCon
                        inci_nueva_term5.ExecuteNonQuery()

                        estinciden_term12 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                        num_menu_term_12 = "0,0,2,1,1"

                    End If

                ' Confirmation step after the display asked "Finalizar?". The incident closed is
                ' the one whose id was saved by the "0,0,2" case or by the punch case, both of
                ' which stop at "0,0,2,1".
                Case "0,0,2,1" 'Hay cuenta sigue comprobando fichajes e incidencias 'Iniciada finalizar?

                    Dim fini_inci_term5 As New MySqlCommand

                    fini_inci_term5.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    fini_inci_term5.Parameters.AddWithValue("@hora_final", CStr(time2))
                    ' idi_ult_inci_term12 is a form field. This update depends on the id left
                    ' there by the earlier call that set this state, because nothing is read again
                    ' here.
                    fini_inci_term5.Parameters.AddWithValue("@id", idi_ult_inci_term12)
                    fini_inci_term5.CommandType = CommandType.Text
                    fini_inci_term5.Connection = dbCon
                    fini_inci_term5.ExecuteNonQuery()

                    estinciden_term12 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                    ' Same end state as the manual toggle, so the menu treats a confirmed close
                    ' like an immediate one.
                    num_menu_term_12 = "0,0,2,1,1"

                    ' This is the only case that calls ShowWelcome12 afterwards, passing the user
                    ' name kept in nom_usu_term12.
                    Call ShowWelcome12(nom_usu_term12)

                ' Automatic incident: the row is stored already finished, with an end time
                ' computed from the configured duration of inci_term12, so nobody has to come back
                ' to close it.
                Case "0,0b,2" 'Hay cuenta sigue comprobando fichajes e incidencias 'o incidencia automatica (fichaje con salida)

                    '1) Sacar el tiempo que dura la incidencia
                    '2) Crear campo log y en horautorizada sacar horaactual + tiempo de incidencia
                    '3) insertar registro en fichaje

                    tiemp_inci_term12 = sacar_tiempo_inci_temp(inci_term12)
                    dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                    ' The base is Now, not time2; only its time of day is stored below.
                    Dim hora_ff_inci As DateTime = Now.AddMinutes(tiemp_inci_term12)

                    ' The stored number gets an "A" prefix, so incident 7 is saved as "A7".
                    ' Because the row is written as 'Finalizada', the open-incident queries in
                    ' this sub never read it.
                    Dim inci_nueva_term5 As New MySqlCommand
                    inci_nueva_term5.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                    inci_nueva_term5.Parameters.AddWithValue("@codusuario", x)
                    inci_nueva_term5.Parameters.AddWithValue("@usuario", nom_usu_term12)
                    inci_nueva_term5.Parameters.AddWithValue("@fecha", fecha)
                    inci_nueva_term5.Parameters.AddWithValue("@hora_inicio", CStr(time2))
                    ' Like hora_inicio, hora_final gets only the time of hora_ff_inci. A start of
                    ' 10:00:00 with 15 minutes ends at 10:15:00.
                    inci_nueva_term5.Parameters.AddWithValue("@hora_final", CStr(CDate(hora_ff_inci.TimeOfDay.ToString)))
                    inci_nueva_term5.Parameters.AddWithValue("@incidencia", "A" & inci_term12)
                    inci_nueva_term5.CommandType = CommandType.Text
                    inci_nueva_term5.Connection = dbCon
                    inci_nueva_term5.ExecuteNonQuery()

                    ' List_inc_temp gets the chosen number without the prefix, the user name and
                    ' the full end date and time. A 15-minute incident started at 23:50 stores
                    ' hora_final 00:05:00 under today's fecha in incidencias, while List_inc_temp
                    ' gets the next day's date.
                    Dim ins_inci_term5 As New MySqlCommand
                    ins_inci_term5.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                    ins_inci_term5.Parameters.AddWithValue("@n_inci", inci_term12)
                    ins_inci_term5.Parameters.AddWithValue("@n_emple", nom_usu_term12)
                    ins_inci_term5.Parameters.AddWithValue("@hora", CStr(hora_ff_inci))
                    ins_inci_term5.CommandType = CommandType.Text
                    ins_inci_term5.Connection = dbCon
                    ins_inci_term5.ExecuteNonQuery()

                    ' The status text carries the duration, for example "Incidencia Automatica 15
                    ' min" for a 15-minute incident.
                    estinciden_term12 = "Incidencia Automatica " & tiemp_inci_term12 & " min"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term12 & " Estado " & estinciden_term12 & " " & nom_usu_term12 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                    ' The automatic path ends in "0,0b,2,1,1", which is kept apart from the manual
                    ' cases' "0,0,2,1,1".
                    num_menu_term_12 = "0,0b,2,1,1"

                ' Door access check for the door in puerta12. To pass, the door must have access
                ' control on, the user must be under the daily and monthly pass limits, today must
                ' be a working day in the door's schedule and the time must fall inside one of its
                ' windows. Some doors also require a password.
                Case "0,1,2", "0,1,2,2,si"

                    ' Set first so that a pass that matches no window ends with "0,1,2,no". Only a
                    ' window match below replaces it with "0,1,2,si".
                    num_menu_term_12 = "0,1,2,no"

                    'Miro que horas tiene asignada la puerta en la que estamos para poder hacerlo correctamente
                    Dim puernum2 As String
                    puernum2 = puerta12
                    ' Doors 1 to 15 each have an enable flag siacczN and a schedule id hacczN. A
                    ' disabled door refuses at once. A door value outside 1 to 15 matches no case,
                    ' and acchorario12 keeps whatever value it already held.
                    Select Case puernum2
                        Case "1"
                            If siaccz1 = 1 Then
                                acchorario12 = haccz1
                            Else
                                ' A refusal is reported by clearing b12enprocesoa and setting
                                ' b12enprocesoa3. The same pair is set at every refusal in this
                                ' case.
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "2"
                            If siaccz2 = 1 Then
                                acchorario12 = haccz2
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "3"
                            If siaccz3 = 1 Then
                                acchorario12 = haccz3
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "4"
                            If siaccz4 = 1 Then
                                acchorario12 = haccz4
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "5"
                            If siaccz5 = 1 Then
                                acchorario12 = haccz5
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "6"
                            If siaccz6 = 1 Then
                                acchorario12 = haccz6
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "7"
                            If siaccz7 = 1 Then
                                acchorario12 = haccz7
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "8"
                            If siaccz8 = 1 Then
                                acchorario12 = haccz8
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "9"
                            If siaccz9 = 1 Then
                                acchorario12 = haccz9
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "10"
                            If siaccz10 = 1 Then
                                acchorario12 = haccz10
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "11"
                            If siaccz11 = 1 Then
                                acchorario12 = haccz11
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "12"
                            If siaccz12 = 1 Then
                                acchorario12 = haccz12
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "13"
                            If siaccz13 = 1 Then
                                acchorario12 = haccz13
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "14"
                            If siaccz14 = 1 Then
                                acchorario12 = haccz14
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "15"
                            If siaccz15 = 1 Then
                                acchorario12 = haccz15
                            Else
                                b12enprocesoa = False
                                b12enprocesoa3 = True
                                Exit Sub
                            End If
                    End Select

                    Dim Maximo_Accesos_dia As Integer
                    Dim Maximo_Accesos_mes As Integer

                    ' Passes already counted for today. The limit applies only when max_acc_dia_12
                    ' is above zero, and Int drops any fraction from it. With a limit of 3, a
                    ' count of 3 refuses and a count of 2 lets the check go on.
                    Maximo_Accesos_dia = buscar_numero_pases_dia(x, fecha, "")
                    If max_acc_dia_12 > 0 Then
                        If Maximo_Accesos_dia >= Int(max_acc_dia_12) Then
                            b12enprocesoa = False
                            b12enprocesoa3 = True
                            Exit Sub
                        End If
                    End If

                    ' The same rule applies per month with max_acc_mes_12. A limit of zero means
                    ' no monthly limit.
                    Maximo_Accesos_mes = buscar_numero_pases_mes(x)
                    If max_acc_mes_12 > 0 Then
                        If Maximo_Accesos_mes >= Int(max_acc_mes_12) Then
                            b12enprocesoa = False
                            b12enprocesoa3 = True
                            Exit Sub
                        End If
                    End If

                    Dim fecfh As Date = Now()
                    ' DayOfWeek gives 0 for Sunday, which is moved to 7. Days then run from 1 for
                    ' Monday to 7 for Sunday, matching the order of the l, m, x, j, v, s, d column
                    ' groups used in the horarios branch.
                    Dim dia_semana As String = CStr(fecfh.DayOfWeek)
                    If dia_semana = "0" Then dia_semana = "7"

                    ' With the calendar setting on, today's windows come from the month grid in
                    ' CALENDARIO and a slot row in TRAMO_HORARIO. Otherwise they come from the
                    ' weekly row in horarios.
                    If My.Settings.Usar_calendario = True Then

                        ' Month and day arrive as numbers turned into text, so mes holds "1" to
                        ' "12" until the Select replaces it with the upper-case month name stored
                        ' in the MES column.
                        mes = Now().Month
                        dia_numero = Now.Day


                        Select Case mes
                            Case "1" : mes = "ENERO"
                            Case "2" : mes = "FEBRERO"
                            Case "3" : mes = "MARZO"
                            Case "4" : mes = "ABRIL"
                            Case "5" : mes = "MAYO"
                            Case "6" : mes = "JUNIO"
                            Case "7" : mes = "JULIO"
                            Case "8" : mes = "AGOSTO"
                            Case "9" : mes = "SEPTIEMBRE"
                            Case "10" : mes = "OCTUBRE"
                            Case "11" : mes = "NOVIEMBRE"
                            Case "12" : mes = "DICIEMBRE"
                        End Select

                        If dbCon IsNot Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()

                        Dim que_ent_cada_term5 As New MySqlCommand
                        que_ent_cada_term5.Connection = dbCon
                        ' One row per calendar code and month. In this case the door's schedule
                        ' id, acchorario12, is used as CODIGO_CALENDARIO.
                        que_ent_cada_term5.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                        que_ent_cada_term5.Parameters.AddWithValue("@codigo", acchorario12)
                        que_ent_cada_term5.Parameters.AddWithValue("@mes", mes)
                        que_ent_cada_term5.CommandType = CommandType.Text
                        Dim ent_cada_term5 As IDataReader = que_ent_cada_term5.ExecuteReader()

                        While ent_cada_term5.Read()

                            ' L___1 to D___6 hold the day numbers of the six week rows of the
                            ' month grid, and Ln___k to Dn___k hold each day's code. Within a row
                            ' the first cell equal to today's day wins. If several rows match, the
                            ' last row read decides.
                            If ent_cada_term5.Item("L___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Ln___1")
                            ElseIf ent_cada_term5.Item("M___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Mn___1")
                            ElseIf ent_cada_term5.Item("X___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Xn___1")
                            ElseIf ent_cada_term5.Item("J___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Jn___1")
                            ElseIf ent_cada_term5.Item("V___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Vn___1")
                            ElseIf ent_cada_term5.Item("S___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Sn___1")
                            ElseIf ent_cada_term5.Item("D___1") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Dn___1")

                            ElseIf ent_cada_term5.Item("L___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Ln___2")
                            ElseIf ent_cada_term5.Item("M___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Mn___2")
                            ElseIf ent_cada_term5.Item("X___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Xn___2")
                            ElseIf ent_cada_term5.Item("J___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Jn___2")
                            ElseIf ent_cada_term5.Item("V___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Vn___2")
                            ElseIf ent_cada_term5.Item("S___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Sn___2")
                            ElseIf ent_cada_term5.Item("D___2") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Dn___2")

                            ElseIf ent_cada_term5.Item("L___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Ln___3")
                            ElseIf ent_cada_term5.Item("M___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Mn___3")
                            ElseIf ent_cada_term5.Item("X___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Xn___3")
                            ElseIf ent_cada_term5.Item("J___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Jn___3")
                            ElseIf ent_cada_term5.Item("V___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Vn___3")
                            ElseIf ent_cada_term5.Item("S___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Sn___3")
                            ElseIf ent_cada_term5.Item("D___3") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Dn___3")

                            ElseIf ent_cada_term5.Item("L___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Ln___4")
                            ElseIf ent_cada_term5.Item("M___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Mn___4")
                            ElseIf ent_cada_term5.Item("X___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Xn___4")
                            ElseIf ent_cada_term5.Item("J___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Jn___4")
                            ElseIf ent_cada_term5.Item("V___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Vn___4")
                            ElseIf ent_cada_term5.Item("S___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Sn___4")
                            ElseIf ent_cada_term5.Item("D___4") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Dn___4")

                            ElseIf ent_cada_term5.Item("L___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Ln___5")
                            ElseIf ent_cada_term5.Item("M___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Mn___5")
                            ElseIf ent_cada_term5.Item("X___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Xn___5")
                            ElseIf ent_cada_term5.Item("J___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Jn___5")
                            ElseIf ent_cada_term5.Item("V___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Vn___5")
                            ElseIf ent_cada_term5.Item("S___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Sn___5")
                            ElseIf ent_cada_term5.Item("D___5") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Dn___5")

                            ElseIf ent_cada_term5.Item("L___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Ln___6")
                            ElseIf ent_cada_term5.Item("M___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Mn___6")
                            ElseIf ent_cada_term5.Item("X___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Xn___6")
                            ElseIf ent_cada_term5.Item("J___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Jn___6")
                            ElseIf ent_cada_term5.Item("V___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Vn___6")
                            ElseIf ent_cada_term5.Item("S___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Sn___6")
                            ElseIf ent_cada_term5.Item("D___6") = dia_numero Then
                                Lab_cas_des = ent_cada_term5.Item("Dn___6")

                            End If


                        End While
                        ent_cada_term5.Close()
                        ent_cada_term5 = Nothing
                        ' The connection is closed after the grid read and reopened for the slot
                        ' query, so the two readers never share it.
                        dbCon.Close()

                        ' Only the second character of the code is used, with spaces trimmed.
                        ' Digits 0 to 9 pass through unchanged, and letters a to r become 10 to 27
                        ' in the Select below.
                        Lab_cas_des = Trim(Mid(Lab_cas_des, 2, 1))
                        Select Case Lab_cas_des
                            Case "a" : Lab_cas_des = "10"
                            Case "b" : Lab_cas_des = "11"
                            Case "c" : Lab_cas_des = "12"
                            Case "d" : Lab_cas_des = "13"
                            Case "e" : Lab_cas_des = "14"
                            Case "f" : Lab_cas_des = "15"
                            Case "g" : Lab_cas_des = "16"
                            Case "h" : Lab_cas_des = "17"
                            Case "i" : Lab_cas_des = "18"
                            Case "j" : Lab_cas_des = "19"
                            Case "k" : Lab_cas_des = "20"
                            Case "l" : Lab_cas_des = "21"
                            Case "m" : Lab_cas_des = "22"
                            Case "n" : Lab_cas_des = "23"
                            Case "o" : Lab_cas_des = "24"
                            Case "p" : Lab_cas_des = "25"
                            Case "q" : Lab_cas_des = "26"
                            Case "r" : Lab_cas_des = "27"

                        End Select

                        ' The TRAMO_HORARIO id is that value plus one. "c" gives 12 and row 13,
                        ' "4" gives row 5, and the ids reachable run from 1 to 28. With no cell for
                        ' today no row is read, and the pass is refused.
                        If Lab_cas_des <> "" Then Lab_cas_des = Int(Lab_cas_des) + 1


                        If dbCon IsNot Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim que_ent_hora_term5 As New MySqlCommand
                        que_ent_hora_term5.Connection = dbCon
                        ' TRAMO_HORARIO rows hold two windows, he1 to hs1 and he2 to hs2, plus the
                        ' working-day flag lABORABLE. If no row matches the id, the window
                        ' variables and calendario keep their previous contents.
                        que_ent_hora_term5.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                        que_ent_hora_term5.Parameters.AddWithValue("@id", Lab_cas_des)
                        que_ent_hora_term5.CommandType = CommandType.Text
                        Dim ent_hora_term5 As IDataReader = que_ent_hora_term5.ExecuteReader()
                        While ent_hora_term5.Read()

                            tramo1_inicial = ent_hora_term5.Item("he1")
                            tramo1_final = ent_hora_term5.Item("hs1")
                            tramo2_inicial = ent_hora_term5.Item("he2")
                            tramo2_final = ent_hora_term5.Item("hs2")
                            calendario = ent_hora_term5.Item("lABORABLE")


                        End While
                        ent_hora_term5.Close()
                        ent_hora_term5 = Nothing
                        dbCon.Close()

                    Else

                        ' Without the calendar, acchorario12 is the id of a horarios row with one
                        ' group of columns for each day of the week.
                        Dim que_ent_cada_term5 As New MySqlCommand
                        que_ent_cada_term5.Connection = dbCon
                        que_ent_cada_term5.CommandText = "SELECT * FROM horarios where id = @id"
                        que_ent_cada_term5.Parameters.AddWithValue("@id", acchorario12)
                        que_ent_cada_term5.CommandType = CommandType.Text
                        Dim ent_cada_term5 As iDataReader
                        ent_cada_term5 = que_ent_cada_term5.ExecuteReader()
                        While ent_cada_term5.Read()

                            ' dia_semana selects the day's group. For Monday, lhe1 to lhs1 is the
                            ' first window, lhe2 to lhs2 the second and ll the working flag. The
                            ' m, x, j, v, s and d groups follow the same layout through to Sunday.
                            Select Case dia_semana

                                Case "1"
                                    tramo1_inicial = ent_cada_term5.Item("lhe1")
                                    tramo1_final = ent_cada_term5.Item("lhs1")
                                    tramo2_inicial = ent_cada_term5.Item("lhe2")
                                    tramo2_final = ent_cada_term5.Item("lhs2")
                                    calendario = ent_cada_term5.Item("ll")
                                Case "2"
                                    tramo1_inicial = ent_cada_term5.Item("mhe1")
                                    tramo1_final = ent_cada_term5.Item("mhs1")
                                    tramo2_inicial = ent_cada_term5.Item("mhe2")
                                    tramo2_final = ent_cada_term5.Item("mhs2")
                                    calendario = ent_cada_term5.Item("ml")
                                Case "3"
                                    tramo1_inicial = ent_cada_term5.Item("xhe1")
                                    tramo1_final = ent_cada_term5.Item("xhs1")
                                    tramo2_inicial = ent_cada_term5.Item("xhe2")
                                    tramo2_final = ent_cada_term5.Item("xhs2")
                                    calendario = ent_cada_term5.Item("xl")
                                Case "4"
                                    tramo1_inicial = ent_cada_term5.Item("jhe1")
                                    tramo1_final = ent_cada_term5.Item("jhs1")
                                    tramo2_inicial = ent_cada_term5.Item("jhe2")
                                    tramo2_final = ent_cada_term5.Item("jhs2")
                                    calendario = ent_cada_term5.Item("jl")
                                Case "5"
                                    tramo1_inicial = ent_cada_term5.Item("vhe1")
                                    tramo1_final = ent_cada_term5.Item("vhs1")
                                    tramo2_inicial = ent_cada_term5.Item("vhe2")
                                    tramo2_final = ent_cada_term5.Item("vhs2")
                                    calendario = ent_cada_term5.Item("vl")
                                Case "6"
                                    tramo1_inicial = ent_cada_term5.Item("she1")
                                    tramo1_final = ent_cada_term5.Item("shs1")
                                    tramo2_inicial = ent_cada_term5.Item("she2")
                                    tramo2_final = ent_cada_term5.Item("shs2")
                                    calendario = ent_cada_term5.Item("sl")
                                Case "7"
                                    tramo1_inicial = ent_cada_term5.Item("dhe1")
                                    tramo1_final = ent_cada_term5.Item("dhs1")
                                    tramo2_inicial = ent_cada_term5.Item("dhe2")
                                    tramo2_final = ent_cada_term5.Item("dhs2")
                                    calendario = ent_cada_term5.Item("dl")

                            End Select

                        End While
                        ent_cada_term5.Close()
                        ent_cada_term5 = Nothing

                    End If

                    ' A working-day flag of 0 refuses the pass. Any other value goes on to the
                    ' time windows.
                    If calendario = 0 Then

                        b12enprocesoa = False

                        b12enprocesoa3 = True

                    Else

                        ' accporhora12 is set once the door checks below have finished, when a
                        ' window matched and any password asked was right.
                        accporhora12 = False
                        ' Bounds are exclusive, and either window is enough. With 08:00 to 14:00
                        ' and 16:00 to 19:00, a pass at 10:30 or 17:00 matches, while 15:00
                        ' matches neither and keeps "0,1,2,no".
                        If time2 > tramo1_inicial And time2 < tramo1_final Then

                            num_menu_term_12 = "0,1,2,si"
                        End If
                        If time2 > tramo2_inicial And time2 < tramo2_final Then

                            num_menu_term_12 = "0,1,2,si"
                        End If

                        ' Password step for each door: the door's otpN label decides. A text of
                        ' "1" means a password is required once a window has matched. Without a
                        ' match, or with any other text, the state goes on unchanged.
                        Select Case puerta12

                            Case "1"

                                If num_menu_term_12 = "0,1,2,si" And otp1.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    ' The prompt goes to the terminal display, and the state
                                    ' becomes "0,4" so that the handler reading the keypad knows a
                                    ' password is expected.
                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    ' The sub waits here, pumping the form's message loop so
                                    ' device and timer events keep running, until another handler
                                    ' moves num_menu_term_12 off "0,4". Afterwards only "0,1,2,si"
                                    ' grants the pass, and any other value refuses it.
                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "2"

                                ' Door 2 uses otp2, with the same prompt and wait as door 1.
                                If num_menu_term_12 = "0,1,2,si" And otp2.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "3"

                                ' Door 3 uses otp3, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp3.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "4"

                                ' Door 4 uses otp4, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp4.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "5"

                                ' Door 5 uses otp5. The pass is granted only if the state returns
                                ' as "0,1,2,si".
                                If num_menu_term_12 = "0,1,2,si" And otp5.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "6"

                                ' Door 6 uses otp6, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp6.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "7"

                                ' Door 7 uses otp7, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp7.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "8"

                                ' Door 8 uses otp8, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp8.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "9"

                                ' Door 9 uses otp9, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp9.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "10"

                                ' Door 10 uses otp10, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp10.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "11"

                                ' Door 11 uses otp11, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp11.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "12"

                                ' Door 12 uses otp12, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp12.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "13"

                                ' Door 13 uses otp13, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp13.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "14"

                                ' Door 14 uses otp14, with the same prompt and wait.
                                If num_menu_term_12 = "0,1,2,si" And otp14.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If

                            Case "15"

                                ' Door 15 uses otp15. As with the other doors, a puerta12 value
                                ' outside 1 to 15 skips the password step entirely.
                                If num_menu_term_12 = "0,1,2,si" And otp15.Text = "1" Then
                                    ' SI Y OTP DINAMICO - MANDAR NUMERO Y ESPERAR ID 4
                                    Dim textox As String = "Introduzca Password:"
                                    Dim Codigo_LCD_Abierta_12 As String = StringLen20(textox)
                                    Dim Codigo_LCD_Fin_ca_12 As String

                                    Dim retturn1 As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_Abierta_12 + Codigo_LCD_Fin_ca_12)
                                    num_menu_term_12 = "0,4"

                                    Do While num_menu_term_12 = "0,4"
                                        Application.DoEvents()
                                    Loop

                                End If
                        End Select

                        If num_menu_term_12 = "0,1,2,si" Then accporhora12 = True
                        If accporhora12 = False Then
                            b12enprocesoa = False
                            b12enprocesoa3 = True
                        Else
                            ' A granted pass sets tipo12 to "Fichaje". This case writes no row to
                            ' fichajes itself.
                            tipo12 = "Fichaje"
                        End If

                    End If

                ' Default case: the punch itself. An open incident blocks the punch and turns the
                ' terminal to the finish prompt. Otherwise the user's entry/exit flag is flipped,
                ' the time is measured against the user's own schedule and a row goes into
                ' fichajes.
                Case Else 'Hay cuenta sigue comprobando fichajes e incidencias, informo incidencias y fichajes

                    If dbCon IsNot Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim cmd_busq_inci12 As New MySqlCommand
                    cmd_busq_inci12.Connection = dbCon
                    cmd_busq_inci12.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmd_busq_inci12.CommandType = CommandType.Text
                    Dim reader_inci12 As IDataReader

                    Try
                        ' If the query fails, the error is logged and the sub returns before any
                        ' flag is flipped or any row is written.
                        reader_inci12 = cmd_busq_inci12.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString(), "0")
                        Exit Sub
                    End Try

                    ' Defaults to "Finalizada" so a user with no incident rows goes straight to
                    ' the punch. Only open rows are read, and the newest by id decides.
                    estadoinc12 = "Finalizada"

                    While reader_inci12.Read()
                        Try
                            idi_ult_inci_term12 = reader_inci12.Item("id")
                            inci_act_term12 = reader_inci12.Item("incidencia")
                            estadoinc12 = reader_inci12.Item("estado")
                        Catch ex As Exception

                        End Try

                    End While
                    reader_inci12.Close()
                    reader_inci12 = Nothing
                    dbCon.Close()

                    ' An open incident has to be closed before punching. The display asks to
                    ' finish it, the state moves to the finish step, seg_fich12 is set to "1" and
                    ' nothing goes into fichajes.
                    If estadoinc12 = "Iniciada" Then

                        Dim textox As String = "Incidencia N. " & inci_act_term12
                        Dim Codigo_LCD_incidencia_act_texto As String = StringLen20(textox)
                        textox = "Iniciada, Finalizar?"
                        Dim Codigo_LCD_En_curso2 As String = StringLen20(textox)

                        Dim ret12incac As Byte = KBIOMAXctl12.WriteDisplay(Codigo_LCD_incidencia_act_texto + Codigo_LCD_En_curso2)

                        num_menu_term_12 = "0,0,2,1"
                        seg_fich12 = "1"
                        Exit Sub
                    Else

                        If dbCon IsNot Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()

                        Dim cmd_busq_df As New MySqlCommand
                        cmd_busq_df.Connection = dbCon
                        ' The usuarios row supplies the schedule id, horario, used for the windows
                        ' below, and the df flag that decides whether this punch is an entry or an
                        ' exit.
                        cmd_busq_df.CommandText = "SELECT * FROM usuarios where id = " & x
                        cmd_busq_df.CommandType = CommandType.Text
                        Dim reader_df As IDataReader

                        Try
                            reader_df = cmd_busq_df.ExecuteReader()
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString(), "0")
                            Exit Sub
                        End Try

                        While reader_df.Read()

                            nhorariora_usu_term12 = reader_df.Item("horario")

                            ' Updates go through dbCon2 because dbCon is still carrying the open
                            ' reader_df.
                            If dbCon2 IsNot Nothing Then
                                dbCon2.Close()
                            End If
                            dbCon2.Open()

                            ' df is read once, so after a "d" has stored "f", the second If still
                            ' sees "d" and does not undo the change. A value that is neither
                            ' leaves categoria unset and Estado12 at its previous value.
                            df = reader_df.Item("df")
                            If df = "d" Then
                                categoria = "Salida"
                                Dim cmd_ent_term5 As New MySqlCommand
                                cmd_ent_term5.CommandText = "update usuarios set DF= 'f' Where ID = '" & x & "'"
                                cmd_ent_term5.CommandType = CommandType.Text
                                cmd_ent_term5.Connection = dbCon2
                                cmd_ent_term5.ExecuteNonQuery()
                                Estado12 = "Salida"
                            End If

                            If df = "f" Then
                                categoria = "Entrada"
                                Dim cmd_sal_term5 As New MySqlCommand
                                cmd_sal_term5.CommandText = "update usuarios set DF= 'd' Where ID = '" & x & "'"
                                cmd_sal_term5.CommandType = CommandType.Text
                                cmd_sal_term5.Connection = dbCon2
                                cmd_sal_term5.ExecuteNonQuery()
                                Estado12 = "Entrada"
                            End If
                            dbCon2.Close()

                        End While
                        reader_df.Close()
                        reader_df = Nothing
                        dbCon.Close()

                        Dim fecfh As Date = now.Date
                        ' Weekday with Monday as the first day gives 1 for Monday through 7 for
                        ' Sunday, the same numbering the access case builds by hand from
                        ' DayOfWeek.
                        Dim dia_semana As String = Weekday(fecfh, FirstDayOfWeek.Monday)
                        If My.Settings.Usar_calendario = True Then

                            mes = Now().Month
                            dia_numero = Now.Day


                            Select Case mes
                                Case "1" : mes = "ENERO"
                                Case "2" : mes = "FEBRERO"
                                Case "3" : mes = "MARZO"
                                Case "4" : mes = "ABRIL"
                                Case "5" : mes = "MAYO"
                                Case "6" : mes = "JUNIO"
                                Case "7" : mes = "JULIO"
                                Case "8" : mes = "AGOSTO"
                                Case "9" : mes = "SEPTIEMBRE"
                                Case "10" : mes = "OCTUBRE"
                                Case "11" : mes = "NOVIEMBRE"
                                Case "12" : mes = "DICIEMBRE"
                            End Select

                            If dbCon IsNot Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()

                            Dim que_ent_cada_term5 As New MySqlCommand
                            que_ent_cada_term5.Connection = dbCon
                            que_ent_cada_term5.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                            ' Here the calendar code is the user's horario taken from usuarios,
                            ' not the door's schedule id.
                            que_ent_cada_term5.Parameters.AddWithValue("@codigo", nhorariora_usu_term12)
                            que_ent_cada_term5.Parameters.AddWithValue("@mes", mes)
                            que_ent_cada_term5.CommandType = CommandType.Text
                            Dim ent_cada_term5 As IDataReader = que_ent_cada_term5.ExecuteReader()
                            While ent_cada_term5.Read()

                                ' Same grid search as in the access case. The first matching cell
                                ' in a row wins, and the last matching week row decides.
                                If ent_cada_term5.Item("L___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Ln___1")
                                ElseIf ent_cada_term5.Item("M___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Mn___1")
                                ElseIf ent_cada_term5.Item("X___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Xn___1")
                                ElseIf ent_cada_term5.Item("J___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Jn___1")
                                ElseIf ent_cada_term5.Item("V___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Vn___1")
                                ElseIf ent_cada_term5.Item("S___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Sn___1")
                                ElseIf ent_cada_term5.Item("D___1") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Dn___1")

                                ElseIf ent_cada_term5.Item("L___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Ln___2")
                                ElseIf ent_cada_term5.Item("M___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Mn___2")
                                ElseIf ent_cada_term5.Item("X___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Xn___2")
                                ElseIf ent_cada_term5.Item("J___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Jn___2")
                                ElseIf ent_cada_term5.Item("V___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Vn___2")
                                ElseIf ent_cada_term5.Item("S___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Sn___2")
                                ElseIf ent_cada_term5.Item("D___2") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Dn___2")

                                ElseIf ent_cada_term5.Item("L___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Ln___3")
                                ElseIf ent_cada_term5.Item("M___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Mn___3")
                                ElseIf ent_cada_term5.Item("X___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Xn___3")
                                ElseIf ent_cada_term5.Item("J___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Jn___3")
                                ElseIf ent_cada_term5.Item("V___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Vn___3")
                                ElseIf ent_cada_term5.Item("S___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Sn___3")
                                ElseIf ent_cada_term5.Item("D___3") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Dn___3")

                                ElseIf ent_cada_term5.Item("L___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Ln___4")
                                ElseIf ent_cada_term5.Item("M___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Mn___4")
                                ElseIf ent_cada_term5.Item("X___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Xn___4")
                                ElseIf ent_cada_term5.Item("J___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Jn___4")
                                ElseIf ent_cada_term5.Item("V___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Vn___4")
                                ElseIf ent_cada_term5.Item("S___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Sn___4")
                                ElseIf ent_cada_term5.Item("D___4") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Dn___4")

                                ElseIf ent_cada_term5.Item("L___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Ln___5")
                                ElseIf ent_cada_term5.Item("M___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Mn___5")
                                ElseIf ent_cada_term5.Item("X___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Xn___5")
                                ElseIf ent_cada_term5.Item("J___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Jn___5")
                                ElseIf ent_cada_term5.Item("V___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Vn___5")
                                ElseIf ent_cada_term5.Item("S___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Sn___5")
                                ElseIf ent_cada_term5.Item("D___5") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Dn___5")

                                ElseIf ent_cada_term5.Item("L___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Ln___6")
                                ElseIf ent_cada_term5.Item("M___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Mn___6")
                                ElseIf ent_cada_term5.Item("X___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Xn___6")
                                ElseIf ent_cada_term5.Item("J___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Jn___6")
                                ElseIf ent_cada_term5.Item("V___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Vn___6")
                                ElseIf ent_cada_term5.Item("S___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Sn___6")
                                ElseIf ent_cada_term5.Item("D___6") = dia_numero Then
                                    Lab_cas_des = ent_cada_term5.Item("Dn___6")

                                End If
                            End While
                            ent_cada_term5.Close()
                            ent_cada_term5 = Nothing
                            dbCon.Close()

                            ' Same reduction as in the access case. A code whose second character
                            ' is "b" becomes 11 and then row 12, and a second character of "7"
                            ' gives row 8.
                            Lab_cas_des = Trim(Mid(Lab_cas_des, 2, 1))
                            Select Case Lab_cas_des
                                Case "a" : Lab_cas_des = "10"
                                Case "b" : Lab_cas_des = "11"
                                Case "c" : Lab_cas_des = "12"
                                Case "d" : Lab_cas_des = "13"
                                Case "e" : Lab_cas_des = "14"
                                Case "f" : Lab_cas_des = "15"
                                Case "g" : Lab_cas_des = "16"
                                Case "h" : Lab_cas_des = "17"
                                Case "i" : Lab_cas_des = "18"
                                Case "j" : Lab_cas_des = "19"
                                Case "k" : Lab_cas_des = "20"
                                Case "l" : Lab_cas_des = "21"
                                Case "m" : Lab_cas_des = "22"
                                Case "n" : Lab_cas_des = "23"
                                Case "o" : Lab_cas_des = "24"
                                Case "p" : Lab_cas_des = "25"
                                Case "q" : Lab_cas_des = "26"
                                Case "r" : Lab_cas_des = "27"

                            End Select

                            ' Same plus-one step to the TRAMO_HORARIO id as in the access case. An
                            ' empty code skips the step and is passed to the query as it is.
                            If Lab_cas_des <> "" Then Lab_cas_des = Int(Lab_cas_des) + 1


                            If dbCon IsNot Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()
                            Dim que_ent_hora_term5 As New MySqlCommand
                            que_ent_hora_term5.Connection = dbCon
                            que_ent_hora_term5.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                            ' If no slot row is read, the window variables stay Nothing, and the
                            ' lateness block below keeps the "00:00" defaults.
                            que_ent_hora_term5.Parameters.AddWithValue("@id", Lab_cas_des)
                            que_ent_hora_term5.CommandType = CommandType.Text
                            Dim ent_hora_term5 As IDataReader = que_ent_hora_term5.ExecuteReader()
                            While ent_hora_term5.Read()

                                tramo1_inicial = ent_hora_term5.Item("he1")
                                tramo1_final = ent_hora_term5.Item("hs1")
                                tramo2_inicial = ent_hora_term5.Item("he2")
                                tramo2_final = ent_hora_term5.Item("hs2")
                                calendario = ent_hora_term5.Item("lABORABLE")


                            End While
                            ent_hora_term5.Close()
                            ent_hora_term5 = Nothing
                            dbCon.Close()

                        Else

                            If dbCon IsNot Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()
                            Dim que_ent_cada_term5 As New MySqlCommand
                            que_ent_cada_term5.Connection = dbCon
                            que_ent_cada_term5.CommandText = "SELECT * FROM horarios where id = @id"
                            ' Weekly schedule row for the user's horario id, used when the
                            ' calendar setting is off.
                            que_ent_cada_term5.Parameters.AddWithValue("@id", nhorariora_usu_term12)
                            que_ent_cada_term5.CommandType = CommandType.Text
                            Dim ent_cada_term5 As iDataReader
                            ent_cada_term5 = que_ent_cada_term5.ExecuteReader()

                            While ent_cada_term5.Read()
                                ' dia_semana holds Weekday's number as text, "1" to "7", so the
                                ' string cases below match it directly.
                                Select Case dia_semana
                                    Case "1"
                                        tramo1_inicial = ent_cada_term5.Item("lhe1")
                                        tramo1_final = ent_cada_term5.Item("lhs1")
                                        tramo2_inicial = ent_cada_term5.Item("lhe2")
                                        tramo2_final = ent_cada_term5.Item("lhs2")
                                        calendario = ent_cada_term5.Item("ll")
                                    Case "2"
                                        tramo1_inicial = ent_cada_term5.Item("mhe1")
                                        tramo1_final = ent_cada_term5.Item("mhs1")
                                        tramo2_inicial = ent_cada_term5.Item("mhe2")
                                        tramo2_final = ent_cada_term5.Item("mhs2")
                                        calendario = ent_cada_term5.Item("ml")
                                    Case "3"
                                        tramo1_inicial = ent_cada_term5.Item("xhe1")
                                        tramo1_final = ent_cada_term5.Item("xhs1")
                                        tramo2_inicial = ent_cada_term5.Item("xhe2")
                                        tramo2_final = ent_cada_term5.Item("xhs2")
                                        calendario = ent_cada_term5.Item("xl")
                                    Case "4"
                                        tramo1_inicial = ent_cada_term5.Item("jhe1")
                                        tramo1_final = ent_cada_term5.Item("jhs1")
                                        tramo2_inicial = ent_cada_term5.Item("jhe2")
                                        tramo2_final = ent_cada_term5.Item("jhs2")
                                        calendario = ent_cada_term5.Item("jl")
                                    Case "5"
                                        tramo1_inicial = ent_cada_term5.Item("vhe1")
                                        tramo1_final = ent_cada_term5.Item("vhs1")
                                        tramo2_inicial = ent_cada_term5.Item("vhe2")
                                        tramo2_final = ent_cada_term5.Item("vhs2")
                                        calendario = ent_cada_term5.Item("vl")
                                    Case "6"
                                        tramo1_inicial = ent_cada_term5.Item("she1")
                                        tramo1_final = ent_cada_term5.Item("shs1")
                                        tramo2_inicial = ent_cada_term5.Item("she2")
                                        tramo2_final = ent_cada_term5.Item("shs2")
                                        calendario = ent_cada_term5.Item("sl")
                                    Case "7"
                                        tramo1_inicial = ent_cada_term5.Item("dhe1")
                                        tramo1_final = ent_cada_term5.Item("dhs1")
                                        tramo2_inicial = ent_cada_term5.Item("dhe2")
                                        tramo2_final = ent_cada_term5.Item("dhs2")
                                        calendario = ent_cada_term5.Item("dl")

                                End Select

                            End While
                            ent_cada_term5.Close()
                            ent_cada_term5 = Nothing
                            dbCon.Close()
                        End If

                        ' Entry in the first segment: a punch before tramo1_final is compared with
                        ' tramo1_inicial. After the start it is late and the lateness goes to
                        ' retraso. Before the start it is early and the gap goes to anticipo. The
                        ' other field is set to "00:00". With no slot for today, or no case
                        ' matching, both are stored as "00:00" and the display shows the current
                        ' date and time.
                        retraso = "00:00"
                        anticipo = "00:00"
                        tiempo_fichaje_term12 = Now.ToString()
                        If tramo1_final Is Nothing Then
                        ElseIf Estado12 = "Entrada" Then

                            ' In every branch, sTiempo receives the earlier time first. For a
                            ' start of 08:00 and a punch at 08:12 it is called with (08:00,
                            ' 08:12), and for a punch at 07:50 with (07:50, 08:00).
                            If time2 < tramo1_final Then
                                If time2 > tramo1_inicial Then
                                    'LLEGA TARDE
                                    Dim DRe As Date
                                    Dim time3 As Date
                                    time3 = tramo1_inicial
                                    DRe = sTiempo(time3, time2)
                                    retraso = DRe
                                    anticipo = "00:00"
                                    ' When mostrar_llt_sp is "1", tiempo_fichaje_term12 holds the
                                    ' label and the measured difference instead of the current
                                    ' date and time. The same rule holds in every branch below.
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term12 = "Llega Tarde " & DRe
                                    Else
                                        tiempo_fichaje_term12 = Now.ToString()
                                    End If
                                Else
                                    'LLEGA PRONTO
                                    Dim DRe As Date
                                    Dim time3 As Date
                                    time3 = tramo1_inicial
                                    DRe = sTiempo(time2, time3)
                                    retraso = "00:00"
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term12 = "Llega Pronto " & DRe
                                    Else
                                        tiempo_fichaje_term12 = Now.ToString()
                                    End If
                                    anticipo = DRe

                                End If

                            Else

                                ' An entry at or after the end of the first window is measured
                                ' against the second window. With a start of 16:00, a punch at
                                ' 16:05 puts sTiempo(16:00, 16:05) in retraso. An entry after
                                ' tramo2_final changes nothing and keeps the defaults.
                                If time2 < tramo2_final Then
                                    'TRAMO 2
                                    If time2 > tramo2_inicial Then
                                        'LLEGA TARDE
                                        Dim DRe As Date
                                        Dim time3 As Date
                                        time3 = tramo2_inicial
                                        DRe = sTiempo(time3, time2)
                                        retraso = DRe
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term12 = "Llega Tarde " & DRe
                                        Else
                                            tiempo_fichaje_term12 = Now.ToString()
                                        End If
                                    Else
                                        'LLEGA PRONTO
                                        Dim DRe As Date
                                        Dim time3 As Date
                                        time3 = tramo2_inicial
                                        DRe = sTiempo(time2, time3)
                                        retraso = "00:00"
                                        anticipo = DRe
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term12 = "Llega Pronto " & DRe
                                        Else
                                            tiempo_fichaje_term12 = Now.ToString()
                                        End If

                                    End If

                                End If

                            End If

                        ElseIf Estado12 = "Salida" Then

                            ' Exits before the second window opens are measured against
                            ' tramo1_final. Leaving early goes to retraso and leaving late to
                            ' anticipo. With an end of 14:00, an exit at 13:50 stores
                            ' sTiempo(13:50, 14:00) as retraso, and an exit at 14:20 stores
                            ' sTiempo(14:00, 14:20) as anticipo.
                            If time2 < tramo2_inicial Then
                                'TRAMO 1

                                If time2 < tramo1_final Then
                                    'SALE PRONTO
                                    Dim DRe As Date
                                    Dim time3 As Date
                                    time3 = tramo1_final
                                    DRe = sTiempo(time2, time3)
                                    retraso = DRe
                                    anticipo = "00:00"
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term12 = "Sale Pronto " & DRe
                                    Else
                                        tiempo_fichaje_term12 = Now.ToString()
                                    End If

                                Else
                                    'SALE TARDE
                                    Dim DRe As Date
                                    Dim time3 As Date
                                    time3 = tramo1_final
                                    DRe = sTiempo(time3, time2)
                                    retraso = "00:00"
                                    anticipo = DRe
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term12 = "Sale Tarde " & DRe
                                    Else
                                        tiempo_fichaje_term12 = Now.ToString()
                                    End If

                                End If

                            Else
                                ' From the second window's start onward, tramo2_final is the
                                ' reference in the same way. An exit at exactly tramo2_inicial
                                ' fits neither branch and keeps both values at "00:00".
                                If time2 > tramo2_inicial Then
                                    'TRAMO 2

                                    If time2 < tramo2_final Then
                                        Dim DRe As Date
                                        Dim time3 As Date
                                        time3 = tramo2_final
                                        DRe = sTiempo(time2, time3)
                                        retraso = DRe
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term12 = "Sale Pronto " & DRe
                                        Else
                                            tiempo_fichaje_term12 = Now.ToString()
                                        End If
                                    Else
                                        Dim DRe As Date
                                        Dim time3 As Date
                                        time3 = tramo2_final
                                        DRe = sTiempo(time3, time2)
                                        retraso = "00:00"
                                        anticipo = DRe
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term12 = "Sale Tarde " & DRe
                                        Else
                                            tiempo_fichaje_term12 = Now.ToString()
                                        End If

                                    End If

                                End If

                            End If

                        End If

                        If dbCon IsNot Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim fich_term12 As New MySqlCommand
                        ' The row stores the clock time from the start of the call, the two
                        ' differences as text and categoria as ES. If(categoria, "") writes an
                        ' empty string when no flag was flipped.
                        fich_term12.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
                        fich_term12.Parameters.AddWithValue("@codusuario", x)
                        fich_term12.Parameters.AddWithValue("@usuario", nom_usu_term12)
                        fich_term12.Parameters.AddWithValue("@fecha", fecha)
                        fich_term12.Parameters.AddWithValue("@hora", CStr(time2))
                        fich_term12.Parameters.AddWithValue("@retraso", CStr(retraso))
                        fich_term12.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                        fich_term12.Parameters.AddWithValue("@es", If(categoria, ""))
                        fich_term12.CommandType = CommandType.Text
                        fich_term12.Connection = dbCon
                        fich_term12.ExecuteNonQuery()
                        dbCon.Close()

                        ' Estado12 carries "Entrada" or "Salida" from the df flip into the status
                        ' text and the balloon. If neither was set, it shows whatever an earlier
                        ' punch left there.
                        ToolStripStatusLabel1.Text = "Ultimo registro " & Estado12 & " " & nom_usu_term12 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                        NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado12 & " " & nom_usu_term12 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)

                    End If

            End Select


        End If


    End Sub

End Class
