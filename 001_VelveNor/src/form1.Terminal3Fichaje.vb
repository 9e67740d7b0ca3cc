' Handles one identification of user x on terminal 3, with the work chosen by the menu state held
' in num_menu_term_3. Incident states open, confirm or close rows in incidencias, or store an
' automatic incident and queue its end time in List_inc_temp. Door states check the zone
' timetable, the daily and monthly pass limits, the working day and the current slot, may wait for
' a password, and set tipo3 on success. Any other state stores a sign-in in fichajes, flips the
' user's DF column between entry and exit, and measures lateness against the day's slots. Queries
' close and reopen the shared dbCon first, and dbCon2 carries updates while a dbCon reader is
' open.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x is the user code. It is matched against incidencias.codusuario and usuarios.id, and it is
    ''' stored as codusuario in every insert. The method returns nothing. Its results are the rows
    ''' it writes, the next menu state in num_menu_term_3, the texts on the display and status bar,
    ''' and the busy flags. Each branch reads inci_term3, nom_usu_term3 and puerta3 as other code
    ''' has already set them.
    ''' </summary>
    Private Sub anotar_fichaje3(ByVal x As Integer)
        ' b3enprocesoa3 is raised on entry. It is True again on every exit except a granted door
        ' access, where the door branch lowers it and leaves it down.
        b3enprocesoa3 = True
        Dim LMaq As Byte

        ' This check comes after the flag is raised, so a call made while tipo3 is "Comprobando"
        ' returns with b3enprocesoa3 True and nothing else changed.
        If (tipo3 = "Comprobando") Then
            Exit Sub
        End If
        ' FECHA
        Dim f As String = Format(Now.Date, "yyyy/MM/dd")
        ' HORA
        Dim h1 As Date = Now.TimeOfDay.ToString

        ' f holds today's date as year, month and day text. h1 holds the current time of day
        ' parsed with no date part, so CStr(h1) gives only a time and later comparisons against
        ' schedule hours work on time alone. The shared connection is closed first because
        ' MySqlConnection.Open throws on a connection that is already open.
        If (Not dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        ' "0,0,2" toggles a manual incident, "0,0,2,1" finishes the incident the user was asked
        ' about, and "0,0b,2" stores an automatic incident. "0,1,2" and "0,1,2,2,si" run the door
        ' access check, and every other value records a regular sign-in. Most incident paths end
        ' on a state ending in ",1,1". The prompt path sets "0,0,2,1" instead, so the next call
        ' reaches the finish branch.
        Select Case num_menu_term_3
            Case "0,0,2"
                If (True) Then
                    ' Ha marcado incidencia
                    Dim Dr As IDataReader
                    ' Vamos a ver si es inicio o final
                    Dim bdcmd3 As New MySqlCommand
                    bdcmd3.Connection = dbCon
                    ' The reader gets only the open incidents of user x, so any row read here has
                    ' estado Iniciada.
                    bdcmd3.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                    bdcmd3.Parameters.AddWithValue("@codusuario", x)
                    bdcmd3.CommandType = CommandType.Text
                    Try
                        ' On a query failure the exception text goes to insertar_notificacion with
                        ' "0" and the method returns. The menu state and the display stay as they
                        ' were.
                        Dr = bdcmd3.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' The three fields are cleared first. With no open incident, estadoinc3 then
                    ' stays empty and the Else below starts a new incident instead of reusing
                    ' values from an earlier call.
                    idi_ult_inci_term3 = ""
                    inci_act_term3 = ""
                    estadoinc3 = ""
                    ' Only the last row read survives the loop. The query reads open incidents
                    ' only, ordered by id, so that is the user's latest open incident.
                    While Dr.Read()
                        ' The Try covers each row. If reading or converting a column throws, the
                        ' rest of that row is skipped and the fields keep what was already
                        ' assigned.
                        Try
                            idi_ult_inci_term3 = Dr("id")
                            inci_act_term3 = Dr("incidencia")
                            estadoinc3 = Dr("estado")
                        Catch ex As Exception
                        End Try
                    End While
                    ' The reader must be closed before ExecuteNonQuery runs on the same dbCon,
                    ' because a MySqlConnection allows only one open reader at a time.
                    Dr.Close()
                    Dr = Nothing
                    ' There are three outcomes. An open incident whose code differs from
                    ' inci_term3 makes the display ask whether to finish it. An open incident with
                    ' the same code is finished at once. No open incident starts inci_term3.
                    ' Example: with incident 5 open, keying 7 shows "Incidencia N. 5" over
                    ' "Iniciada, Finalizar?", while keying 5 closes incident 5.
                    If estadoinc3 = "Iniciada" Then
                        ' inci_act_term3 comes from the open row and inci_term3 is the code just
                        ' keyed, and their text equality chooses between asking and closing.
                        If Not inci_act_term3 = inci_term3 Then
                            Dim ms As String
                            ms = "Incidencia N. " & inci_act_term3
                            Dim Lx As String
                            Lx = StringLen20(ms)

                            Dim ms2 As String
                            ms2 = "Iniciada, Finalizar?"
                            Dim Lx2 As String
                            Lx2 = StringLen20(ms2)
                            ' Both lines go to the display in one WriteDisplay call. The state
                            ' "0,0,2,1" makes the next identification run the finish branch on
                            ' idi_ult_inci_term3, the id kept from the read above.
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx + Lx2)
                            num_menu_term_3 = "0,0,2,1"
                        Else
                            ' Finishing writes the current time as hora_final and Finalizada as
                            ' estado on the row whose id was read above. fecha and hora_inicio
                            ' keep their stored values.
                            Dim CMD3 As New MySqlCommand
                            CMD3.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            CMD3.Parameters.AddWithValue("@hora_final", CStr(h1))
                            CMD3.Parameters.AddWithValue("@id", idi_ult_inci_term3)
                            CMD3.CommandType = CommandType.Text
                            CMD3.Connection = dbCon
                            ' The reader was closed above, so this update runs on dbCon itself.
                            CMD3.ExecuteNonQuery()
                            estinciden_term3 = "Fin"
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                            ' The balloon uses 1000 as its timeout in milliseconds and is skipped
                            ' when the no_globos setting is "1". The status bar text is set either
                            ' way. The later notices follow the same pattern.
                            If Not My.Settings.no_globos = "1" Then
                                NotifyIcon1.ShowBalloonTip(1000)
                            End If
                            ' Closing directly sets the same ",1,1" state as starting an incident,
                            ' so the caller cannot tell the two apart from the state. Only
                            ' estinciden_term3, "Fin" or "Inicio", shows which one happened.
                            num_menu_term_3 = "0,0,2,1,1"
                        End If
                    Else
                        ' A new incident row gets estado Iniciada, today's date and the current
                        ' time as hora_inicio. hora_final is not written here and is filled in by
                        ' a later finish.
                        Dim CMD2 As New MySqlCommand
                        CMD2.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        CMD2.Parameters.AddWithValue("@codusuario", CStr(x))
                        ' If(value, "") sends an empty string instead of Nothing for a missing
                        ' user name or incident code.
                        CMD2.Parameters.AddWithValue("@usuario", If(nom_usu_term3, ""))
                        CMD2.Parameters.AddWithValue("@fecha", f)
                        CMD2.Parameters.AddWithValue("@hora_inicio", CStr(h1))
                        CMD2.Parameters.AddWithValue("@incidencia", If(inci_term3, ""))
                        CMD2.CommandType = CommandType.Text
                        CMD2.Connection = dbCon
                        CMD2.ExecuteNonQuery()
                        estinciden_term3 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                        If Not My.Settings.no_globos = "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        num_menu_term_3 = "0,0,2,1,1"
                    End If

                End If
            ' This branch runs after the prompt set by the manual incident branch or by the
            ' sign-in branch. It does not query again: it finishes the row whose id
            ' idi_ult_inci_term3 got in that earlier call, so that field must still hold it.
            ' ShowWelcome3 is then called with the user name.
            Case "0,0,2,1"
                Dim CMD2 As New MySqlCommand
                CMD2.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                CMD2.Parameters.AddWithValue("@hora_final", CStr(h1))
                ' idi_ult_inci_term3 is a form field, so the id survives from the earlier call to
                ' this one.
                CMD2.Parameters.AddWithValue("@id", idi_ult_inci_term3)
                CMD2.CommandType = CommandType.Text
                CMD2.Connection = dbCon
                CMD2.ExecuteNonQuery()
                estinciden_term3 = "Fin"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                If Not My.Settings.no_globos = "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_3 = "0,0,2,1,1"
                ShowWelcome3(nom_usu_term3)
            ' The automatic incident is written as one finished row, so no later call is needed to
            ' close it.
            Case "0,0b,2"
                ' Registro de incidencia automatica
                If (True) Then
                    ' Ha marcado incidencia automatica
                    tiemp_inci_term3 = sacar_tiempo_inci_temp(inci_term3)
                    dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                    ' The end time is now plus the minutes from sacar_tiempo_inci_temp, converted
                    ' with CDbl, so a non-numeric result throws. A value of 15 gives an end 15
                    ' minutes ahead. hfin keeps today's date; hora_final gets only its time, as
                    ' hora_inicio.
                    Dim hfin As Date = Now.AddMinutes(CDbl(tiemp_inci_term3))
                    Dim CMD2 As New MySqlCommand
                    ' Start is the current time and end is the computed time, both as time text,
                    ' and the row is already Finalizada. The code is stored with an "A" in front,
                    ' so automatic incident 7 is kept as "A7", while a manual incident 7 stays
                    ' "7".
                    CMD2.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                    CMD2.Parameters.AddWithValue("@codusuario", CStr(x))
                    CMD2.Parameters.AddWithValue("@usuario", If(nom_usu_term3, ""))
                    CMD2.Parameters.AddWithValue("@fecha", f)
                    CMD2.Parameters.AddWithValue("@hora_inicio", CStr(h1))
                    CMD2.Parameters.AddWithValue("@hora_final", CStr(CDate(hfin.TimeOfDay.ToString)))
                    CMD2.Parameters.AddWithValue("@incidencia", "A" & inci_term3)
                    CMD2.CommandType = CommandType.Text
                    CMD2.Connection = dbCon
                    CMD2.ExecuteNonQuery()
                    CMD2 = New MySqlCommand
                    ' A second row goes to List_inc_temp with the end time as full date and time
                    ' text from CStr(hfin), and with the user name, not the user code, in N_emple.
                    ' Example: 15 minutes from 23:50 gives an hora on the next day, while the
                    ' incidencias row keeps today's fecha and 00:05 as hora_final.
                    CMD2.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                    CMD2.Parameters.AddWithValue("@n_inci", If(inci_term3, ""))
                    CMD2.Parameters.AddWithValue("@n_emple", If(nom_usu_term3, ""))
                    CMD2.Parameters.AddWithValue("@hora", CStr(hfin))
                    CMD2.CommandType = CommandType.Text
                    CMD2.Connection = dbCon
                    CMD2.ExecuteNonQuery()
                    ' The stored state names the minutes used, such as "Incidencia Automatica 15
                    ' min" for a value of 15.
                    estinciden_term3 = "Incidencia Automatica " & tiemp_inci_term3 & " min"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term3 & " Estado " & estinciden_term3 & " " & nom_usu_term3 & " a las " & Now.ToString
                    If Not My.Settings.no_globos = "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' This branch leaves the state at "0,0b,2,1,1", which differs from the
                    ' "0,0,2,1,1" left by the manual incident branches.
                    num_menu_term_3 = "0,0b,2,1,1"
                End If
            ' The door access check stores no row. It only decides whether tipo3 becomes
            ' "Fichaje", and the two accepted state values run the same checks.
            Case "0,1,2", "0,1,2,2,si"
                ' The state is set to "0,1,2,no" first, so it reaches "0,1,2,si" only if one of
                ' the two slot tests further down matches the current time.
                num_menu_term_3 = "0,1,2,no"
                ' From here on, each refusal sets b3enprocesoa to False and b3enprocesoa3 back to
                ' True before returning. Only the grant path returns with b3enprocesoa3 still
                ' False.
                b3enprocesoa3 = False
                ' puerta3 selects one of 15 zones. A zone whose siaccz value is 1 copies its haccz
                ' timetable code into acchorario3, which both schedule modes use below. Any other
                ' siaccz value refuses at once. A puerta3 outside "1" to "15" matches no Case, and
                ' acchorario3 keeps its value from an earlier call.
                Select Case puerta3
                    Case "1"
                        If (siaccz1 = 1) Then
                            acchorario3 = haccz1
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "2"
                        If (siaccz2 = 1) Then
                            acchorario3 = haccz2
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "3"
                        If (siaccz3 = 1) Then
                            acchorario3 = haccz3
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "4"
                        If (siaccz4 = 1) Then
                            acchorario3 = haccz4
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "5"
                        If (siaccz5 = 1) Then
                            acchorario3 = haccz5
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "6"
                        If (siaccz6 = 1) Then
                            acchorario3 = haccz6
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "7"
                        If (siaccz7 = 1) Then
                            acchorario3 = haccz7
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "8"
                        If (siaccz8 = 1) Then
                            acchorario3 = haccz8
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "9"
                        If (siaccz9 = 1) Then
                            acchorario3 = haccz9
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "10"
                        If (siaccz10 = 1) Then
                            acchorario3 = haccz10
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "11"
                        If (siaccz11 = 1) Then
                            acchorario3 = haccz11
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "12"
                        If (siaccz12 = 1) Then
                            acchorario3 = haccz12
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "13"
                        If (siaccz13 = 1) Then
                            acchorario3 = haccz13
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "14"
                        If (siaccz14 = 1) Then
                            acchorario3 = haccz14
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "15"
                        If (siaccz15 = 1) Then
                            acchorario3 = haccz15
                        Else
                            b3enprocesoa = False
                            b3enprocesoa3 = True
                            Exit Sub
                        End If
                End Select
                Dim np As Integer

                ' np comes from buscar_numero_pases_dia with x and f and is checked against
                ' max_acc_dia_3. A limit of zero or less turns the check off. Otherwise Int drops
                ' any fraction of the limit. With a limit of 3, a user whose np is already 3 is
                ' refused.
                np = buscar_numero_pases_dia(x, f, "")

                If Not max_acc_dia_3 <= 0 Then
                    If (np >= Int(max_acc_dia_3)) Then
                        ' No lo dejamos fichar
                        b3enprocesoa = False
                        b3enprocesoa3 = True
                        Exit Sub
                    End If
                Else
                End If
                Dim npmes As Integer
                ' The monthly check works the same way with buscar_numero_pases_mes and
                ' max_acc_mes_3, so both limits must be passed. A limit of 2 refuses once npmes
                ' reaches 2.
                npmes = buscar_numero_pases_mes(x)

                If Not max_acc_mes_3 <= 0 Then
                    If (npmes >= Int(max_acc_mes_3)) Then
                        ' No lo dejamos fichar
                        b3enprocesoa = False
                        b3enprocesoa3 = True
                        Exit Sub
                    End If
                Else
                End If
                ' vamos a ver que horario le corresponde

                Dim diadiv As String = Now.DayOfWeek

                ' Este es el dia de la semana pero no del mes hay que obtenerlo a travez de la semana
                ' Vamos a ver si hay calendario activo
                Dim se1 As String
                ' diadiv holds Now.DayOfWeek converted to text, which VB gives as its number, so
                ' Monday is "1", Saturday "6" and Sunday "0". In the timetable mode Case 0 and
                ' Case 7 read the same columns, and on this path a Sunday only reaches Case 0.
                Dim se2 As String
                Dim ss1 As String
                Dim ss2 As String
                Dim labor As String
                ' The day's two slots, se1 to ss1 and se2 to ss2, and the working-day flag labor
                ' come from the calendar tables when the Usar_calendario setting is on. Otherwise
                ' they come from the weekly row in horarios. If no row matches, they stay unset.
                If (My.Settings.Usar_calendario = True) Then
                    ' Entra al modo calendario

                    Dim mes_num As String
                    Dim diam As String
                    ' mes_num holds the month number as text, so the Case strings "1" to "12" match
                    ' it. Month is always 1 to 12, so Case Else is never taken.
                    mes_num = Now.Month
                    diam = Now.Day

                    ' determinar el mes del fichaje
                    Dim mesf As String

                    Select Case mes_num
                        Case "1"
                            mesf = "ENERO"
                        Case "2"
                            mesf = "FEBRERO"
                        Case "3"
                            mesf = "MARZO"
                        Case "4"
                            mesf = "ABRIL"
                        Case "5"
                            mesf = "MAYO"
                        Case "6"
                            mesf = "JUNIO"
                        Case "7"
                            mesf = "JULIO"
                        Case "8"
                            mesf = "AGOSTO"
                        Case "9"
                            mesf = "SEPTIEMBRE"
                        Case "10"
                            mesf = "OCTUBRE"
                        Case "11"
                            mesf = "NOVIEMBRE"
                        Case "12"
                            mesf = "DICIEMBRE"
                        Case Else

                    End Select

                    ' The month name, such as "MARZO" for month 3, is the MES value that the
                    ' CALENDARIO row is filtered on, together with the zone's timetable code.
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim selcm2 As New MySqlCommand
                    selcm2.Connection = dbCon
                    ' Only rows for this timetable code and this month are read, so day cells from
                    ' other months cannot match.
                    selcm2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                    selcm2.Parameters.AddWithValue("@codigo", acchorario3)
                    selcm2.Parameters.AddWithValue("@mes", mesf)
                    selcm2.CommandType = CommandType.Text

                    Dim jor As String
                    Dim Da As IDataReader
                    Da = selcm2.ExecuteReader()
                    ' Each CALENDARIO row holds 42 day cells in six groups of seven, and each cell
                    ' has a matching code column. The ElseIf chain takes the first cell in the row
                    ' equal to today's day of the month, so on the 15th the cell holding 15 gives
                    ' its code to jor. If several rows are read, the last match wins.
                    While Da.Read()

                        ' Este es el dia de la semana pero no del mes hay que obtenerlo a travez de la semana

                        If (Da("L___1") = diam) Then
                            jor = Da("Ln___1")
                        ElseIf (Da("M___1") = diam) Then
                            jor = Da("Mn___1")
                        ElseIf (Da("X___1") = diam) Then
                            jor = Da("Xn___1")
                        ElseIf (Da("J___1") = diam) Then
                            jor = Da("Jn___1")
                        ElseIf (Da("V___1") = diam) Then
                            jor = Da("Vn___1")
                        ElseIf (Da("S___1") = diam) Then
                            jor = Da("Sn___1")
                        ElseIf (Da("D___1") = diam) Then
                            jor = Da("Dn___1")

                        ElseIf (Da("L___2") = diam) Then
                            jor = Da("Ln___2")
                        ElseIf (Da("M___2") = diam) Then
                            jor = Da("Mn___2")
                        ElseIf (Da("X___2") = diam) Then
                            jor = Da("Xn___2")
                        ElseIf (Da("J___2") = diam) Then
                            jor = Da("Jn___2")
                        ElseIf (Da("V___2") = diam) Then
                            jor = Da("Vn___2")
                        ElseIf (Da("S___2") = diam) Then
                            jor = Da("Sn___2")
                        ElseIf (Da("D___2") = diam) Then
                            jor = Da("Dn___2")


                        ElseIf (Da("L___3") = diam) Then
                            jor = Da("Ln___3")
                        ElseIf (Da("M___3") = diam) Then
                            jor = Da("Mn___3")
                        ElseIf (Da("X___3") = diam) Then
                            jor = Da("Xn___3")
                        ElseIf (Da("J___3") = diam) Then
                            jor = Da("Jn___3")
                        ElseIf (Da("V___3") = diam) Then
                            jor = Da("Vn___3")
                        ElseIf (Da("S___3") = diam) Then
                            jor = Da("Sn___3")
                        ElseIf (Da("D___3") = diam) Then
                            jor = Da("Dn___3")


                        ElseIf (Da("L___4") = diam) Then
                            jor = Da("Ln___4")
                        ElseIf (Da("M___4") = diam) Then
                            jor = Da("Mn___4")
                        ElseIf (Da("X___4") = diam) Then
                            jor = Da("Xn___4")
                        ElseIf (Da("J___4") = diam) Then
                            jor = Da("Jn___4")
                        ElseIf (Da("V___4") = diam) Then
                            jor = Da("Vn___4")
                        ElseIf (Da("S___4") = diam) Then
                            jor = Da("Sn___4")
                        ElseIf (Da("D___4") = diam) Then
                            jor = Da("Dn___4")

                        ElseIf (Da("L___5") = diam) Then
                            jor = Da("Ln___5")
                        ElseIf (Da("M___5") = diam) Then
                            jor = Da("Mn___5")
                        ElseIf (Da("X___5") = diam) Then
                            jor = Da("Xn___5")
                        ElseIf (Da("J___5") = diam) Then
                            jor = Da("Jn___5")
                        ElseIf (Da("V___5") = diam) Then
                            jor = Da("Vn___5")
                        ElseIf (Da("S___5") = diam) Then
                            jor = Da("Sn___5")
                        ElseIf (Da("D___5") = diam) Then
                            jor = Da("Dn___5")

                        ElseIf (Da("L___6") = diam) Then
                            jor = Da("Ln___6")
                        ElseIf (Da("M___6") = diam) Then
                            jor = Da("Mn___6")
                        ElseIf (Da("X___6") = diam) Then
                            jor = Da("Xn___6")
                        ElseIf (Da("J___6") = diam) Then
                            jor = Da("Jn___6")
                        ElseIf (Da("V___6") = diam) Then
                            jor = Da("Vn___6")
                        ElseIf (Da("S___6") = diam) Then
                            jor = Da("Sn___6")
                        ElseIf (Da("D___6") = diam) Then
                            jor = Da("Dn___6")
                        End If
                    End While
                    Da.Close()
                    Da = Nothing
                    dbCon.Close()
                    ' Only the second character of the calendar cell code picks the time slot. A
                    ' digit stands as it is, the letters a to r become 10 to 27, and one is added
                    ' to get the TRAMO_HORARIO ID. A second character "b" gives 11 + 1 = ID 12,
                    ' and "0" gives ID 1. Any other character, upper-case letters included, makes
                    ' Int fail. With no cell for today no row is read, and access is refused.
                    jor = Trim(Mid(jor, 2, 1))

                    If (jor = "a") Then
                        jor = "10"
                    ElseIf (jor = "b") Then
                        jor = "11"
                    ElseIf (jor = "c") Then
                        jor = "12"
                    ElseIf (jor = "d") Then
                        jor = "13"
                    ElseIf (jor = "e") Then
                        jor = "14"
                    ElseIf (jor = "f") Then
                        jor = "15"
                    ElseIf (jor = "g") Then
                        jor = "16"
                    ElseIf (jor = "h") Then
                        jor = "17"
                    ElseIf (jor = "i") Then
                        jor = "18"
                    ElseIf (jor = "j") Then
                        jor = "19"
                    ElseIf (jor = "k") Then
                        jor = "20"
                    ElseIf (jor = "l") Then
                        jor = "21"
                    ElseIf (jor = "m") Then
                        jor = "22"
                    ElseIf (jor = "n") Then
                        jor = "23"
                    ElseIf (jor = "o") Then
                        jor = "24"
                    ElseIf (jor = "p") Then
                        jor = "25"
                    ElseIf (jor = "q") Then
                        jor = "26"
                    ElseIf (jor = "r") Then
                        jor = "27"
                    End If
                    If jor <> "" Then jor = Int(jor) + 1

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    ' The slot row found by the derived ID supplies he1 and hs1 for the first
                    ' slot, he2 and hs2 for the second, and lABORABLE as the working-day flag.
                    ' dbCon is closed again after the read.
                    Dim selcm4 As New MySqlCommand
                    selcm4.Connection = dbCon
                    selcm4.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                    selcm4.Parameters.AddWithValue("@id", jor)
                    selcm4.CommandType = CommandType.Text
                    Dim dc As IDataReader
                    dc = selcm4.ExecuteReader()
                    While dc.Read()
                        se1 = dc("he1")
                        ss1 = dc("hs1")

                        se2 = dc("he2")
                        ss2 = dc("hs2")
                        labor = dc("lABORABLE")
                    End While

                    dc.Close()
                    dc = Nothing
                    dbCon.Close()

                Else
                    ' Entra al modo detal horario

                    Dim c1 As New MySqlCommand
                    ' The timetable mode reads the horarios row whose id is the zone's timetable
                    ' code. It then picks the day's five columns by diadiv, which give both slots
                    ' and the working flag.
                    c1.Connection = dbCon
                    c1.CommandText = "SELECT * FROM horarios where id = @id"
                    c1.Parameters.AddWithValue("@id", acchorario3)
                    c1.CommandType = CommandType.Text


                    Dim dr As IDataReader
                    dr = c1.ExecuteReader()
                    ' If more than one row came back, the last one read would set the slots.
                    While dr.Read()

                        Select Case (diadiv)
                            Case 1
                                se1 = dr("lhe1")
                                ss1 = dr("lhs1")

                                se2 = dr("lhe2")
                                ss2 = dr("lhs2")
                                labor = dr("ll")
                            Case 2
                                se1 = dr("mhe1")
                                ss1 = dr("mhs1")

                                se2 = dr("mhe2")
                                ss2 = dr("mhs2")
                                labor = dr("ml")
                            Case 3
                                se1 = dr("xhe1")
                                ss1 = dr("xhs1")

                                se2 = dr("xhe2")
                                ss2 = dr("xhs2")
                                labor = dr("xl")
                            Case 4
                                se1 = dr("jhe1")
                                ss1 = dr("jhs1")

                                se2 = dr("jhe2")
                                ss2 = dr("jhs2")
                                labor = dr("jl")
                            Case 5
                                se1 = dr("vhe1")
                                ss1 = dr("vhs1")

                                se2 = dr("vhe2")
                                ss2 = dr("vhs2")
                                labor = dr("vl")
                            Case 6
                                se1 = dr("she1")
                                ss1 = dr("shs1")

                                se2 = dr("she2")
                                ss2 = dr("shs2")
                                labor = dr("sl")
                            Case 7
                                se1 = dr("dhe1")
                                ss1 = dr("dhs1")

                                se2 = dr("dhe2")
                                ss2 = dr("dhs2")
                                labor = dr("dl")
                            Case 0
                                se1 = dr("dhe1")
                                ss1 = dr("dhs1")

                                se2 = dr("dhe2")
                                ss2 = dr("dhs2")
                                labor = dr("dl")
                        End Select

                    End While
                    dr.Close()
                    dr = Nothing
                End If
                ' Vamos a ver si es día laborable
                If (labor = 0) Then
                    ' labor is text compared with the number 0, so "0" refuses the day. An unset
                    ' labor also converts to 0 and refuses.
                    b3enprocesoa = False
                    b3enprocesoa3 = True
                    Exit Sub
                End If
                ' accporhora3 is set after the password wait below when a slot matched and any
                ' password asked was right.
                accporhora3 = False


                ' Both tests are strict and convert the schedule text to a time. With se1 "08:00"
                ' and ss1 "14:00", a call at exactly 08:00:00 fails and one at 08:00:01 passes. A
                ' match with either slot sets the state to "0,1,2,si".
                If ((h1 > se1) And (h1 < ss1)) Then
                    ' Hay el primer horario en marcha
                    num_menu_term_3 = "0,1,2,si"
                End If
                If ((h1 > se2) And (h1 < ss2)) Then
                    ' Hay el segundo horario en marcha
                    num_menu_term_3 = "0,1,2,si"
                End If
                Dim Lx As String
                ' A password is asked when the slot matched and the zone's otp box holds "1". The
                ' prompt is written, the state becomes "0,4", and the loop pumps window messages
                ' until other code changes the state. Access then depends on the value that code
                ' sets: "0,1,2,si" grants at the check below, and any other value refuses. Zones
                ' without a password keep the slot result.
                Select Case puerta3
                    Case "1"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp1.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            ' The loop has no timeout. Events handled by DoEvents run nested
                            ' inside this call until the state leaves "0,4".
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "2"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp2.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If

                    Case "3"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp3.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "4"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp4.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "5"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp5.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "6"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp6.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "7"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp7.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "8"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp8.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "9"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp9.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "10"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp10.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "11"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp11.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "12"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp12.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "13"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp13.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "14"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp14.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                    Case "15"

                        If ((num_menu_term_3 = "0,1,2,si") And (otp15.Text = "1")) Then
                            Dim ms1 As String
                            ms1 = "Introduzca Password:"
                            Dim Lx1 As String
                            Lx1 = StringLen20(ms1)
                            LMaq = KBIOMAXctl3.WriteDisplay(Lx1 + Lx)
                            num_menu_term_3 = "0,4"
                            While (num_menu_term_3 = "0,4")
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        Else

                        End If
                End Select

                If num_menu_term_3 = "0,1,2,si" Then accporhora3 = True
                If (accporhora3 = False) Then
                    b3enprocesoa = False
                    b3enprocesoa3 = True
                    Exit Sub
                Else
                    ' On a grant tipo3 becomes "Fichaje" and the method returns with b3enprocesoa3
                    ' still False. No row is written in this branch.
                    tipo3 = "Fichaje"
                    Exit Sub
                End If
            ' For a regular sign-in, an open incident is checked first. Then DF is flipped, the
            ' day's slots are found from the user's own timetable code, lateness or earliness is
            ' measured, and one fichajes row is written.
            Case Else
                ' Vamos a ver el estado de la incidencia
                If (Not dbCon Is Nothing) Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim Dri As IDataReader
                Dim bdcmd5 As New MySqlCommand
                bdcmd5.Connection = dbCon
                bdcmd5.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                bdcmd5.Parameters.AddWithValue("@codusuario", x)
                bdcmd5.CommandType = CommandType.Text
                Try
                    Dri = bdcmd5.ExecuteReader()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
                ' estadoinc3 is preset to "Finalizada", so a user with no open incident goes on to
                ' the sign-in. If a column read fails, the fields keep whatever was set before it.
                estadoinc3 = "Finalizada"
                While Dri.Read()
                    Try
                        idi_ult_inci_term3 = Dri("id")
                        inci_act_term3 = Dri("incidencia")
                        estadoinc3 = Dri("estado")
                    Catch ex As Exception

                    End Try
                End While
                Dri.Close()
                Dri = Nothing
                dbCon.Close()
                ' With an open incident the sign-in is not recorded. The display asks to finish
                ' it, the state moves to "0,0,2,1" so the next call finishes idi_ult_inci_term3,
                ' and seg_fich3 is set to "1". Example: open incident 3 shows "Incidencia N. 3"
                ' over "Iniciada, Finalizar?".
                If estadoinc3 = "Iniciada" Then
                    Dim ms As String
                    ms = "Incidencia N. " & inci_act_term3
                    Dim Lx As String
                    Lx = StringLen20(ms)

                    Dim ms2 As String
                    ms2 = "Iniciada, Finalizar?"
                    Dim Lx2 As String
                    Lx2 = StringLen20(ms2)
                    LMaq = KBIOMAXctl3.WriteDisplay(Lx + Lx2)
                    num_menu_term_3 = "0,0,2,1"
                    ' Posibilidad de borrar incidecia
                    seg_fich3 = "1"
                    Exit Sub
                End If

                Dim Dr As IDataReader
                If (Not dbCon Is Nothing) Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim bdcmd3 As New MySqlCommand
                bdcmd3.Connection = dbCon
                ' The usuarios row for x gives the timetable code used by both schedule modes and
                ' the DF flag that decides entry or exit. If no row exists, es_fichaje stays unset
                ' and nhorariora_usu_term3 keeps its earlier value.
                bdcmd3.CommandText = "SELECT * FROM usuarios where id = @id"
                bdcmd3.Parameters.AddWithValue("@id", x)
                bdcmd3.CommandType = CommandType.Text
                Dim es_fichaje As String
                Try
                    Dr = bdcmd3.ExecuteReader()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try
                Dim valor_df As String
                While Dr.Read()
                    ' nhorariora_usu_term3 is a form field, so the value read here stays set after
                    ' the call ends.
                    nhorariora_usu_term3 = Dr("horario")


                    ' dbCon2 is opened for each row because dbCon still has the usuarios reader
                    ' open and cannot run the update meanwhile.
                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()
                    ' valor_df is read once, so after the first If writes the new value, the second If
                    ' still sees the old one and only one branch runs. "d" becomes "f" and records
                    ' a Salida; "f" becomes "d" and records an Entrada. Any other df value leaves
                    ' es_fichaje unset, which is stored as an empty ES, and keeps Estado3 from the
                    ' previous sign-in.
                    valor_df = Dr("df")
                    If valor_df = "d" Then
                        es_fichaje = "Salida"
                        Dim bdcmd334 As New MySqlCommand
                        bdcmd334.CommandText = "update usuarios set DF= 'f' Where ID = @id"
                        bdcmd334.Parameters.AddWithValue("@id", CStr(x))
                        bdcmd334.CommandType = CommandType.Text
                        bdcmd334.Connection = dbCon2
                        bdcmd334.ExecuteNonQuery()
                        Estado3 = "Salida"
                    End If

                    If (valor_df = "f") Then
                        es_fichaje = "Entrada"
                        Dim bdcmd334 As New MySqlCommand
                        bdcmd334.CommandText = "update usuarios set DF= 'd' Where ID = @id"
                        bdcmd334.Parameters.AddWithValue("@id", CStr(x))
                        bdcmd334.CommandType = CommandType.Text
                        bdcmd334.Connection = dbCon2
                        bdcmd334.ExecuteNonQuery()
                        Estado3 = "Entrada"
                    End If


                    ' dbCon2 is closed inside the loop, so each usuarios row opens and closes it
                    ' once.
                    dbCon2.Close()
                End While
                ' The reader and dbCon are closed here, so the schedule lookups below start from a
                ' closed connection and reopen it.
                Dr.Close()
                Dr = Nothing
                dbCon.Close()
                Dim diafecha As Date = Now.Date()
                ' Weekday with FirstDayOfWeek.Monday counts 1 to 7 from Monday, so Sunday is 7 and
                ' reads the d-columns. Case 0 is never reached on this path.
                Dim diadiv As String = Weekday(diafecha, FirstDayOfWeek.Monday)
                ' Este es el dia de la semana pero no del mes hay que obtenerlo a travez de la semana
                ' Vamos a ver si hay calendario activo
                Dim se1 As String
                Dim se2 As String
                Dim ss1 As String
                Dim ss2 As String
                Dim labor As String
                ' The calendar and timetable lookups repeat those of the door branch but are keyed
                ' by the user's nhorariora_usu_term3 rather than a zone code.
                If (My.Settings.Usar_calendario = True) Then
                    ' Entra al modo calendario

                    Dim mes_num As String
                    Dim diam As String
                    mes_num = Now.Month
                    diam = Now.Day

                    ' determinar el mes del fichaje
                    Dim mesf As String

                    Select Case mes_num
                        Case "1"
                            mesf = "ENERO"
                        Case "2"
                            mesf = "FEBRERO"
                        Case "3"
                            mesf = "MARZO"
                        Case "4"
                            mesf = "ABRIL"
                        Case "5"
                            mesf = "MAYO"
                        Case "6"
                            mesf = "JUNIO"
                        Case "7"
                            mesf = "JULIO"
                        Case "8"
                            mesf = "AGOSTO"
                        Case "9"
                            mesf = "SEPTIEMBRE"
                        Case "10"
                            mesf = "OCTUBRE"
                        Case "11"
                            mesf = "NOVIEMBRE"
                        Case "12"
                            mesf = "DICIEMBRE"
                        Case Else

                    End Select

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim selcm2 As New MySqlCommand
                    selcm2.Connection = dbCon
                    selcm2.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                    ' Here the calendar code is the user's own timetable code from usuarios, not
                    ' the one chosen by the door zone.
                    selcm2.Parameters.AddWithValue("@codigo", nhorariora_usu_term3)
                    selcm2.Parameters.AddWithValue("@mes", mesf)
                    selcm2.CommandType = CommandType.Text

                    Dim jor As String
                    Dim Da As IDataReader
                    Da = selcm2.ExecuteReader()
                    ' As in the door branch, within a row the first cell equal to today's day
                    ' number supplies jor, and the last matching row read wins.
                    While Da.Read()

                        ' Este es el dia de la semana pero no del mes hay que obtenerlo a travez de la semana

                        If (Da("L___1") = diam) Then
                            jor = Da("Ln___1")
                        ElseIf (Da("M___1") = diam) Then
                            jor = Da("Mn___1")
                        ElseIf (Da("X___1") = diam) Then
                            jor = Da("Xn___1")
                        ElseIf (Da("J___1") = diam) Then
                            jor = Da("Jn___1")
                        ElseIf (Da("V___1") = diam) Then
                            jor = Da("Vn___1")
                        ElseIf (Da("S___1") = diam) Then
                            jor = Da("Sn___1")
                        ElseIf (Da("D___1") = diam) Then
                            jor = Da("Dn___1")

                        ElseIf (Da("L___2") = diam) Then
                            jor = Da("Ln___2")
                        ElseIf (Da("M___2") = diam) Then
                            jor = Da("Mn___2")
                        ElseIf (Da("X___2") = diam) Then
                            jor = Da("Xn___2")
                        ElseIf (Da("J___2") = diam) Then
                            jor = Da("Jn___2")
                        ElseIf (Da("V___2") = diam) Then
                            jor = Da("Vn___2")
                        ElseIf (Da("S___2") = diam) Then
                            jor = Da("Sn___2")
                        ElseIf (Da("D___2") = diam) Then
                            jor = Da("Dn___2")


                        ElseIf (Da("L___3") = diam) Then
                            jor = Da("Ln___3")
                        ElseIf (Da("M___3") = diam) Then
                            jor = Da("Mn___3")
                        ElseIf (Da("X___3") = diam) Then
                            jor = Da("Xn___3")
                        ElseIf (Da("J___3") = diam) Then
                            jor = Da("Jn___3")
                        ElseIf (Da("V___3") = diam) Then
                            jor = Da("Vn___3")
                        ElseIf (Da("S___3") = diam) Then
                            jor = Da("Sn___3")
                        ElseIf (Da("D___3") = diam) Then
                            jor = Da("Dn___3")


                        ElseIf (Da("L___4") = diam) Then
                            jor = Da("Ln___4")
                        ElseIf (Da("M___4") = diam) Then
                            jor = Da("Mn___4")
                        ElseIf (Da("X___4") = diam) Then
                            jor = Da("Xn___4")
                        ElseIf (Da("J___4") = diam) Then
                            jor = Da("Jn___4")
                        ElseIf (Da("V___4") = diam) Then
                            jor = Da("Vn___4")
                        ElseIf (Da("S___4") = diam) Then
                            jor = Da("Sn___4")
                        ElseIf (Da("D___4") = diam) Then
                            jor = Da("Dn___4")

                        ElseIf (Da("L___5") = diam) Then
                            jor = Da("Ln___5")
                        ElseIf (Da("M___5") = diam) Then
                            jor = Da("Mn___5")
                        ElseIf (Da("X___5") = diam) Then
                            jor = Da("Xn___5")
                        ElseIf (Da("J___5") = diam) Then
                            jor = Da("Jn___5")
                        ElseIf (Da("V___5") = diam) Then
                            jor = Da("Vn___5")
                        ElseIf (Da("S___5") = diam) Then
                            jor = Da("Sn___5")
                        ElseIf (Da("D___5") = diam) Then
                            jor = Da("Dn___5")

                        ElseIf (Da("L___6") = diam) Then
                            jor = Da("Ln___6")
                        ElseIf (Da("M___6") = diam) Then
                            jor = Da("Mn___6")
                        ElseIf (Da("X___6") = diam) Then
                            jor = Da("Xn___6")
                        ElseIf (Da("J___6") = diam) Then
                            jor = Da("Jn___6")
                        ElseIf (Da("V___6") = diam) Then
                            jor = Da("Vn___6")
                        ElseIf (Da("S___6") = diam) Then
                            jor = Da("Sn___6")
                        ElseIf (Da("D___6") = diam) Then
                            jor = Da("Dn___6")
                        End If
                    End While
                    Da.Close()
                    Da = Nothing
                    dbCon.Close()
                    ' This uses the same slot-code mapping as the door branch: second character, a
                    ' to r as 10 to 27, then plus one. With no cell for today there is no slot, and
                    ' no lateness is stored.
                    jor = Trim(Mid(jor, 2, 1))

                    If (jor = "a") Then
                        jor = "10"
                    ElseIf (jor = "b") Then
                        jor = "11"
                    ElseIf (jor = "c") Then
                        jor = "12"
                    ElseIf (jor = "d") Then
                        jor = "13"
                    ElseIf (jor = "e") Then
                        jor = "14"
                    ElseIf (jor = "f") Then
                        jor = "15"
                    ElseIf (jor = "g") Then
                        jor = "16"
                    ElseIf (jor = "h") Then
                        jor = "17"
                    ElseIf (jor = "i") Then
                        jor = "18"
                    ElseIf (jor = "j") Then
                        jor = "19"
                    ElseIf (jor = "k") Then
                        jor = "20"
                    ElseIf (jor = "l") Then
                        jor = "21"
                    ElseIf (jor = "m") Then
                        jor = "22"
                    ElseIf (jor = "n") Then
                        jor = "23"
                    ElseIf (jor = "o") Then
                        jor = "24"
                    ElseIf (jor = "p") Then
                        jor = "25"
                    ElseIf (jor = "q") Then
                        jor = "26"
                    ElseIf (jor = "r") Then
                        jor = "27"
                    End If
                    If jor <> "" Then jor = Int(jor) + 1

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    ' The slot row gives the two slots used for the lateness checks below, and
                    ' dbCon is closed after the read.
                    dbCon.Open()
                    Dim selcm4 As New MySqlCommand
                    selcm4.Connection = dbCon
                    selcm4.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                    selcm4.Parameters.AddWithValue("@id", jor)
                    selcm4.CommandType = CommandType.Text
                    Dim dc As IDataReader
                    dc = selcm4.ExecuteReader()
                    While dc.Read()
                        se1 = dc("he1")
                        ss1 = dc("hs1")

                        se2 = dc("he2")
                        ss2 = dc("hs2")
                        labor = dc("lABORABLE")
                    End While

                    dc.Close()
                    dc = Nothing
                    dbCon.Close()

                Else
                    ' Entra al modo detal horario

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim c1 As New MySqlCommand
                    c1.Connection = dbCon
                    c1.CommandText = "SELECT * FROM horarios where id = @id"
                    ' The weekly row comes from horarios by the user's timetable code. dbCon was
                    ' reopened first because it was closed after the usuarios read.
                    c1.Parameters.AddWithValue("@id", nhorariora_usu_term3)

                    c1.CommandType = CommandType.Text


                    Dim drh As IDataReader
                    drh = c1.ExecuteReader()
                    While drh.Read()

                        ' This uses the Weekday numbering from above, Monday 1.
                        Select Case (diadiv)
                            Case 1
                                se1 = drh("lhe1")
                                ss1 = drh("lhs1")

                                se2 = drh("lhe2")
                                ss2 = drh("lhs2")
                                labor = drh("ll")
                            Case 2
                                se1 = drh("mhe1")
                                ss1 = drh("mhs1")

                                se2 = drh("mhe2")
                                ss2 = drh("mhs2")
                                labor = drh("ml")
                            Case 3
                                se1 = drh("xhe1")
                                ss1 = drh("xhs1")

                                se2 = drh("xhe2")
                                ss2 = drh("xhs2")
                                labor = drh("xl")
                            Case 4
                                se1 = drh("jhe1")
                                ss1 = drh("jhs1")

                                se2 = drh("jhe2")
                                ss2 = drh("jhs2")
                                labor = drh("jl")
                            Case 5
                                se1 = drh("vhe1")
                                ss1 = drh("vhs1")

                                se2 = drh("vhe2")
                                ss2 = drh("vhs2")
                                labor = drh("vl")
                            Case 6
                                se1 = drh("she1")
                                ss1 = drh("shs1")

                                se2 = drh("she2")
                                ss2 = drh("shs2")
                                labor = drh("sl")
                            Case 7
                                se1 = drh("dhe1")
                                ss1 = drh("dhs1")

                                se2 = drh("dhe2")
                                ss2 = drh("dhs2")
                                labor = drh("dl")
                            Case 0
                                se1 = drh("dhe1")
                                ss1 = drh("dhs1")

                                se2 = drh("dhe2")
                                ss2 = drh("dhs2")
                                labor = drh("dl")
                        End Select

                    End While

                    drh.Close()
                    drh = Nothing
                    dbCon.Close()
                End If

                ' For an Entrada before ss1, arriving after se1 fills retraso and arriving at or
                ' before se1 fills anticipo. From ss1 up to ss2 the second slot is used the same
                ' way. At or after ss2 neither branch runs, or with no slot for today (the hours then
                ' stay unset), and retraso and anticipo are stored as 00:00 and the display
                ' shows the current date and time.
                retraso = CDate("00:00")
                anticipo = CDate("00:00")
                ' tiempo_fichaje_term3 defaults to the current date and time text. It is replaced
                ' by a "Llega" or "Sale" message only when the mostrar_llt_sp setting is "1".
                tiempo_fichaje_term3 = Now.ToString
                ' The selector is empty when ss1 is Nothing, so no case runs. Otherwise it is the
                ' entry or exit word set by the DF flip above.
                Select Case If(ss1 Is Nothing, "", Estado3)
                    ' Anotacion Entrada o salida
                    Case "Entrada"
                        ' In every case sTiempo gets the earlier time first. Example: with se1
                        ' 08:00 and ss1 14:00, an entry at 08:10 stores retraso = sTiempo(08:00,
                        ' 08:10) with "Llega Tarde ". An entry at 07:50 stores anticipo =
                        ' sTiempo(07:50, 08:00) with "Llega Pronto ".
                        If (h1 < ss1) Then
                            If (h1 > se1) Then
                                Dim hll As Date
                                Dim hsal As Date = se1
                                hll = sTiempo(hsal, h1)
                                retraso = hll
                                anticipo = CDate("00:00")
                                If (My.Settings.mostrar_llt_sp = "1") Then
                                    tiempo_fichaje_term3 = "Llega Tarde " & hll
                                Else
                                    tiempo_fichaje_term3 = Now.ToString
                                End If
                            Else
                                Dim hll As Date
                                Dim hsal As Date = se1
                                hll = sTiempo(h1, hsal)
                                retraso = CDate("00:00")
                                anticipo = hll
                                If (My.Settings.mostrar_llt_sp = "1") Then
                                    tiempo_fichaje_term3 = "Llega Pronto " & hll
                                Else
                                    tiempo_fichaje_term3 = Now.ToString
                                End If
                            End If
                        Else
                            ' From ss1 on, the second slot decides. With se2 16:00 and ss2 20:00,
                            ' an entry at 15:40 stores anticipo from sTiempo(15:40, 16:00), and
                            ' one at 16:15 stores retraso from sTiempo(16:00, 16:15).
                            If (h1 < ss2) Then
                                If (h1 > se2) Then
                                    Dim hll As Date
                                    Dim hsal As Date = se2
                                    hll = sTiempo(hsal, h1)
                                    retraso = hll
                                    anticipo = CDate("00:00")
                                    If (My.Settings.mostrar_llt_sp = "1") Then
                                        tiempo_fichaje_term3 = "Llega Tarde " & hll
                                    Else
                                        tiempo_fichaje_term3 = Now.ToString
                                    End If

                                Else
                                    Dim hll As Date
                                    Dim hsal As Date = se2
                                    hll = sTiempo(h1, hsal)
                                    retraso = CDate("00:00")
                                    anticipo = hll
                                    If (My.Settings.mostrar_llt_sp = "1") Then
                                        tiempo_fichaje_term3 = "Llega Pronto " & hll
                                    Else
                                        tiempo_fichaje_term3 = Now.ToString
                                    End If
                                End If
                            Else
                            End If
                        End If

                    ' For an exit, se2 splits the day: before it the first slot's end ss1 is the
                    ' reference, and after it ss2 is. Leaving early is stored in retraso and
                    ' leaving late in anticipo, so an early exit uses the field that a late entry
                    ' uses.
                    Case "Salida"
                        If (h1 < se2) Then
                            If (h1 < ss1) Then
                                Dim hll As Date
                                Dim hsal As Date = ss1
                                ' Example: with ss1 14:00, an exit at 13:50 stores retraso =
                                ' sTiempo(13:50, 14:00) and "Sale Pronto ". An exit at 14:20,
                                ' still before se2, stores anticipo = sTiempo(14:00, 14:20) and
                                ' "Sale Tarde ".
                                hll = sTiempo(h1, hsal)
                                retraso = hll
                                anticipo = CDate("00:00")
                                If (My.Settings.mostrar_llt_sp = "1") Then
                                    tiempo_fichaje_term3 = "Sale Pronto " & hll
                                Else
                                    tiempo_fichaje_term3 = Now.ToString
                                End If
                            Else
                                Dim hll As Date
                                Dim hsal As Date = ss1
                                hll = sTiempo(hsal, h1)
                                retraso = CDate("00:00")
                                anticipo = hll
                                If (My.Settings.mostrar_llt_sp = "1") Then
                                    tiempo_fichaje_term3 = "Sale Tarde " & hll
                                Else
                                    tiempo_fichaje_term3 = Now.ToString
                                End If
                            End If
                        Else
                            ' After se2 the same rule uses ss2. An exit at exactly se2 matches
                            ' neither test, so both values stay 00:00.
                            If (h1 > se2) Then
                                If (h1 < ss2) Then
                                    Dim hll As Date
                                    Dim hsal As Date = ss2
                                    hll = sTiempo(h1, hsal)
                                    retraso = hll
                                    anticipo = CDate("00:00")
                                    If (My.Settings.mostrar_llt_sp = "1") Then
                                        tiempo_fichaje_term3 = "Sale Pronto " & hll
                                    Else
                                        tiempo_fichaje_term3 = Now.ToString
                                    End If
                                Else
                                    Dim hll As Date
                                    Dim hsal As Date = ss2
                                    hll = sTiempo(hsal, h1)
                                    retraso = CDate("00:00")
                                    anticipo = hll
                                    If (My.Settings.mostrar_llt_sp = "1") Then
                                        tiempo_fichaje_term3 = "Sale Tarde " & hll
                                    Else
                                        tiempo_fichaje_term3 = Now.ToString
                                    End If
                                End If
                            Else
                            End If
                        End If

                End Select

                ' Both schedule paths above end with dbCon closed, so it is opened again for the
                ' insert.
                If (Not dbCon Is Nothing) Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim bdcmd2 As New MySqlCommand
                ' Every regular sign-in is stored with tipo 'A'. retraso and anticipo go in as
                ' text through CStr, and ES holds es_fichaje, which is empty when df was neither
                ' "d" nor "f".
                bdcmd2.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES,tipo) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es,'A')"
                ' fecha and hora use f and h1, taken at the start of the call, so the row keeps
                ' the moment of identification even when the queries before it take time.
                bdcmd2.Parameters.AddWithValue("@codusuario", CStr(x))
                bdcmd2.Parameters.AddWithValue("@usuario", If(nom_usu_term3, ""))
                bdcmd2.Parameters.AddWithValue("@fecha", f)
                bdcmd2.Parameters.AddWithValue("@hora", CStr(h1))
                bdcmd2.Parameters.AddWithValue("@retraso", CStr(retraso))
                bdcmd2.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                bdcmd2.Parameters.AddWithValue("@es", If(es_fichaje, ""))
                bdcmd2.CommandType = CommandType.Text
                bdcmd2.Connection = dbCon
                bdcmd2.ExecuteNonQuery()
                dbCon.Close()
                ' The status bar and the balloon name the entry or exit word and the user, and
                ' they show the current time rather than h1.
                ToolStripStatusLabel1.Text = "Ultimo registro " & Estado3 & " " & nom_usu_term3 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado3 & " " & nom_usu_term3 & " a las " & Now.ToString
                If Not My.Settings.no_globos = "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' The sign-in ends by clearing b3enproceso2 and b3enprocesoa2 and leaving
                ' b3enprocesoa3 True, as it was set on entry.
                b3enproceso2 = False
                b3enprocesoa2 = False
                b3enprocesoa3 = True
        End Select
    End Sub
End Class
