' Records what happens when user x identifies at terminal 6, and chooses the action from the menu
' state string num_menu_term_6 and other form fields. Depending on that state, it opens, finishes
' or auto-logs an incident in incidencias. It can also grant or refuse door access by schedule,
' pass limits and an optional password, or store a clock-in or clock-out in fichajes with its
' lateness or earliness. Shift hours come either from a monthly CALENDARIO grid that points to a
' TRAMO_HORARIO row, or from a weekly horarios row, as My.Settings.Usar_calendario decides. Each
' branch leaves num_menu_term_6 in a next state, so successive calls walk through a sequence of
' states. dbCon is closed and reopened at the start of every call, and dbCon2 carries the update
' made while a reader on dbCon is still open.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x is the user code. It is written as codusuario in incidencias and fichajes, and it is
    ''' matched against usuarios.id. Results go to form fields, to the terminal display, to the
    ''' status strip and to the tray balloon; nothing is returned.
    ''' </summary>
    Private Sub anotar_fichaje6(ByVal x As Integer)
        '----------------------------------------------------
        'Esta función anota el acceso del terminal 6 en MySQL
        '----------------------------------------------------
        Dim tipo As String
        ' Holds the df flag read from the user's usuarios row. Only "d" and "f" toggle it and pick
        ' the direction of the clock-in.
        Dim DF As String
        Dim b6 As Byte
        Dim Linea1 As String
        Dim Linea2 As String

        Dim cmdconsularegistros As MySqlCommand
        Dim readerconsulta As IDataReader

        ' dbCon must already exist, because the Nothing test only guards Close. Closing first
        ' means the Open that follows never meets a connection left open by an earlier call, which
        ' matters because several branches return without closing it.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        ' fecha hora actuales
        Dim fActual As String = Format(Now.Date, "yyyy/MM/dd")
        ' hora_actual holds only the time of day, so CStr later gives a time-only string for the
        ' hora columns. This one value is the current time that every branch stores and compares.
        Dim hora_actual As Date = Now.TimeOfDay.ToString ' hh:mm:ss

        ' tipo stays empty unless the clock-in branch finds df as "d" or "f". It ends up in
        ' fichajes.ES.
        tipo = ""

        ' In the Comprobando state nothing is recorded or displayed: the call only reopens dbCon
        ' and returns.
        If tipo2 = "Comprobando" Then
        Else
            ' Manual incident step. This first press starts the chosen incident inci_term6, or
            ' finishes it if it is the one already open, or asks the user to finish a different
            ' open incident first.
            If num_menu_term_6 = "0,0,2" Then
                '------------
                ' Inicio de Jornada Incidencia automatica
                cmdconsularegistros = New MySqlCommand()
                cmdconsularegistros.Connection = dbCon
                ' Only rows still marked Iniciada come back, in ascending id order, so the last
                ' row read is the open incident with the highest id.
                cmdconsularegistros.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                cmdconsularegistros.Parameters.AddWithValue("@codusuario", x)
                cmdconsularegistros.CommandType = CommandType.Text
                Try
                    ' A failed query is logged through insertar_notificacion and ends the call
                    ' with dbCon still open and num_menu_term_6 unchanged.
                    readerconsulta = cmdconsularegistros.ExecuteReader()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
                ' Cleared first so that a user with no open incident leaves estadoinc6 empty,
                ' which sends the call to the start-incident branch.
                idi_ult_inci_term6 = ""
                inci_act_term6 = ""
                estadoinc6 = ""
                ' Each row overwrites the three fields, so afterwards they hold the last row
                ' returned. The query reads open incidents only, ordered by id, so that is the newest open one. When a field of a row fails to convert, the rest of that row is
                ' skipped and the earlier values stay.
                While readerconsulta.Read
                    Try
                        'Buscar el número de incidencia
                        idi_ult_inci_term6 = readerconsulta("id")
                        inci_act_term6 = readerconsulta("incidencia")
                        estadoinc6 = readerconsulta("estado")
                    Catch ex As Exception

                    End Try
                End While
                ' The reader must be closed before the update or insert that follows, because
                ' those commands run on the same dbCon.
                readerconsulta.Close()
                readerconsulta = Nothing
                ' The query only returns Iniciada rows, so this test is true exactly when at least
                ' one open incident was read.
                If estadoinc6 = "Iniciada" Then
                    ' Example: incident 7 is open and the user picked 3. The display asks to
                    ' finish 7 and the state moves to 0,0,2,1, where the next call closes 7 by the
                    ' id kept in idi_ult_inci_term6. If the user picked 7 instead, it is closed at
                    ' once.
                    If inci_act_term6 <> inci_term6 Then
                        ' Avisar que hay Otra incidencia activa y tiene que finalizar
                        Linea1 = StringLen20("Incidencia N. " & inci_act_term6)
                        Linea2 = StringLen20("Iniciada, Finalizar?")
                        b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)

                        num_menu_term_6 = "0,0,2,1"
                    Else
                        ' Finaliza Incidencia
                        Dim cmdfinincidencia As New MySqlCommand
                        ' The row is closed by its own id, so only the open incident read last is
                        ' finished. Any older open rows for the same user keep estado Iniciada.
                        cmdfinincidencia.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                        ' hora_final gets the time-only string of hora_actual, the same form that
                        ' hora_inicio received when the incident was started.
                        cmdfinincidencia.Parameters.AddWithValue("@hora_final", CStr(hora_actual))
                        cmdfinincidencia.Parameters.AddWithValue("@id", idi_ult_inci_term6)
                        cmdfinincidencia.CommandType = CommandType.Text
                        cmdfinincidencia.Connection = dbCon

                        cmdfinincidencia.ExecuteNonQuery()
                        ' estinciden_term6 feeds the status-strip and balloon texts. Those two
                        ' texts are identical, apart from the balloon's fixed title.
                        estinciden_term6 = "Fin"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString

                        ' The balloon text is always updated, but the balloon is only shown when
                        ' the setting no_globos is not "1". Every later notification in this
                        ' method follows the same rule.
                        If My.Settings.no_globos <> "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        ' 0,0,2,1,1 is the state that both finishing and starting leave behind. No
                        ' branch here names it, so the next call in that state is handled as a
                        ' clock-in.
                        num_menu_term_6 = "0,0,2,1,1"
                    End If
                Else
                    ' Inicio de incidencia
                    Dim cmdincidencia As MySqlCommand = New MySqlCommand()
                    ' The new row's id is not read back. idi_ult_inci_term6 only learns it when an
                    ' open-incident query finds the row on a later call.
                    cmdincidencia.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                    cmdincidencia.Parameters.AddWithValue("@codusuario", x)
                    ' If(…, "") passes an empty string instead of Nothing when no user name is
                    ' set. The same guard is used for every name and incident-code parameter in
                    ' this method.
                    cmdincidencia.Parameters.AddWithValue("@usuario", If(nom_usu_term6, ""))
                    ' fecha gets the yyyy/MM/dd string built at the top of the call, not a Date
                    ' value.
                    cmdincidencia.Parameters.AddWithValue("@fecha", fActual)
                    cmdincidencia.Parameters.AddWithValue("@hora_inicio", CStr(hora_actual))
                    cmdincidencia.Parameters.AddWithValue("@incidencia", If(inci_term6, ""))
                    cmdincidencia.CommandType = CommandType.Text
                    cmdincidencia.Connection = dbCon

                    cmdincidencia.ExecuteNonQuery()
                    estinciden_term6 = "Inicio"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString

                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' Starting an incident ends in the same state as finishing one. Neither path
                    ' writes to the terminal display.
                    num_menu_term_6 = "0,0,2,1,1"
                End If
                '-------------------
            ElseIf num_menu_term_6 = "0,0,2,1" Then
                ' Finaliza Incidencia
                Dim cmdfinincidencia As New MySqlCommand
                ' This is the second step after the Finalizar prompt. It finishes the incident
                ' whose id a previous call stored in idi_ult_inci_term6, either in the 0,0,2
                ' branch or in the clock-in branch's open-incident check. The incident the user
                ' chose is not started here.
                cmdfinincidencia.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                cmdfinincidencia.Parameters.AddWithValue("@hora_final", CStr(hora_actual))
                cmdfinincidencia.Parameters.AddWithValue("@id", idi_ult_inci_term6)
                cmdfinincidencia.CommandType = CommandType.Text
                cmdfinincidencia.Connection = dbCon

                cmdfinincidencia.ExecuteNonQuery()
                estinciden_term6 = "Fin"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString

                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_6 = "0,0,2,1,1"
                ' Only this path shows the welcome screen after recording. The other incident
                ' paths leave the terminal display as they found it.
                ShowWelcome6(nom_usu_term6)
                '-------------------
            ElseIf num_menu_term_6 = "0,0b,2" Then
                ' Incidencia automática: se anota la incidencia con su tiempo

                tiemp_inci_term6 = sacar_tiempo_inci_temp(inci_term6)
                dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                ' The automatic incident is stored as already finished, with its end the
                ' configured number of minutes ahead. Example: at 10:15 with 30 minutes, the
                ' end is 10:45 of the same day. Only its time of day goes into hora_final, as
                ' hora_inicio gets the time only.
                Dim rtfecha6 As Date = Now.AddMinutes(tiemp_inci_term6)

                ' The automatic incident is inserted as Finalizada with both times already set, so
                ' the open-incident queries never see it and no second step follows. Its code gets
                ' an A prefix, so an inci_term6 of "5" is stored as "A5".
                Dim cmdincidencia As MySqlCommand = New MySqlCommand()
                cmdincidencia.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                cmdincidencia.Parameters.AddWithValue("@codusuario", x)
                cmdincidencia.Parameters.AddWithValue("@usuario", If(nom_usu_term6, ""))
                cmdincidencia.Parameters.AddWithValue("@fecha", fActual)
                cmdincidencia.Parameters.AddWithValue("@hora_inicio", CStr(hora_actual))
                ' Crossing midnight is not carried into the row. At 23:50 with 30 minutes,
                ' hora_final is 00:20 while fecha stays today's date and hora_inicio stays 23:50.
                cmdincidencia.Parameters.AddWithValue("@hora_final", CStr(CDate(rtfecha6.TimeOfDay.ToString)))
                cmdincidencia.Parameters.AddWithValue("@incidencia", "A" & inci_term6)
                cmdincidencia.CommandType = CommandType.Text
                cmdincidencia.Connection = dbCon
                cmdincidencia.ExecuteNonQuery()

                cmdincidencia = New MySqlCommand()
                ' List_inc_temp gets the incident code without the A prefix, the user's name
                ' rather than the code x, and the full date and time of the planned end through
                ' CStr(rtfecha6).
                cmdincidencia.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@N_inci,@N_emple,@hora)"
                cmdincidencia.Parameters.AddWithValue("@N_inci", If(inci_term6, ""))
                cmdincidencia.Parameters.AddWithValue("@N_emple", If(nom_usu_term6, ""))
                cmdincidencia.Parameters.AddWithValue("@hora", CStr(rtfecha6))
                cmdincidencia.CommandType = CommandType.Text
                cmdincidencia.Connection = dbCon
                cmdincidencia.ExecuteNonQuery()

                ' Example: a configured time of 30 gives the state text "Incidencia Automatica 30
                ' min" in the status strip and the balloon.
                estinciden_term6 = "Incidencia Automatica " & tiemp_inci_term6 & " min"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term6 & " Estado " & estinciden_term6 & " " & nom_usu_term6 & " a las " & Now.ToString

                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' The automatic path has its own end state and returns at once, leaving dbCon open
                ' for the next call to reset.
                num_menu_term_6 = "0,0b,2,1,1"

                Exit Sub

                '------------------
            ElseIf num_menu_term_6 = "0,1,2" Or num_menu_term_6 = "0,1,2,2,si" Then
                ' Acceso por horario de la puerta
                num_menu_term_6 = "0,1,2,no"

                ' The state was set to 0,1,2,no first, so every refusal in this branch leaves that
                ' value. Each door 1 to 15 has a flag siacczN and a schedule code hacczN: a flag
                ' of 1 copies the code into acchorario6, and any other value refuses. A puerta6
                ' outside "1" to "15" matches no case, so acchorario6 keeps what an earlier call
                ' left in it.
                Select Case puerta6
                    Case "1"
                        If siaccz1 = 1 Then
                            acchorario6 = haccz1
                        Else
                            ' A refusal sets b6enprocesoa to False and b6enprocesoa3 to True.
                            ' Every refusal in the door branch sets this same pair.
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "2"
                        If siaccz2 = 1 Then
                            acchorario6 = haccz2
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "3"
                        If siaccz3 = 1 Then
                            acchorario6 = haccz3
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "4"
                        If siaccz4 = 1 Then
                            acchorario6 = haccz4
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "5"
                        If siaccz5 = 1 Then
                            acchorario6 = haccz5
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "6"
                        If siaccz6 = 1 Then
                            acchorario6 = haccz6
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "7"
                        If siaccz7 = 1 Then
                            acchorario6 = haccz7
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "8"
                        If siaccz8 = 1 Then
                            acchorario6 = haccz8
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "9"
                        If siaccz9 = 1 Then
                            acchorario6 = haccz9
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "10"
                        If siaccz10 = 1 Then
                            acchorario6 = haccz10
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "11"
                        If siaccz11 = 1 Then
                            acchorario6 = haccz11
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "12"
                        If siaccz12 = 1 Then
                            acchorario6 = haccz12
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "13"
                        If siaccz13 = 1 Then
                            acchorario6 = haccz13
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "14"
                        If siaccz14 = 1 Then
                            acchorario6 = haccz14
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "15"
                        If siaccz15 = 1 Then
                            acchorario6 = haccz15
                        Else
                            b6enprocesoa = False
                            b6enprocesoa3 = True
                            Exit Sub
                        End If
                End Select

                ' Limite de pases por dia y por mes
                Dim pases_dia6 As Integer = buscar_numero_pases_dia(CStr(x), fActual, "")
                ' A limit of 0 or below turns the check off. Example: with max_acc_dia_6 at 3, a
                ' user who already has 3 passes counted today is refused, while one with 2 goes
                ' on. The count is fetched even when the limit is off.
                If max_acc_dia_6 > 0 Then
                    If pases_dia6 >= Int(max_acc_dia_6) Then
                        b6enprocesoa = False
                        b6enprocesoa3 = True
                        Exit Sub
                    End If
                Else
                End If
                ' The monthly count is asked for with the user code only, and the same rule
                ' applies: a limit of 0 or below means no limit.
                Dim pases_mes6 As Integer = buscar_numero_pases_mes(CStr(x))
                If max_acc_mes_6 > 0 Then
                    If pases_mes6 >= Int(max_acc_mes_6) Then
                        b6enprocesoa = False
                        b6enprocesoa3 = True
                        Exit Sub
                    End If
                Else
                End If

                ' DayOfWeek numbers Sunday 0 through Saturday 6, and assigning it to a String
                ' gives that number. The weekly lookup in this branch therefore reaches Sunday
                ' through Case 0 and never reaches Case 7, the opposite of the clock-in branch,
                ' which uses Weekday.
                Dim dia_semana6 As String = Now.DayOfWeek
                ' These stay empty, and labor16 stays "0", when no schedule row is read. That
                ' default makes the labor test refuse the pass.
                Dim Hora_fich_Ini_dom16 As String = ""
                Dim hora_fich_Fin_dom16 As String = ""
                Dim Hora_fich_Ini_ma_inicio16 As String = ""
                Dim hora_fich_Fin_ma_Inicio16 As String = ""
                Dim labor16 As String = "0"

                If My.Settings.Usar_calendario Then
                    Dim Mes16 As String = ""
                    Dim Mes_tex16 As String = ""
                    Dim Dia16 As String = ""
                    Dim Lista1_16 As String = ""
                    ' Month and day become strings. The month number picks the upper-case Spanish
                    ' name stored in CALENDARIO.MES, so 3 gives MARZO.
                    Mes16 = Now.Month
                    Dia16 = Now.Day
                    Select Case Mes16
                        Case "1"
                            Mes_tex16 = "ENERO"
                        Case "2"
                            Mes_tex16 = "FEBRERO"
                        Case "3"
                            Mes_tex16 = "MARZO"
                        Case "4"
                            Mes_tex16 = "ABRIL"
                        Case "5"
                            Mes_tex16 = "MAYO"
                        Case "6"
                            Mes_tex16 = "JUNIO"
                        Case "7"
                            Mes_tex16 = "JULIO"
                        Case "8"
                            Mes_tex16 = "AGOSTO"
                        Case "9"
                            Mes_tex16 = "SEPTIEMBRE"
                        Case "10"
                            Mes_tex16 = "OCTUBRE"
                        Case "11"
                            Mes_tex16 = "NOVIEMBRE"
                        Case "12"
                            Mes_tex16 = "DICIEMBRE"
                    End Select

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    Dim cmdelcalen16 As MySqlCommand = New MySqlCommand()
                    cmdelcalen16.Connection = dbCon
                    ' One CALENDARIO row per calendar code and month has six weeks of seven day
                    ' columns, L M X J V S D with suffixes ___1 to ___6, matched here against
                    ' today's day number. Each day column has a partner column with an n in its
                    ' name that holds that day's code.
                    cmdelcalen16.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                    ' The door's schedule code acchorario6 selects the calendar, not the user's
                    ' own horario.
                    cmdelcalen16.Parameters.AddWithValue("@codigo", acchorario6)
                    cmdelcalen16.Parameters.AddWithValue("@mes", Mes_tex16)
                    cmdelcalen16.CommandType = CommandType.Text

                    Dim readcal16 As IDataReader
                    readcal16 = cmdelcalen16.ExecuteReader()
                    While readcal16.Read
                        ' The cells are checked week by week, Monday to Sunday, and the first cell
                        ' equal to today's day number gives Lista1_16. Example: on the 9th, if
                        ' M___2 holds 9, the code comes from Mn___2. When several rows come back,
                        ' a later matching row overwrites an earlier one, and a row with no match
                        ' leaves the value as it was.
                        If readcal16("L___1") = Dia16 Then
                            Lista1_16 = readcal16("Ln___1")
                        ElseIf readcal16("M___1") = Dia16 Then
                            Lista1_16 = readcal16("Mn___1")
                        ElseIf readcal16("X___1") = Dia16 Then
                            Lista1_16 = readcal16("Xn___1")
                        ElseIf readcal16("J___1") = Dia16 Then
                            Lista1_16 = readcal16("Jn___1")
                        ElseIf readcal16("V___1") = Dia16 Then
                            Lista1_16 = readcal16("Vn___1")
                        ElseIf readcal16("S___1") = Dia16 Then
                            Lista1_16 = readcal16("Sn___1")
                        ElseIf readcal16("D___1") = Dia16 Then
                            Lista1_16 = readcal16("Dn___1")

                            ' semana 2

                        ElseIf readcal16("L___2") = Dia16 Then
                            Lista1_16 = readcal16("Ln___2")
                        ElseIf readcal16("M___2") = Dia16 Then
                            Lista1_16 = readcal16("Mn___2")
                        ElseIf readcal16("X___2") = Dia16 Then
                            Lista1_16 = readcal16("Xn___2")
                        ElseIf readcal16("J___2") = Dia16 Then
                            Lista1_16 = readcal16("Jn___2")
                        ElseIf readcal16("V___2") = Dia16 Then
                            Lista1_16 = readcal16("Vn___2")
                        ElseIf readcal16("S___2") = Dia16 Then
                            Lista1_16 = readcal16("Sn___2")
                        ElseIf readcal16("D___2") = Dia16 Then
                            Lista1_16 = readcal16("Dn___2")

                            'semana 3

                        ElseIf readcal16("L___3") = Dia16 Then
                            Lista1_16 = readcal16("Ln___3")
                        ElseIf readcal16("M___3") = Dia16 Then
                            Lista1_16 = readcal16("Mn___3")
                        ElseIf readcal16("X___3") = Dia16 Then
                            Lista1_16 = readcal16("Xn___3")
                        ElseIf readcal16("J___3") = Dia16 Then
                            Lista1_16 = readcal16("Jn___3")
                        ElseIf readcal16("V___3") = Dia16 Then
                            Lista1_16 = readcal16("Vn___3")
                        ElseIf readcal16("S___3") = Dia16 Then
                            Lista1_16 = readcal16("Sn___3")
                        ElseIf readcal16("D___3") = Dia16 Then
                            Lista1_16 = readcal16("Dn___3")

                            'semana 4

                        ElseIf readcal16("L___4") = Dia16 Then
                            Lista1_16 = readcal16("Ln___4")
                        ElseIf readcal16("M___4") = Dia16 Then
                            Lista1_16 = readcal16("Mn___4")
                        ElseIf readcal16("X___4") = Dia16 Then
                            Lista1_16 = readcal16("Xn___4")
                        ElseIf readcal16("J___4") = Dia16 Then
                            Lista1_16 = readcal16("Jn___4")
                        ElseIf readcal16("V___4") = Dia16 Then
                            Lista1_16 = readcal16("Vn___4")
                        ElseIf readcal16("S___4") = Dia16 Then
                            Lista1_16 = readcal16("Sn___4")
                        ElseIf readcal16("D___4") = Dia16 Then
                            Lista1_16 = readcal16("Dn___4")

                            'semana 5

                        ElseIf readcal16("L___5") = Dia16 Then
                            Lista1_16 = readcal16("Ln___5")
                        ElseIf readcal16("M___5") = Dia16 Then
                            Lista1_16 = readcal16("Mn___5")
                        ElseIf readcal16("X___5") = Dia16 Then
                            Lista1_16 = readcal16("Xn___5")
                        ElseIf readcal16("J___5") = Dia16 Then
                            Lista1_16 = readcal16("Jn___5")
                        ElseIf readcal16("V___5") = Dia16 Then
                            Lista1_16 = readcal16("Vn___5")
                        ElseIf readcal16("S___5") = Dia16 Then
                            Lista1_16 = readcal16("Sn___5")
                        ElseIf readcal16("D___5") = Dia16 Then
                            Lista1_16 = readcal16("Dn___5")

                            'semana 6

                        ElseIf readcal16("L___6") = Dia16 Then
                            Lista1_16 = readcal16("Ln___6")
                        ElseIf readcal16("M___6") = Dia16 Then
                            Lista1_16 = readcal16("Mn___6")
                        ElseIf readcal16("X___6") = Dia16 Then
                            Lista1_16 = readcal16("Xn___6")
                        ElseIf readcal16("J___6") = Dia16 Then
                            Lista1_16 = readcal16("Jn___6")
                        ElseIf readcal16("V___6") = Dia16 Then
                            Lista1_16 = readcal16("Vn___6")
                        ElseIf readcal16("S___6") = Dia16 Then
                            Lista1_16 = readcal16("Sn___6")
                        ElseIf readcal16("D___6") = Dia16 Then
                            Lista1_16 = readcal16("Dn___6")
                        End If
                    End While
                    readcal16.Close()
                    readcal16 = Nothing
                    dbCon.Close()

                    ' Datos de Horario
                    Lista1_16 = Trim(Mid(Lista1_16, 2, 1))
                    ' The second character of the calendar day code selects the time slot. "0"
                    ' to "9" stay as they are, and lowercase "a" to "r" become 10 to 27.
                    ' Uppercase letters and other characters are not mapped. An empty code,
                    ' left when no day matched or the day was left uncoloured ("H "), finds
                    ' no slot, and the pass is refused.
                    If Lista1_16 = "a" Then
                        Lista1_16 = "10"
                    ElseIf Lista1_16 = "b" Then
                        Lista1_16 = "11"
                    ElseIf Lista1_16 = "c" Then
                        Lista1_16 = "12"
                    ElseIf Lista1_16 = "d" Then
                        Lista1_16 = "13"
                    ElseIf Lista1_16 = "e" Then
                        Lista1_16 = "14"
                    ElseIf Lista1_16 = "f" Then
                        Lista1_16 = "15"
                    ElseIf Lista1_16 = "g" Then
                        Lista1_16 = "16"
                    ElseIf Lista1_16 = "h" Then
                        Lista1_16 = "17"
                    ElseIf Lista1_16 = "i" Then
                        Lista1_16 = "18"
                    ElseIf Lista1_16 = "j" Then
                        Lista1_16 = "19"
                    ElseIf Lista1_16 = "k" Then
                        Lista1_16 = "20"
                    ElseIf Lista1_16 = "l" Then
                        Lista1_16 = "21"
                    ElseIf Lista1_16 = "m" Then
                        Lista1_16 = "22"
                    ElseIf Lista1_16 = "n" Then
                        Lista1_16 = "23"
                    ElseIf Lista1_16 = "o" Then
                        Lista1_16 = "24"
                    ElseIf Lista1_16 = "p" Then
                        Lista1_16 = "25"
                    ElseIf Lista1_16 = "q" Then
                        Lista1_16 = "26"
                    ElseIf Lista1_16 = "r" Then
                        Lista1_16 = "27"
                    End If

                    ' The slot number plus one is the TRAMO_HORARIO ID. Example: a code whose
                    ' second character is "3" gives ID 4, and "a" becomes 10 and then ID 11. An
                    ' empty value skips the sum and is passed as the ID unchanged.
                    If Lista1_16 <> "" Then Lista1_16 = Int(Lista1_16) + 1

                    ' Una vez sabido el CodTramo Horario se puede obtener las horas ordinarias
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim cmdtramo16 As New MySqlCommand
                    Dim lectortramo16 As IDataReader
                    cmdtramo16.Connection = dbCon
                    ' A slot row gives two shifts, he1 to hs1 and he2 to hs2, plus the lABORABLE
                    ' value. If several rows match, the last one wins. If none match, the hours
                    ' stay empty and labor16 stays "0".
                    cmdtramo16.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                    cmdtramo16.Parameters.AddWithValue("@id", Lista1_16)
                    cmdtramo16.CommandType = CommandType.Text
                    lectortramo16 = cmdtramo16.ExecuteReader()
                    While lectortramo16.Read
                        Hora_fich_Ini_dom16 = lectortramo16("he1")
                        hora_fich_Fin_dom16 = lectortramo16("hs1")
                        Hora_fich_Ini_ma_inicio16 = lectortramo16("he2")
                        hora_fich_Fin_ma_Inicio16 = lectortramo16("hs2")
                        labor16 = lectortramo16("lABORABLE")
                    End While
                    lectortramo16.Close()
                    lectortramo16 = Nothing
                    dbCon.Close()
                Else ' SI NO SIGUE UN CALENDARIO
                    ' horarios holds one row per schedule id, with two shifts and a labour value
                    ' for each weekday, in columns prefixed l, m, x, j, v, s and d. This query
                    ' runs on dbCon without closing and reopening it first.
                    Dim COMANDO1916 As MySqlCommand
                    COMANDO1916 = New MySqlCommand()
                    COMANDO1916.Connection = dbCon
                    COMANDO1916.CommandText = "SELECT * FROM horarios where id = @id"
                    COMANDO1916.Parameters.AddWithValue("@id", acchorario6)
                    COMANDO1916.CommandType = CommandType.Text
                    Dim LECTOR1916 As IDataReader
                    LECTOR1916 = COMANDO1916.ExecuteReader()

                    While LECTOR1916.Read
                        Select Case dia_semana6
                            Case Is = 1
                                Hora_fich_Ini_dom16 = LECTOR1916("lhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("lhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("lhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("lhs2")
                                labor16 = LECTOR1916("ll")
                            Case Is = 2
                                Hora_fich_Ini_dom16 = LECTOR1916("mhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("mhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("mhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("mhs2")
                                labor16 = LECTOR1916("ml")
                            Case Is = 3
                                Hora_fich_Ini_dom16 = LECTOR1916("xhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("xhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("xhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("xhs2")
                                labor16 = LECTOR1916("xl")
                            Case Is = 4
                                Hora_fich_Ini_dom16 = LECTOR1916("jhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("jhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("jhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("jhs2")
                                labor16 = LECTOR1916("jl")
                            Case Is = 5
                                Hora_fich_Ini_dom16 = LECTOR1916("vhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("vhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("vhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("vhs2")
                                labor16 = LECTOR1916("vl")
                            Case Is = 6
                                Hora_fich_Ini_dom16 = LECTOR1916("she1")
                                hora_fich_Fin_dom16 = LECTOR1916("shs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("she2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("shs2")
                                labor16 = LECTOR1916("sl")
                            Case Is = 7
                                Hora_fich_Ini_dom16 = LECTOR1916("dhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("dhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("dhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("dhs2")
                                labor16 = LECTOR1916("dl")
                            ' Sunday lands in this case here, because dia_semana6 comes from
                            ' DayOfWeek.
                            Case Is = 0
                                Hora_fich_Ini_dom16 = LECTOR1916("dhe1")
                                hora_fich_Fin_dom16 = LECTOR1916("dhs1")
                                Hora_fich_Ini_ma_inicio16 = LECTOR1916("dhe2")
                                hora_fich_Fin_ma_Inicio16 = LECTOR1916("dhs2")
                                labor16 = LECTOR1916("dl")
                        End Select
                    End While
                    LECTOR1916.Close()
                    LECTOR1916 = Nothing
                End If

                ' A labor16 of "0", whether read from the schedule or left as the default when
                ' nothing was read, refuses the pass. Any other value goes on to the time-window
                ' test.
                If labor16 = "0" Then
                    b6enprocesoa = False
                    b6enprocesoa3 = True
                Else
                    ' accporhora6 is cleared before any wait, and set after it when a window
                    ' matched and any password asked was right.
                    accporhora6 = False

                    ' Both comparisons are strict. With he1 at 08:00 and hs1 at 14:00, a pass at
                    ' 09:30 matches, while exactly 08:00 or 14:00 does not. The second shift is
                    ' tested the same way, and a match in either shift is enough.
                    If hora_actual > Hora_fich_Ini_dom16 And hora_actual < hora_fich_Fin_dom16 Then
                        num_menu_term_6 = "0,1,2,si"
                    End If

                    If hora_actual > Hora_fich_Ini_ma_inicio16 And hora_actual < hora_fich_Fin_ma_Inicio16 Then
                        num_menu_term_6 = "0,1,2,si"
                    End If

                    ' Dejar pasar Para Entrada H
                    Select Case puerta6
                        ' The password prompt is shown only when a window matched and the box otpN
                        ' for this door reads "1"; the state then becomes 0,4. Linea2 is never set
                        ' on this path, so & treats it as empty and only the prompt line is sent.
                        Case "1"
                            If num_menu_term_6 = "0,1,2,si" And otp1.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                ' The loop pumps the message queue and only ends when
                                ' num_menu_term_6 changes while events run. After the loop, only
                                ' the value 0,1,2,si grants access.
                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        ' Doors 2 to 15 repeat the same prompt-and-wait steps, each checking its
                        ' own otpN box. When no prompt is needed, the 0,1,2,si state from the
                        ' window test grants access directly.
                        Case "2"
                            If num_menu_term_6 = "0,1,2,si" And otp2.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "3"
                            If num_menu_term_6 = "0,1,2,si" And otp3.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "4"
                            If num_menu_term_6 = "0,1,2,si" And otp4.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "5"
                            If num_menu_term_6 = "0,1,2,si" And otp5.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "6"
                            If num_menu_term_6 = "0,1,2,si" And otp6.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "7"
                            If num_menu_term_6 = "0,1,2,si" And otp7.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "8"
                            If num_menu_term_6 = "0,1,2,si" And otp8.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "9"
                            If num_menu_term_6 = "0,1,2,si" And otp9.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "10"
                            If num_menu_term_6 = "0,1,2,si" And otp10.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "11"
                            If num_menu_term_6 = "0,1,2,si" And otp11.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "12"
                            If num_menu_term_6 = "0,1,2,si" And otp12.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "13"
                            If num_menu_term_6 = "0,1,2,si" And otp13.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "14"
                            If num_menu_term_6 = "0,1,2,si" And otp14.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                        Case "15"
                            If num_menu_term_6 = "0,1,2,si" And otp15.Text = "1" Then
                                Linea1 = StringLen20("Introduzca Password:")
                                b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                                num_menu_term_6 = "0,4"

                                While num_menu_term_6 = "0,4"
                                    Application.DoEvents()
                                End While
                            Else
                                'No se puede Entrar, tiene que esperar
                            End If
                    End Select

                    ' The final state decides the result. 0,1,2,si grants access and sets tipo6 to
                    ' Fichaje. 0,1,2,no, meaning no window matched, or any other value left after
                    ' the wait, refuses with the usual pair. This branch writes no row to
                    ' incidencias or fichajes.
                    If num_menu_term_6 = "0,1,2,si" Then accporhora6 = True
                    If accporhora6 = False Then
                        b6enprocesoa = False
                        b6enprocesoa3 = True
                    Else
                        tipo6 = "Fichaje"
                    End If
                End If
            Else
                ' Comprobar si hay una incidencia sin finalizar ----------------
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                ' Every state not named by the branches above lands here. That includes the end
                ' states 0,0,2,1,1, 0,0b,2,1,1 and 0,1,2,no left by earlier calls, so a new
                ' identification in any of those states is handled as a clock-in.
                Dim cmdconsularegistros6 As MySqlCommand
                Dim readerconsulta6 As IDataReader

                '--------------------------------------------------
                cmdconsularegistros6 = New MySqlCommand()
                cmdconsularegistros6.Connection = dbCon
                ' Open incidents are checked before anything else, with the same query as the
                ' manual incident step.
                cmdconsularegistros6.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                cmdconsularegistros6.Parameters.AddWithValue("@codusuario", x)
                cmdconsularegistros6.CommandType = CommandType.Text
                Try
                    readerconsulta6 = cmdconsularegistros6.ExecuteReader()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
                ' Defaulting to "Finalizada" lets a user with no open incident rows go straight on
                ' to the clock-in. The id and code fields are not reset here, so they keep
                ' earlier values when no row comes back.
                estadoinc6 = "Finalizada"
                While readerconsulta6.Read
                    Try
                        idi_ult_inci_term6 = readerconsulta6("id")
                        inci_act_term6 = readerconsulta6("incidencia")
                        estadoinc6 = readerconsulta6("estado")
                    Catch ex As Exception

                    End Try
                End While
                readerconsulta6.Close()
                readerconsulta6 = Nothing
                dbCon.Close()

                ' An open incident blocks the clock-in. The user is asked to finish it, and the
                ' state moves to 0,0,2,1 so that the next call closes the incident with the id
                ' just read. seg_fich6 is set to "1" and no fichajes row is written on this call.
                If estadoinc6 = "Iniciada" Then
                    Linea1 = StringLen20("Incidencia N. " & inci_act_term6)
                    Linea2 = StringLen20("Iniciada, Finalizar?")
                    b6 = KBIOMAXctl6.WriteDisplay(Linea1 & Linea2)
                    num_menu_term_6 = "0,0,2,1"
                    seg_fich6 = "1"

                    Exit Sub
                End If

                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()

                Dim COMANDO6 As MySqlCommand
                COMANDO6 = New MySqlCommand()
                COMANDO6.Connection = dbCon
                ' The user's row gives the schedule code (horario) and the df flag that alternates
                ' between entry and exit.
                COMANDO6.CommandText = "SELECT * FROM usuarios where id = @id"
                COMANDO6.Parameters.AddWithValue("@id", x)
                COMANDO6.CommandType = CommandType.Text
                Dim LECTOR6 As IDataReader
                Try
                    LECTOR6 = COMANDO6.ExecuteReader()

                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                While LECTOR6.Read
                    ' Igualamos las variables
                    Dim ii As Integer = 1
                    ' nhorariora_usu_term6 keeps the user's schedule code for the CALENDARIO or
                    ' horarios lookup that follows.
                    nhorariora_usu_term6 = LECTOR6("horario")

                    ' The df update goes through dbCon2 because LECTOR6 is still reading on dbCon,
                    ' and MySQL Connector/NET does not run a second command on a connection while
                    ' one of its readers is open.
                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()

                    DF = LECTOR6("df")
                    ' df is toggled. "d" records a Salida and stores "f"; "f" records an Entrada
                    ' and stores "d". The second test reads the local DF, which the first update
                    ' does not change, so only one of the two runs. Any other df value leaves tipo
                    ' empty, changes nothing in usuarios and keeps the Estado6 an earlier call
                    ' set.
                    If DF = "d" Then
                        tipo = "Salida"
                        Dim cmdactdf6 As New MySqlCommand
                        cmdactdf6.CommandText = "update usuarios set DF= 'f' Where ID = @id"
                        cmdactdf6.Parameters.AddWithValue("@id", x)
                        cmdactdf6.CommandType = CommandType.Text
                        cmdactdf6.Connection = dbCon2
                        cmdactdf6.ExecuteNonQuery()
                        Estado6 = "Salida"
                    End If

                    If DF = "f" Then
                        tipo = "Entrada"
                        Dim cmdactdf6 As New MySqlCommand
                        cmdactdf6.CommandText = "update usuarios set DF= 'd' Where ID = @id"
                        cmdactdf6.Parameters.AddWithValue("@id", x)
                        cmdactdf6.CommandType = CommandType.Text
                        cmdactdf6.Connection = dbCon2
                        cmdactdf6.ExecuteNonQuery()
                        Estado6 = "Entrada"
                    End If
                    dbCon2.Close()

                End While
                ' With no usuarios row for x, tipo stays empty and Estado6 keeps its earlier
                ' value, yet the call still goes on to write a fichajes row.
                LECTOR6.Close()
                LECTOR6 = Nothing
                dbCon.Close()

                ' Detectar el dia de la semana
                Dim fechacal6 As Date
                fechacal6 = Now.Date
                ' Weekday with FirstDayOfWeek.Monday numbers the days 1 to 7 from Monday:
                ' Monday reads the l columns and Sunday reads the d columns through Case 7.
                ' Case 0 never matches here.
                Dim Elcalendario6 As String = Weekday(fechacal6, FirstDayOfWeek.Monday)

                ' Declared without values, so they stay Nothing until a schedule row sets them.
                ' The lateness step tests hs1 for Nothing before using any of them.
                Dim Hora_fich_Ini_dom6 As String
                Dim hora_fich_Fin_dom6 As String
                Dim Hora_fich_Ini_ma_inicio6 As String
                Dim hora_fich_Fin_ma_Inicio6 As String
                Dim labor6 As String

                If My.Settings.Usar_calendario Then
                    Dim Mes6 As String = ""
                    Dim Mes_tex6 As String = ""
                    Dim Dia6 As String = ""
                    Dim Lista1_6 As String = ""
                    Mes6 = Now.Month
                    Dia6 = Now.Day
                    Select Case Mes6
                        Case "1"
                            Mes_tex6 = "ENERO"
                        Case "2"
                            Mes_tex6 = "FEBRERO"
                        Case "3"
                            Mes_tex6 = "MARZO"
                        Case "4"
                            Mes_tex6 = "ABRIL"
                        Case "5"
                            Mes_tex6 = "MAYO"
                        Case "6"
                            Mes_tex6 = "JUNIO"
                        Case "7"
                            Mes_tex6 = "JULIO"
                        Case "8"
                            Mes_tex6 = "AGOSTO"
                        Case "9"
                            Mes_tex6 = "SEPTIEMBRE"
                        Case "10"
                            Mes_tex6 = "OCTUBRE"
                        Case "11"
                            Mes_tex6 = "NOVIEMBRE"
                        Case "12"
                            Mes_tex6 = "DICIEMBRE"
                    End Select

                    Dim readcal7 As IDataReader
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    Dim cmdelcalen6 As MySqlCommand = New MySqlCommand()
                    cmdelcalen6.Connection = dbCon
                    cmdelcalen6.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                    ' In this branch the calendar code is the user's own horario, where the door
                    ' branch used the door's acchorario6.
                    cmdelcalen6.Parameters.AddWithValue("@codigo", nhorariora_usu_term6)
                    cmdelcalen6.Parameters.AddWithValue("@mes", Mes_tex6)
                    cmdelcalen6.CommandType = CommandType.Text

                    readcal7 = cmdelcalen6.ExecuteReader()
                    While readcal7.Read
                        ' Igualamos las variables
                        If readcal7("L___1") = Dia6 Then
                            Lista1_6 = readcal7("Ln___1")
                        ElseIf readcal7("M___1") = Dia6 Then
                            Lista1_6 = readcal7("Mn___1")
                        ElseIf readcal7("X___1") = Dia6 Then
                            Lista1_6 = readcal7("Xn___1")
                        ElseIf readcal7("J___1") = Dia6 Then
                            Lista1_6 = readcal7("Jn___1")
                        ElseIf readcal7("V___1") = Dia6 Then
                            Lista1_6 = readcal7("Vn___1")
                        ElseIf readcal7("S___1") = Dia6 Then
                            Lista1_6 = readcal7("Sn___1")
                        ElseIf readcal7("D___1") = Dia6 Then
                            Lista1_6 = readcal7("Dn___1")

                            ' semana 2

                        ElseIf readcal7("L___2") = Dia6 Then
                            Lista1_6 = readcal7("Ln___2")
                        ElseIf readcal7("M___2") = Dia6 Then
                            Lista1_6 = readcal7("Mn___2")
                        ElseIf readcal7("X___2") = Dia6 Then
                            Lista1_6 = readcal7("Xn___2")
                        ElseIf readcal7("J___2") = Dia6 Then
                            Lista1_6 = readcal7("Jn___2")
                        ElseIf readcal7("V___2") = Dia6 Then
                            Lista1_6 = readcal7("Vn___2")
                        ElseIf readcal7("S___2") = Dia6 Then
                            Lista1_6 = readcal7("Sn___2")
                        ElseIf readcal7("D___2") = Dia6 Then
                            Lista1_6 = readcal7("Dn___2")

                            'semana 3

                        ElseIf readcal7("L___3") = Dia6 Then
                            Lista1_6 = readcal7("Ln___3")
                        ElseIf readcal7("M___3") = Dia6 Then
                            Lista1_6 = readcal7("Mn___3")
                        ElseIf readcal7("X___3") = Dia6 Then
                            Lista1_6 = readcal7("Xn___3")
                        ElseIf readcal7("J___3") = Dia6 Then
                            Lista1_6 = readcal7("Jn___3")
                        ElseIf readcal7("V___3") = Dia6 Then
                            Lista1_6 = readcal7("Vn___3")
                        ElseIf readcal7("S___3") = Dia6 Then
                            Lista1_6 = readcal7("Sn___3")
                        ElseIf readcal7("D___3") = Dia6 Then
                            Lista1_6 = readcal7("Dn___3")

                            'semana 4

                        ElseIf readcal7("L___4") = Dia6 Then
                            Lista1_6 = readcal7("Ln___4")
                        ElseIf readcal7("M___4") = Dia6 Then
                            Lista1_6 = readcal7("Mn___4")
                        ElseIf readcal7("X___4") = Dia6 Then
                            Lista1_6 = readcal7("Xn___4")
                        ElseIf readcal7("J___4") = Dia6 Then
                            Lista1_6 = readcal7("Jn___4")
                        ElseIf readcal7("V___4") = Dia6 Then
                            Lista1_6 = readcal7("Vn___4")
                        ElseIf readcal7("S___4") = Dia6 Then
                            Lista1_6 = readcal7("Sn___4")
                        ElseIf readcal7("D___4") = Dia6 Then
                            Lista1_6 = readcal7("Dn___4")

                            'semana 5

                        ElseIf readcal7("L___5") = Dia6 Then
                            Lista1_6 = readcal7("Ln___5")
                        ElseIf readcal7("M___5") = Dia6 Then
                            Lista1_6 = readcal7("Mn___5")
                        ElseIf readcal7("X___5") = Dia6 Then
                            Lista1_6 = readcal7("Xn___5")
                        ElseIf readcal7("J___5") = Dia6 Then
                            Lista1_6 = readcal7("Jn___5")
                        ElseIf readcal7("V___5") = Dia6 Then
                            Lista1_6 = readcal7("Vn___5")
                        ElseIf readcal7("S___5") = Dia6 Then
                            Lista1_6 = readcal7("Sn___5")
                        ElseIf readcal7("D___5") = Dia6 Then
                            Lista1_6 = readcal7("Dn___5")

                            'semana 6

                        ElseIf readcal7("L___6") = Dia6 Then
                            Lista1_6 = readcal7("Ln___6")
                        ElseIf readcal7("M___6") = Dia6 Then
                            Lista1_6 = readcal7("Mn___6")
                        ElseIf readcal7("X___6") = Dia6 Then
                            Lista1_6 = readcal7("Xn___6")
                        ElseIf readcal7("J___6") = Dia6 Then
                            Lista1_6 = readcal7("Jn___6")
                        ElseIf readcal7("V___6") = Dia6 Then
                            Lista1_6 = readcal7("Vn___6")
                        ElseIf readcal7("S___6") = Dia6 Then
                            Lista1_6 = readcal7("Sn___6")
                        ElseIf readcal7("D___6") = Dia6 Then
                            Lista1_6 = readcal7("Dn___6")
                        End If
                    End While
                    readcal7.Close()
                    readcal7 = Nothing
                    dbCon.Close()

                    ' Datos de Horario
                    Lista1_6 = Trim(Mid(Lista1_6, 2, 1))
                    ' Same mapping as for the door: digits stay as they are, lowercase a to r
                    ' become 10 to 27, and any other character is left unchanged.
                    If Lista1_6 = "a" Then
                        Lista1_6 = "10"
                    ElseIf Lista1_6 = "b" Then
                        Lista1_6 = "11"
                    ElseIf Lista1_6 = "c" Then
                        Lista1_6 = "12"
                    ElseIf Lista1_6 = "d" Then
                        Lista1_6 = "13"
                    ElseIf Lista1_6 = "e" Then
                        Lista1_6 = "14"
                    ElseIf Lista1_6 = "f" Then
                        Lista1_6 = "15"
                    ElseIf Lista1_6 = "g" Then
                        Lista1_6 = "16"
                    ElseIf Lista1_6 = "h" Then
                        Lista1_6 = "17"
                    ElseIf Lista1_6 = "i" Then
                        Lista1_6 = "18"
                    ElseIf Lista1_6 = "j" Then
                        Lista1_6 = "19"
                    ElseIf Lista1_6 = "k" Then
                        Lista1_6 = "20"
                    ElseIf Lista1_6 = "l" Then
                        Lista1_6 = "21"
                    ElseIf Lista1_6 = "m" Then
                        Lista1_6 = "22"
                    ElseIf Lista1_6 = "n" Then
                        Lista1_6 = "23"
                    ElseIf Lista1_6 = "o" Then
                        Lista1_6 = "24"
                    ElseIf Lista1_6 = "p" Then
                        Lista1_6 = "25"
                    ElseIf Lista1_6 = "q" Then
                        Lista1_6 = "26"
                    ElseIf Lista1_6 = "r" Then
                        Lista1_6 = "27"
                    End If

                    ' As in the door branch, the slot plus one is the TRAMO_HORARIO ID. With no
                    ' cell for today there is no slot, and no lateness is stored.
                    If Lista1_6 <> "" Then Lista1_6 = Int(Lista1_6) + 1

                    ' Una vez sabido el CodTramo Horario se puede obtener las horas ordinarias
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim cmdtramo6 As New MySqlCommand
                    Dim lectortramo6 As IDataReader
                    cmdtramo6.Connection = dbCon
                    cmdtramo6.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                    cmdtramo6.Parameters.AddWithValue("@id", Lista1_6)
                    cmdtramo6.CommandType = CommandType.Text
                    lectortramo6 = cmdtramo6.ExecuteReader()
                    ' The last matching slot row wins. When no row is found, the four hours stay
                    ' Nothing, which makes the lateness step skip its calculation.
                    While lectortramo6.Read
                        Hora_fich_Ini_dom6 = lectortramo6("he1")
                        hora_fich_Fin_dom6 = lectortramo6("hs1")
                        Hora_fich_Ini_ma_inicio6 = lectortramo6("he2")
                        hora_fich_Fin_ma_Inicio6 = lectortramo6("hs2")
                        labor6 = lectortramo6("lABORABLE")
                    End While
                    lectortramo6.Close()
                    lectortramo6 = Nothing
                    dbCon.Close()
                Else ' SI NO SIGUE UN CALENDARIO

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    ' The non-calendar lookup also closes and reopens dbCon, because the calendar
                    ' and user queries have already closed it.
                    dbCon.Open()

                    Dim COMANDO196 As MySqlCommand
                    COMANDO196 = New MySqlCommand()
                    COMANDO196.Connection = dbCon
                    COMANDO196.CommandText = "SELECT * FROM horarios where id = @id"
                    COMANDO196.Parameters.AddWithValue("@id", nhorariora_usu_term6)
                    COMANDO196.CommandType = CommandType.Text
                    Dim LECTOR196 As IDataReader
                    LECTOR196 = COMANDO196.ExecuteReader()

                    ' Each weekday's two shifts come from the user's horarios row. With no row,
                    ' the hours stay Nothing.
                    While LECTOR196.Read
                        ' Igualamos las variables
                        Select Case Elcalendario6
                            Case Is = 1
                                Hora_fich_Ini_dom6 = LECTOR196("lhe1")
                                hora_fich_Fin_dom6 = LECTOR196("lhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("lhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("lhs2")
                                labor6 = LECTOR196("ll")
                            Case Is = 2
                                Hora_fich_Ini_dom6 = LECTOR196("mhe1")
                                hora_fich_Fin_dom6 = LECTOR196("mhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("mhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("mhs2")
                                labor6 = LECTOR196("ml")
                            Case Is = 3
                                Hora_fich_Ini_dom6 = LECTOR196("xhe1")
                                hora_fich_Fin_dom6 = LECTOR196("xhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("xhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("xhs2")
                                labor6 = LECTOR196("xl")
                            Case Is = 4
                                Hora_fich_Ini_dom6 = LECTOR196("jhe1")
                                hora_fich_Fin_dom6 = LECTOR196("jhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("jhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("jhs2")
                                labor6 = LECTOR196("jl")
                            Case Is = 5
                                Hora_fich_Ini_dom6 = LECTOR196("vhe1")
                                hora_fich_Fin_dom6 = LECTOR196("vhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("vhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("vhs2")
                                labor6 = LECTOR196("vl")
                            Case Is = 6
                                Hora_fich_Ini_dom6 = LECTOR196("she1")
                                hora_fich_Fin_dom6 = LECTOR196("shs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("she2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("shs2")
                                labor6 = LECTOR196("sl")
                            Case Is = 7
                                Hora_fich_Ini_dom6 = LECTOR196("dhe1")
                                hora_fich_Fin_dom6 = LECTOR196("dhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("dhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("dhs2")
                                labor6 = LECTOR196("dl")
                            Case Is = 0
                                Hora_fich_Ini_dom6 = LECTOR196("dhe1")
                                hora_fich_Fin_dom6 = LECTOR196("dhs1")
                                Hora_fich_Ini_ma_inicio6 = LECTOR196("dhe2")
                                hora_fich_Fin_ma_Inicio6 = LECTOR196("dhs2")
                                labor6 = LECTOR196("dl")
                        End Select
                    End While
                    LECTOR196.Close()
                    LECTOR196 = Nothing
                    dbCon.Close()
                End If

                ' Calcular retraso o anticipo
                Dim horaref6 As Date
                Dim tiempo6 As Date
                ' Every sTiempo call below passes the earlier time first and the later time
                ' second. When no branch matches, or no slot was found for today (the hours
                ' then stay unset), retraso and anticipo are both inserted as 00:00 and the
                ' display shows the current date and time.
                retraso = CDate("00:00")
                anticipo = CDate("00:00")
                ' tiempo_fichaje_term6 starts as the current date and time. It is replaced by a
                ' Llega or Sale text only when the setting mostrar_llt_sp is "1".
                tiempo_fichaje_term6 = Now.ToString
                ' Only hs1 is tested for Nothing. An Estado6 other than Entrada or Salida matches
                ' no case and keeps both values at 00:00.
                Select Case If(hora_fich_Fin_dom6 Is Nothing, "", Estado6)
                    Case "Entrada"
                        ' An Entrada before the end of the first shift is measured against its
                        ' start, he1. Example: with he1 at 08:00, a clock-in at 08:12 calls
                        ' sTiempo(08:00, 08:12) and stores the result in retraso with Llega Tarde.
                        ' At 07:50 it calls sTiempo(07:50, 08:00) and stores the result in
                        ' anticipo with Llega Pronto. Exactly 08:00 also takes the Llega Pronto
                        ' branch.
                        If hora_actual < hora_fich_Fin_dom6 Then
                            If hora_actual > Hora_fich_Ini_dom6 Then
                                horaref6 = Hora_fich_Ini_dom6
                                tiempo6 = sTiempo(horaref6, hora_actual)
                                retraso = tiempo6
                                anticipo = CDate("00:00")
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term6 = "Llega Tarde " & tiempo6
                                Else
                                    tiempo_fichaje_term6 = Now.ToString
                                End If
                            Else
                                horaref6 = Hora_fich_Ini_dom6
                                tiempo6 = sTiempo(hora_actual, horaref6)
                                retraso = CDate("00:00")
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term6 = "Llega Pronto " & tiempo6
                                Else
                                    tiempo_fichaje_term6 = Now.ToString
                                End If
                                anticipo = tiempo6
                            End If
                        Else
                            ' An Entrada at or after the end of the second shift falls through
                            ' with retraso and anticipo at 00:00, the display showing date and time.
                            If hora_actual < hora_fich_Fin_ma_Inicio6 Then
                                ' An Entrada between hs1 and hs2 is measured against he2, the
                                ' start of the second shift. With he2 at 15:00, a clock-in at
                                ' 14:50 calls sTiempo(14:50, 15:00) and stores the result in
                                ' anticipo.
                                If hora_actual > Hora_fich_Ini_ma_inicio6 Then
                                    horaref6 = Hora_fich_Ini_ma_inicio6
                                    tiempo6 = sTiempo(horaref6, hora_actual)
                                    retraso = tiempo6
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term6 = "Llega Tarde " & tiempo6
                                    Else
                                        tiempo_fichaje_term6 = Now.ToString
                                    End If
                                Else
                                    horaref6 = Hora_fich_Ini_ma_inicio6
                                    tiempo6 = sTiempo(hora_actual, horaref6)
                                    retraso = CDate("00:00")
                                    anticipo = tiempo6
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term6 = "Llega Pronto " & tiempo6
                                    Else
                                        tiempo_fichaje_term6 = Now.ToString
                                    End If
                                End If
                            Else
                            End If
                        End If
                    Case "Salida"
                        ' A Salida before the start of the second shift is measured against
                        ' the end of the first shift. From the start of the second shift on,
                        ' it is measured against the end of the second shift. A Salida exactly
                        ' at he2 matches neither branch and stores 00:00.
                        If hora_actual < Hora_fich_Ini_ma_inicio6 Then
                            ' Leaving before hs1 stores the gap in retraso with Sale Pronto, and
                            ' leaving at or after hs1 stores it in anticipo with Sale Tarde. So
                            ' retraso also carries early exits. Example: with hs1 at 14:00, an
                            ' exit at 13:45 calls sTiempo(13:45, 14:00) and stores the result in
                            ' retraso.
                            If hora_actual < hora_fich_Fin_dom6 Then
                                horaref6 = hora_fich_Fin_dom6
                                tiempo6 = sTiempo(hora_actual, horaref6)
                                retraso = tiempo6
                                anticipo = CDate("00:00")
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term6 = "Sale Pronto " & tiempo6
                                Else
                                    tiempo_fichaje_term6 = Now.ToString
                                End If
                            Else
                                horaref6 = hora_fich_Fin_dom6
                                tiempo6 = sTiempo(horaref6, hora_actual)
                                retraso = CDate("00:00")
                                anticipo = tiempo6
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term6 = "Sale Tarde " & tiempo6
                                Else
                                    tiempo_fichaje_term6 = Now.ToString
                                End If
                            End If
                        Else
                            ' In the second shift the reference is hs2. With hs2 at 18:00, an exit
                            ' at 18:10 calls sTiempo(18:00, 18:10) and stores the result in
                            ' anticipo with Sale Tarde.
                            If hora_actual > Hora_fich_Ini_ma_inicio6 Then
                                If hora_actual < hora_fich_Fin_ma_Inicio6 Then
                                    horaref6 = hora_fich_Fin_ma_Inicio6
                                    tiempo6 = sTiempo(hora_actual, horaref6)
                                    retraso = tiempo6
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term6 = "Sale Pronto " & tiempo6
                                    Else
                                        tiempo_fichaje_term6 = Now.ToString
                                    End If
                                Else
                                    horaref6 = hora_fich_Fin_ma_Inicio6
                                    tiempo6 = sTiempo(horaref6, hora_actual)
                                    retraso = CDate("00:00")
                                    anticipo = tiempo6
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term6 = "Sale Tarde " & tiempo6
                                    Else
                                        tiempo_fichaje_term6 = Now.ToString
                                    End If
                                End If
                            Else
                            End If
                        End If
                End Select

                ' Registro de Accesos
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                ' dbCon is reopened only for this insert and closed right after it. Unlike the
                ' incident and door paths, the clock-in path ends with the connection closed.
                dbCon.Open()
                Dim cmdfichaje6 As New MySqlCommand
                ' The row stores the time-only hora, retraso and anticipo as strings, and ES as
                ' tipo, which is empty when df was neither d nor f.
                cmdfichaje6.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@ES)"
                cmdfichaje6.Parameters.AddWithValue("@codusuario", x)
                cmdfichaje6.Parameters.AddWithValue("@usuario", If(nom_usu_term6, ""))
                cmdfichaje6.Parameters.AddWithValue("@fecha", fActual)
                cmdfichaje6.Parameters.AddWithValue("@hora", CStr(hora_actual))
                cmdfichaje6.Parameters.AddWithValue("@retraso", CStr(retraso))
                cmdfichaje6.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                cmdfichaje6.Parameters.AddWithValue("@ES", tipo)
                cmdfichaje6.CommandType = CommandType.Text
                cmdfichaje6.Connection = dbCon
                cmdfichaje6.ExecuteNonQuery()
                dbCon.Close()

                ' The status text uses Estado6, not tipo. When df was neither value, the text
                ' shows the direction an earlier call left in Estado6.
                ToolStripStatusLabel1.Text = "Ultimo registro " & Estado6 & " " & nom_usu_term6 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado6 & " " & nom_usu_term6 & " a las " & Now.ToString
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                Exit Sub
            End If
        End If

    End Sub 'anotar_fichaje6

End Class
