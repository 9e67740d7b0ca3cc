' Records what a user, identified by x, does at terminal 4, with the menu state in num_menu_term_4
' choosing the action. The actions are starting, confirming or closing an incident, logging a
' fixed-length automatic incident, writing an entry or exit clocking with its lateness or
' earliness, and deciding whether a door may open. Several cases only move the menu state on and
' rely on a later call, or on another handler, to finish the step. Form fields such as the
' incident fields, Estado4, tipo4 and the b4enproceso flags carry state between calls. Schedules
' come from a monthly CALENDARIO grid decoded to a TRAMO_HORARIO row, or from weekday columns of
' horarios.
Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' x is the user id, used as codusuario in incidencias and fichajes and as the id in usuarios.
    ''' Nothing is returned: results go to the database, the status label, the tray balloon, the
    ''' terminal display and shared form fields. On the door path a call can stay inside a DoEvents
    ''' loop until another handler changes num_menu_term_4, so the form keeps handling events, and
    ''' may run other code, while this call is still in progress.
    ''' </summary>
    Private Sub anotar_fichaje4(ByVal x As Integer) 'anotar fichajes
        ' sClave is set only when the user's df column holds "d" or "f". Otherwise it stays
        ' Nothing, and the fichajes row gets an empty ES value through the If at the insert.
        Dim sEstado, sClave, sClaveDiaIncidencia, sHora As String
        Dim sHoraActual As Date
        Dim ret As Byte
        ' b4enprocesoa3 is raised on entry. The door path lowers it at its start and raises it
        ' again on each refusal, so it stays False only after a door check that ends by setting
        ' tipo4 to Fichaje.
        b4enprocesoa3 = True
        ' While tipo4 is "Comprobando" the call ends here, having changed only the flag above: no
        ' query runs and no menu state moves.
        If tipo4 = "Comprobando" Then
        Else

            ' The day key is taken once per call and reused as fecha in every insert and as the
            ' key for the daily pass count. In a .NET custom date format the slash stands for the
            ' current culture's date separator, so the stored text follows the machine's regional
            ' settings.
            sClaveDiaIncidencia = Format(Now.Date, "yyyy/MM/dd")
            ' TimeOfDay text such as 10:15:30.1234567 is converted to a Date that carries only
            ' that time. The same value is used in every schedule comparison and every hora or
            ' hora_inicio column of this call, so all rows written by one call share one time.
            sHoraActual = Now.TimeOfDay.ToString()
            insertar_notificacion("Anotar Fichaje " & x, "0")
            ' Open on a MySqlConnection that is already open throws, so the connection is closed
            ' first whatever state an earlier step left it in. The same close-then-open pair
            ' appears before most of the later queries.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            ' The menu state, set by earlier calls of this method and by other code, picks the
            ' action. The incident cases finish by writing states ending in ",1,1". "0,0,2,1" and
            ' "0,4" are intermediate states that a later call or another handler acts on.
            Select Case num_menu_term_4

                ' Incident toggle for the code held in inci_term4. The user's open incidents are
                ' read first, and the result chooses one of three outcomes: ask to close an open
                ' incident with a different code, close the open one when it has the same code, or
                ' start a new one.
                Case "0,0,2"

                    Dim cmd As New MySqlCommand
                    cmd.Connection = dbCon
                    ' x is an Integer, so the text built into the query holds only digits. ORDER
                    ' BY id makes the loop below end on the open row with the highest id.
                    cmd.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmd.CommandType = CommandType.Text
                    Dim rdr As MySqlDataReader
                    Try
                        rdr = cmd.ExecuteReader()
                    Catch exc As Exception
                        insertar_notificacion("Error " & exc.ToString(), "0")
                        Exit Sub
                    End Try
                    ' Clearing the three fields first means that, with no open row, estadoinc4
                    ' stays empty and the insert branch runs, instead of acting on a row read by
                    ' an earlier call.
                    idi_ult_inci_term4 = ""
                    inci_act_term4 = ""
                    estadoinc4 = ""
                    ' Each row overwrites the three fields, so the values kept are those of the
                    ' last row returned, the newest open one by id. CStr of a null
                    ' column throws inside the Try, which leaves that
                    ' row's earlier fields updated and the later ones from the previous row.
                    While rdr.Read()
                        Try
                            idi_ult_inci_term4 = CStr(rdr.Item("id"))
                            inci_act_term4 = CStr(rdr.Item("incidencia"))
                            estadoinc4 = CStr(rdr.Item("estado"))
                        Catch ex As Exception
                        End Try

                    End While
                    rdr.Close()
                    rdr = Nothing

                    If estadoinc4 = "Iniciada" Then
                        ' An open incident with another code has to be closed before a new one
                        ' starts. The display asks for confirmation and the state moves to
                        ' "0,0,2,1", so the next call closes the row whose id was just kept in
                        ' idi_ult_inci_term4. The chosen code is not started by that step. With
                        ' incident 7 open and code 3 chosen, the prompt names 7.
                        If inci_act_term4 <> inci_term4 Then
                            sEstado = StringLen20("Incidencia N. " & inci_act_term4)
                            sHora = StringLen20("Iniciada, Finalizar?")
                            ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                            num_menu_term_4 = "0,0,2,1"
                        Else
                            ' The open incident has the chosen code, so choosing it again closes
                            ' that row: hora_final takes this call's time and estado becomes
                            ' Finalizada. The row is picked by the id read above, not by its code.
                            Dim cmd4 As New MySqlCommand
                            cmd4.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            ' hora_final gets the time-only text of sHoraActual, the same form
                            ' that hora_inicio got when the row was inserted.
                            cmd4.Parameters.AddWithValue("@hora_final", CStr(sHoraActual))
                            ' idi_ult_inci_term4 holds the id as text taken from the reader. The
                            ' If only turns Nothing into an empty string, the pattern used for
                            ' every text parameter in this method.
                            cmd4.Parameters.AddWithValue("@id", If(idi_ult_inci_term4, ""))
                            cmd4.CommandType = CommandType.Text
                            cmd4.Connection = dbCon
                            cmd4.ExecuteNonQuery()
                            ' estinciden_term4 is the word shown in the status label and the
                            ' balloon: Fin on close, Inicio on start, or the automatic-incident
                            ' text further down.
                            estinciden_term4 = "Fin"
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                            ' The balloon appears for one second unless the no_globos setting is
                            ' exactly "1". The status label and balloon text are updated either
                            ' way.
                            If My.Settings.no_globos <> "1" Then
                                NotifyIcon1.ShowBalloonTip(1000)
                            End If
                            num_menu_term_4 = "0,0,2,1,1"

                        End If
                    Else

                        ' No open incident was found, so a new row starts with estado Iniciada and
                        ' no hora_final. A later call with the same code finds it through the
                        ' query above and closes it.
                        Dim cmd4 As New MySqlCommand
                        cmd4.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        cmd4.Parameters.AddWithValue("@codusuario", CStr(x))
                        cmd4.Parameters.AddWithValue("@usuario", If(nom_usu_term4, ""))
                        cmd4.Parameters.AddWithValue("@fecha", sClaveDiaIncidencia)
                        cmd4.Parameters.AddWithValue("@hora_inicio", CStr(sHoraActual))
                        ' incidencia stores the plain chosen code here. Only the automatic case
                        ' adds a prefix.
                        cmd4.Parameters.AddWithValue("@incidencia", If(inci_term4, ""))
                        cmd4.CommandType = CommandType.Text
                        cmd4.Connection = dbCon
                        cmd4.ExecuteNonQuery()
                        estinciden_term4 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        num_menu_term_4 = "0,0,2,1,1"
                    End If

                ' Confirmation after the prompt from "0,0,2" or from the clocking path. No query
                ' runs here. The row to close comes from idi_ult_inci_term4, which stays in the
                ' form between calls. After the update, ShowWelcome4 is called with nom_usu_term4.
                Case "0,0,2,1"

                    Dim cmd4 As New MySqlCommand
                    cmd4.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    cmd4.Parameters.AddWithValue("@hora_final", CStr(sHoraActual))
                    cmd4.Parameters.AddWithValue("@id", If(idi_ult_inci_term4, ""))
                    cmd4.CommandType = CommandType.Text
                    cmd4.Connection = dbCon
                    cmd4.ExecuteNonQuery()

                    estinciden_term4 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    num_menu_term_4 = "0,0,2,1,1"
                    ShowWelcome4(nom_usu_term4)

                ' Automatic incident. A row is written already closed, with a finish time a fixed
                ' number of minutes ahead, and a matching row goes to List_inc_temp. No open
                ' incident is looked for or closed in this case.
                Case "0,0b,2"

                    ' sacar_tiempo_inci_temp gives the number of minutes for inci_term4. The value
                    ' feeds AddMinutes for the finish time and also appears in the status text.
                    tiemp_inci_term4 = sacar_tiempo_inci_temp(inci_term4)
                    dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                    ' finhora is a full date and time. A start at 23:50 with 30 minutes gives a
                    ' finhora of 00:20 on the next day. hora_final keeps only 00:20, while the
                    ' List_inc_temp row keeps the date as well.
                    Dim finhora As DateTime = Now.AddMinutes(tiemp_inci_term4)
                    Dim cmd4 As New MySqlCommand
                    cmd4.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                    cmd4.Parameters.AddWithValue("@codusuario", CStr(x))
                    cmd4.Parameters.AddWithValue("@usuario", If(nom_usu_term4, ""))
                    cmd4.Parameters.AddWithValue("@fecha", sClaveDiaIncidencia)
                    cmd4.Parameters.AddWithValue("@hora_inicio", CStr(sHoraActual))
                    ' finhora carries today's date; hora_final gets only its time, like
                    ' hora_inicio. With tiemp_inci_term4 = 30 and a start at 10:15, hora_final is
                    ' 10:45.
                    cmd4.Parameters.AddWithValue("@hora_final", CStr(CDate(finhora.TimeOfDay.ToString)))
                    ' The stored code gets an A prefix, so code 5 is written as A5. The
                    ' List_inc_temp row below keeps the plain code.
                    cmd4.Parameters.AddWithValue("@incidencia", "A" & inci_term4)
                    cmd4.CommandType = CommandType.Text
                    cmd4.Connection = dbCon
                    cmd4.ExecuteNonQuery()
                    ' A new MySqlCommand starts with an empty parameter list for the second
                    ' insert. N_emple is filled with the user's name, not the id, and hora gets
                    ' the full finish date and time as text.
                    cmd4 = New MySqlCommand
                    cmd4.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                    cmd4.Parameters.AddWithValue("@n_inci", If(inci_term4, ""))
                    cmd4.Parameters.AddWithValue("@n_emple", If(nom_usu_term4, ""))
                    cmd4.Parameters.AddWithValue("@hora", CStr(finhora))
                    cmd4.CommandType = CommandType.Text
                    cmd4.Connection = dbCon
                    cmd4.ExecuteNonQuery()
                    ' With 30 minutes the status and balloon read "Incidencia Automatica 30 min"
                    ' after the code and before the user name.
                    estinciden_term4 = "Incidencia Automatica " & tiemp_inci_term4 & " min"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term4 & " Estado " & estinciden_term4 & " " & nom_usu_term4 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' This case ends in its own state "0,0b,2,1,1", different from the one written
                    ' by the manual incident cases.
                    num_menu_term_4 = "0,0b,2,1,1"

                ' This state and the next go straight into the clocking code inside Case Else. Any
                ' state not listed in this Select reaches the same code by falling into Case Else.
                Case "0,2,1"

                    GoTo 555

                Case "0,2,2,2,si"

                    GoTo 555

                ' This state and the next skip the clocking code and start at the door access
                ' check further down in Case Else.
                Case "0,1,2"

                    GoTo 9923

                Case "0,1,2,2,si"

                    GoTo 9923


                ' Clocking path. An open incident blocks the clocking and sends the user to the
                ' close prompt. Otherwise the usuarios row decides between entry and exit, today's
                ' schedule is loaded, lateness or earliness is worked out, and one fichajes row is
                ' written.
                Case Else

555:                If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    Dim cmd As New MySqlCommand
                    cmd.Connection = dbCon
                    ' The same open-incident query as in the incident toggle. The check has to run
                    ' before the usuarios update below, because a blocked clocking must not flip
                    ' df.
                    cmd.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmd.CommandType = CommandType.Text
                    Dim rdr As MySqlDataReader
                    Try
                        rdr = cmd.ExecuteReader()
                    Catch exc As Exception
                        insertar_notificacion("Error " & exc.ToString(), "0")
                        Exit Sub
                    End Try
                    ' Unlike the incident case, the default is Finalizada. With no open row the
                    ' check below fails and clocking goes on, while the id and code fields keep
                    ' whatever earlier calls left in them.
                    estadoinc4 = "Finalizada"
                    While rdr.Read()
                        Try
                            idi_ult_inci_term4 = CStr(rdr.Item("id"))
                            inci_act_term4 = CStr(rdr.Item("incidencia"))
                            estadoinc4 = CStr(rdr.Item("estado"))
                        Catch ex As Exception
                        End Try

                    End While
                    rdr.Close()
                    rdr = Nothing
                    dbCon.Close()
                    ' An open incident stops the clocking before anything is written. The prompt
                    ' and the state "0,0,2,1" match the incident case, so a confirming call closes
                    ' that incident. seg_fich4 is set to "1" here as well.
                    If estadoinc4 = "Iniciada" Then
                        sEstado = StringLen20("Incidencia N. " & inci_act_term4)
                        sHora = StringLen20("Iniciada, Finalizar?")
                        ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                        num_menu_term_4 = "0,0,2,1"
                        seg_fich4 = "1"
                        Exit Sub
                    End If

                    ' The connection was closed after the incident read and is opened again for
                    ' the user query.
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    Dim dr As MySqlDataReader
                    Dim drusu As MySqlDataReader
                    Dim tramoshorarios As MySqlDataReader
                    Dim diauser As MySqlDataReader
                    Dim cmdu As New MySqlCommand
                    Dim nhorariofichaje As String
                    Dim semana As String
                    Dim fhe1_re_x, fhs1_re_x, fhe2_re_x, fhs2_re_x, flabor_re_x As String

                    cmdu.Connection = dbCon
                    ' The user row is read by id. x is an Integer, so the query text holds only
                    ' digits.
                    cmdu.CommandText = "SELECT * FROM usuarios where id = " & x
                    cmdu.CommandType = CommandType.Text
                    Try
                        drusu = cmdu.ExecuteReader()
                    Catch exc As Exception
                        insertar_notificacion("Error " & exc.ToString(), "0")
                        Exit Sub
                    End Try
                    ' The updates inside this loop use dbCon2 because dbCon still has this reader
                    ' open, and a MySqlConnection allows only one open reader at a time.
                    While drusu.Read()
                        ' nhorariora_usu_term4 is the user's schedule code. It is later used as
                        ' the CALENDARIO code or as the horarios id.
                        nhorariora_usu_term4 = CStr(drusu.Item("horario"))
                        If Not dbCon2 Is Nothing Then
                            dbCon2.Close()
                        End If
                        dbCon2.Open()
                        ' df holds the direction of the next clocking and is flipped on each one.
                        ' With df "d" this clocking is a Salida and df becomes "f", so the next
                        ' one is an Entrada, and back again. The second If tests this local copy,
                        ' which is still "d" after the first update, so only one branch runs per
                        ' row. Any other value leaves sClave Nothing and Estado4 as an earlier
                        ' call left it.
                        nhorariofichaje = CStr(drusu.Item("df"))
                        If nhorariofichaje = "d" Then
                            sClave = "Salida"
                            Dim cmdu2 As New MySqlCommand
                            ' The id is quoted as text in this update, while the SELECT above used
                            ' it bare. x is an Integer, so either way the text holds only digits.
                            cmdu2.CommandText = "update usuarios set DF= '" & "f" & "' Where ID = '" & x & "'"
                            cmdu2.CommandType = CommandType.Text
                            cmdu2.Connection = dbCon2
                            cmdu2.ExecuteNonQuery()

                            Estado4 = "Salida"
                        Else


                        End If
                        If nhorariofichaje = "f" Then
                            sClave = "Entrada"
                            Dim cmdu3 As New MySqlCommand
                            cmdu3.CommandText = "update usuarios set DF= '" & "d" & "' Where ID = '" & x & "'"
                            cmdu3.CommandType = CommandType.Text
                            cmdu3.Connection = dbCon2
                            cmdu3.ExecuteNonQuery()
                            Estado4 = "Entrada"
                        Else

                        End If
                        ' dbCon2 is closed after each row's update. The next row, if any, reopens
                        ' it through the close-then-open pair above.
                        dbCon2.Close()
                    End While
                    drusu.Close()
                    drusu = Nothing
                    dbCon.Close()
                    Dim fecha_actual As Date = Now.Date
                    ' Weekday with FirstDayOfWeek.Monday numbers days 1 to 7 from Monday. The cases
                    ' below read the l, m, x, j, v, s, d columns for 1 to 7.
                    Dim diafecha As String = Weekday(fecha_actual, FirstDayOfWeek.Monday)
                    Dim dia_calendario As String
                    ' With the calendar setting on, today's times come from the user's CALENDARIO
                    ' row for this month, decoded to a TRAMO_HORARIO row. Otherwise they come from
                    ' the weekday columns of the horarios row.
                    If My.Settings.Usar_calendario = True Then
                        Dim diames As String = Now.Month
                        Dim diadia As String = Now.Day
                        ' Now.Month as text is 1 to 12, so every month gets a name. March, 3,
                        ' gives MARZO, which is matched against the MES column.
                        Select Case diames

                            Case "1"

                                dia_calendario = "ENERO"

                            Case "2"

                                dia_calendario = "FEBRERO"

                            Case "3"

                                dia_calendario = "MARZO"

                            Case "4"

                                dia_calendario = "ABRIL"

                            Case "5"

                                dia_calendario = "MAYO"

                            Case "6"

                                dia_calendario = "JUNIO"

                            Case "7"

                                dia_calendario = "JULIO"

                            Case "8"

                                dia_calendario = "AGOSTO"

                            Case "9"

                                dia_calendario = "SEPTIEMBRE"

                            Case "10"

                                dia_calendario = "OCTUBRE"

                            Case "11"

                                dia_calendario = "NOVIEMBRE"

                            Case "12"

                                dia_calendario = "DICIEMBRE"

                        End Select

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim cmd2h As New MySqlCommand
                        cmd2h.Connection = dbCon
                        ' Both values go in as parameters. Every row returned for this code and
                        ' month is scanned below.
                        cmd2h.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                        cmd2h.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term4, ""))
                        cmd2h.Parameters.AddWithValue("@mes", dia_calendario)
                        cmd2h.CommandType = CommandType.Text
                        dr = cmd2h.ExecuteReader
                        ' The 42 day columns L___1 to D___6 are checked in that order. The first
                        ' one whose value equals today's day of the month supplies the code from
                        ' the column with the same letter and number plus n. On the 15th with
                        ' J___3 holding 15, semana takes Jn___3. With several rows, a later row
                        ' replaces semana only when it also matches.
                        While dr.Read
                            If dr.Item("L___1") = diadia Then
                                semana = dr.Item("Ln___1")
                            ElseIf dr.Item("M___1") = diadia Then
                                semana = dr.Item("Mn___1")
                            ElseIf dr.Item("X___1") = diadia Then
                                semana = dr.Item("Xn___1")
                            ElseIf dr.Item("J___1") = diadia Then
                                semana = dr.Item("Jn___1")
                            ElseIf dr.Item("V___1") = diadia Then
                                semana = dr.Item("Vn___1")
                            ElseIf dr.Item("S___1") = diadia Then
                                semana = dr.Item("Sn___1")
                            ElseIf dr.Item("D___1") = diadia Then
                                semana = dr.Item("Dn___1")
                            ElseIf dr.Item("L___2") = diadia Then
                                semana = dr.Item("Ln___2")
                            ElseIf dr.Item("M___2") = diadia Then
                                semana = dr.Item("Mn___2")
                            ElseIf dr.Item("X___2") = diadia Then
                                semana = dr.Item("Xn___2")
                            ElseIf dr.Item("J___2") = diadia Then
                                semana = dr.Item("Jn___2")
                            ElseIf dr.Item("V___2") = diadia Then
                                semana = dr.Item("Vn___2")
                            ElseIf dr.Item("S___2") = diadia Then
                                semana = dr.Item("Sn___2")
                            ElseIf dr.Item("D___2") = diadia Then
                                semana = dr.Item("Dn___2")
                            ElseIf dr.Item("L___3") = diadia Then
                                semana = dr.Item("Ln___3")
                            ElseIf dr.Item("M___3") = diadia Then
                                semana = dr.Item("Mn___3")
                            ElseIf dr.Item("X___3") = diadia Then
                                semana = dr.Item("Xn___3")
                            ElseIf dr.Item("J___3") = diadia Then
                                semana = dr.Item("Jn___3")
                            ElseIf dr.Item("V___3") = diadia Then
                                semana = dr.Item("Vn___3")
                            ElseIf dr.Item("S___3") = diadia Then
                                semana = dr.Item("Sn___3")
                            ElseIf dr.Item("D___3") = diadia Then
                                semana = dr.Item("Dn___3")
                            ElseIf dr.Item("L___4") = diadia Then
                                semana = dr.Item("Ln___4")
                            ElseIf dr.Item("M___4") = diadia Then
                                semana = dr.Item("Mn___4")
                            ElseIf dr.Item("X___4") = diadia Then
                                semana = dr.Item("Xn___4")
                            ElseIf dr.Item("J___4") = diadia Then
                                semana = dr.Item("Jn___4")
                            ElseIf dr.Item("V___4") = diadia Then
                                semana = dr.Item("Vn___4")
                            ElseIf dr.Item("S___4") = diadia Then
                                semana = dr.Item("Sn___4")
                            ElseIf dr.Item("D___4") = diadia Then
                                semana = dr.Item("Dn___4")
                            ElseIf dr.Item("L___5") = diadia Then
                                semana = dr.Item("Ln___5")
                            ElseIf dr.Item("M___5") = diadia Then
                                semana = dr.Item("Mn___5")
                            ElseIf dr.Item("X___5") = diadia Then
                                semana = dr.Item("Xn___5")
                            ElseIf dr.Item("J___5") = diadia Then
                                semana = dr.Item("Jn___5")
                            ElseIf dr.Item("V___5") = diadia Then
                                semana = dr.Item("Vn___5")
                            ElseIf dr.Item("S___5") = diadia Then
                                semana = dr.Item("Sn___5")
                            ElseIf dr.Item("D___5") = diadia Then
                                semana = dr.Item("Dn___5")
                            ElseIf dr.Item("L___6") = diadia Then
                                semana = dr.Item("Ln___6")
                            ElseIf dr.Item("M___6") = diadia Then
                                semana = dr.Item("Mn___6")
                            ElseIf dr.Item("X___6") = diadia Then
                                semana = dr.Item("Xn___6")
                            ElseIf dr.Item("J___6") = diadia Then
                                semana = dr.Item("Jn___6")
                            ElseIf dr.Item("V___6") = diadia Then
                                semana = dr.Item("Vn___6")
                            ElseIf dr.Item("S___6") = diadia Then
                                semana = dr.Item("Sn___6")
                            ElseIf dr.Item("D___6") = diadia Then
                                semana = dr.Item("Dn___6")
                            End If

                        End While
                        dr.Close()
                        dr = Nothing
                        dbCon.Close()

                        ' Only the second character of the calendar code is used. A digit stays as
                        ' it is, and letters a to r map to 10 to 27. The result plus 1 is the
                        ' TRAMO_HORARIO ID, so a second character "4" gives ID 5 and "c" gives 12,
                        ' then ID 13. If no calendar cell matched today, semana is Nothing, Mid
                        ' returns "", and there is no slot: no lateness is stored. Any other
                        ' character makes Int below throw.
                        semana = Trim(Mid(semana, 2, 1))
                        If semana = "a" Then
                            semana = "10"
                        ElseIf semana = "b" Then
                            semana = "11"
                        ElseIf semana = "c" Then
                            semana = "12"
                        ElseIf semana = "d" Then
                            semana = "13"
                        ElseIf semana = "e" Then
                            semana = "14"
                        ElseIf semana = "f" Then
                            semana = "15"
                        ElseIf semana = "g" Then
                            semana = "16"
                        ElseIf semana = "h" Then
                            semana = "17"
                        ElseIf semana = "i" Then
                            semana = "18"
                        ElseIf semana = "j" Then
                            semana = "19"
                        ElseIf semana = "k" Then
                            semana = "20"
                        ElseIf semana = "l" Then
                            semana = "21"
                        ElseIf semana = "m" Then
                            semana = "22"
                        ElseIf semana = "n" Then
                            semana = "23"
                        ElseIf semana = "o" Then
                            semana = "24"
                        ElseIf semana = "p" Then
                            semana = "25"
                        ElseIf semana = "q" Then
                            semana = "26"
                        ElseIf semana = "r" Then
                            semana = "27"
                        End If

                        If semana <> "" Then semana = Int(semana) + 1

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim cmdc As New MySqlCommand
                        cmdc.Connection = dbCon
                        ' The ID is quoted as text. At this point semana holds only digits or is
                        ' empty, because other values already threw at the Int above.
                        cmdc.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & semana & "';"
                        cmdc.CommandType = CommandType.Text
                        tramoshorarios = cmdc.ExecuteReader
                        ' With no matching row the five fields stay Nothing. The Select below
                        ' checks fhs1_re_x for Nothing to skip the late and early cases.
                        While tramoshorarios.Read
                            fhe1_re_x = tramoshorarios.Item("he1")
                            fhs1_re_x = tramoshorarios.Item("hs1")
                            fhe2_re_x = tramoshorarios.Item("he2")
                            fhs2_re_x = tramoshorarios.Item("hs2")
                            flabor_re_x = tramoshorarios.Item("lABORABLE")
                        End While
                        tramoshorarios.Close()
                        tramoshorarios = Nothing
                        dbCon.Close()
                    Else
                        ' Without the calendar, the horarios row whose id is the user's schedule
                        ' code gives the times, one set of five columns for each weekday.
                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim cmdh2 As New MySqlCommand
                        cmdh2.Connection = dbCon
                        cmdh2.CommandText = "SELECT * FROM horarios where id = @id"
                        cmdh2.Parameters.AddWithValue("@id", If(nhorariora_usu_term4, ""))
                        cmdh2.CommandType = CommandType.Text
                        diauser = cmdh2.ExecuteReader
                        ' Only the columns for today's weekday are read. With no horarios row, the
                        ' fields stay unset and no late/early case runs below.
                        While diauser.Read
                            ' diafecha runs from 1 to 7 starting on Monday, so each case can
                            ' match. 7 reads the d columns.
                            Select Case diafecha 'diafecha es un 1 o 2 o 6

                                Case "1"

                                    fhe1_re_x = diauser.Item("lhe1")
                                    fhs1_re_x = diauser.Item("lhs1")
                                    fhe2_re_x = diauser.Item("lhe2")
                                    fhs2_re_x = diauser.Item("lhs2")
                                    flabor_re_x = diauser.Item("ll")

                                Case "2"

                                    fhe1_re_x = diauser.Item("mhe1")
                                    fhs1_re_x = diauser.Item("mhs1")
                                    fhe2_re_x = diauser.Item("mhe2")
                                    fhs2_re_x = diauser.Item("mhs2")
                                    flabor_re_x = diauser.Item("ml")

                                Case "3"

                                    fhe1_re_x = diauser.Item("xhe1")
                                    fhs1_re_x = diauser.Item("xhs1")
                                    fhe2_re_x = diauser.Item("xhe2")
                                    fhs2_re_x = diauser.Item("xhs2")
                                    flabor_re_x = diauser.Item("xl")

                                Case "4"

                                    fhe1_re_x = diauser.Item("jhe1")
                                    fhs1_re_x = diauser.Item("jhs1")
                                    fhe2_re_x = diauser.Item("jhe2")
                                    fhs2_re_x = diauser.Item("jhs2")
                                    flabor_re_x = diauser.Item("jl")

                                Case "5"

                                    fhe1_re_x = diauser.Item("vhe1")
                                    fhs1_re_x = diauser.Item("vhs1")
                                    fhe2_re_x = diauser.Item("vhe2")
                                    fhs2_re_x = diauser.Item("vhs2")
                                    flabor_re_x = diauser.Item("vl")

                                Case "6"

                                    fhe1_re_x = diauser.Item("she1")
                                    fhs1_re_x = diauser.Item("shs1")
                                    fhe2_re_x = diauser.Item("she2")
                                    fhs2_re_x = diauser.Item("shs2")
                                    flabor_re_x = diauser.Item("sl")

                                Case "7"

                                    fhe1_re_x = diauser.Item("dhe1")
                                    fhs1_re_x = diauser.Item("dhs1")
                                    fhe2_re_x = diauser.Item("dhe2")
                                    fhs2_re_x = diauser.Item("dhs2")
                                    flabor_re_x = diauser.Item("dl")

                            End Select
                        End While
                        diauser.Close()
                        diauser = Nothing
                        dbCon.Close()

                    End If
                    ' retraso and anticipo start at 00:00 and keep that value unless a late or
                    ' early branch runs. Those are the values written when there is no schedule,
                    ' when Estado4 is neither word, or when the time lies outside the tested
                    ' ranges.
                    retraso = "00:00"
                    anticipo = "00:00"
                    ' tiempo_fichaje_term4 is the text prepared for the terminal. It is the
                    ' current date and time, or a phrase such as Llega Tarde followed by the
                    ' difference when the mostrar_llt_sp setting is "1".
                    tiempo_fichaje_term4 = (Now).ToString
                    ' With no schedule fhs1_re_x is Nothing and the selector becomes "", so
                    ' neither case runs. Estado4 comes from the df toggle above, or from an
                    ' earlier call when df held neither letter.
                    Select Case If(fhs1_re_x Is Nothing, "", Estado4)

                        Case "Entrada"

                            ' Comparing this Date with schedule text converts the text to a Date
                            ' with the same empty date part, so a value like "08:30" is compared
                            ' as a time of day. Text that is not a valid time throws here, and
                            ' nothing in this method catches it. An entry before hs1 is measured
                            ' against he1, for example he1 08:00 and a clocking at 08:12 is late.
                            ' One before hs2 is measured against he2. After hs2 no branch runs, so
                            ' retraso and anticipo are inserted as 00:00 and the display shows the
                            ' current date and time.
                            If sHoraActual < fhs1_re_x Then
                                ' A clocking exactly at he1 is not greater than it, so it falls to
                                ' the early branch.
                                If sHoraActual > fhe1_re_x Then

                                    ' The schedule text converts to a DateTime with the same
                                    ' default date as sHoraActual, so the two values passed to
                                    ' sTiempo differ only in their time.
                                    Dim fecha_actual_llegada As DateTime = fhe1_re_x
                                    ' In every branch sTiempo gets the earlier time first: he1
                                    ' then the clocking for a late entry, the clocking then he1
                                    ' for an early one. The result is kept as a Date and stored in
                                    ' retraso as text.
                                    Dim diferencia As DateTime = sTiempo(fecha_actual_llegada, sHoraActual)
                                    retraso = diferencia
                                    anticipo = "00:00"
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term4 = "Llega Tarde " & diferencia
                                    Else
                                        tiempo_fichaje_term4 = (Now).ToString
                                    End If
                                Else
                                    Dim fecha_actual_llegada As DateTime = fhe1_re_x
                                    Dim diferencia As DateTime = sTiempo(sHoraActual, fecha_actual_llegada)
                                    retraso = "00:00"
                                    anticipo = diferencia
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term4 = "Llega Pronto " & diferencia
                                    Else
                                        tiempo_fichaje_term4 = (Now).ToString
                                    End If

                                End If
                            Else
                                ' Between hs1 and hs2 the entry is measured against he2 in the
                                ' same way. With he2 16:00, an entry at 15:50 fills anticipo and
                                ' one at 16:05 fills retraso.
                                If sHoraActual < fhs2_re_x Then
                                    If sHoraActual > fhe2_re_x Then
                                        Dim fecha_actual_llegada As DateTime = fhe2_re_x
                                        Dim diferencia As DateTime = sTiempo(fecha_actual_llegada, sHoraActual)
                                        retraso = diferencia
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term4 = "Llega Tarde " & diferencia
                                        Else
                                            tiempo_fichaje_term4 = (Now).ToString
                                        End If
                                    Else
                                        Dim fecha_actual_llegada As DateTime = fhe2_re_x
                                        Dim diferencia As DateTime = sTiempo(sHoraActual, fecha_actual_llegada)
                                        retraso = "00:00"
                                        anticipo = diferencia
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term4 = "Llega Pronto " & diferencia
                                        Else
                                            tiempo_fichaje_term4 = (Now).ToString
                                        End If
                                    End If
                                Else

                                End If
                            End If

                        Case "Salida"

                            ' For exits the two fields swap roles. retraso holds how much earlier
                            ' than hs1 or hs2 the person left, and anticipo holds how much later.
                            ' Before he2 the exit is measured against hs1, and after he2 against
                            ' hs2. An exit exactly at he2 matches neither branch and stores 00:00.
                            If sHoraActual < fhe2_re_x Then
                                ' Example with hs1 14:00 and he2 16:00: leaving at 13:40 takes the
                                ' Sale Pronto branch and fills retraso. Leaving at 14:20 takes
                                ' Sale Tarde and fills anticipo, with hs1 passed to sTiempo first.
                                If sHoraActual < fhs1_re_x Then
                                    Dim fecha_actual_llegada As DateTime = fhs1_re_x
                                    Dim diferencia As DateTime = sTiempo(sHoraActual, fecha_actual_llegada)
                                    retraso = diferencia
                                    anticipo = "00:00"
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term4 = "Sale Pronto " & diferencia
                                    Else
                                        tiempo_fichaje_term4 = (Now).ToString
                                    End If
                                Else
                                    Dim fecha_actual_llegada As DateTime = fhs1_re_x
                                    Dim diferencia As DateTime = sTiempo(fecha_actual_llegada, sHoraActual)
                                    retraso = "00:00"
                                    anticipo = diferencia
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term4 = "Sale Tarde " & diferencia
                                    Else
                                        tiempo_fichaje_term4 = (Now).ToString
                                    End If
                                End If
                            Else
                                ' After he2 the exit is measured against hs2. With hs2 19:00,
                                ' leaving at 18:30 fills retraso and leaving at 19:10 fills
                                ' anticipo.
                                If sHoraActual > fhe2_re_x Then
                                    If sHoraActual < fhs2_re_x Then
                                        Dim fecha_actual_llegada As DateTime = fhs2_re_x
                                        Dim diferencia As DateTime = sTiempo(sHoraActual, fecha_actual_llegada)
                                        retraso = diferencia
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term4 = "Sale Pronto " & diferencia
                                        Else
                                            tiempo_fichaje_term4 = (Now).ToString
                                        End If
                                    Else
                                        Dim fecha_actual_llegada As DateTime = fhs2_re_x
                                        Dim diferencia As DateTime = sTiempo(fecha_actual_llegada, sHoraActual)
                                        retraso = "00:00"
                                        anticipo = diferencia
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term4 = "Sale Tarde " & diferencia
                                        Else
                                            tiempo_fichaje_term4 = (Now).ToString
                                        End If
                                    End If
                                Else

                                End If
                            End If

                    End Select
                    ' The fichajes row is inserted even when no late/early branch ran. In that
                    ' case retraso and anticipo are 00:00.
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    Dim cmd4 As New MySqlCommand
                    ' Each clocking that reaches this point writes exactly one row. ES is Entrada
                    ' or Salida from the df toggle, or empty when df held neither letter.
                    cmd4.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
                    cmd4.Parameters.AddWithValue("@codusuario", CStr(x))
                    cmd4.Parameters.AddWithValue("@usuario", If(nom_usu_term4, ""))
                    cmd4.Parameters.AddWithValue("@fecha", sClaveDiaIncidencia)
                    ' hora, retraso and anticipo are time-only text, so the day of the clocking is
                    ' stored only in fecha.
                    cmd4.Parameters.AddWithValue("@hora", CStr(sHoraActual))
                    cmd4.Parameters.AddWithValue("@retraso", CStr(retraso))
                    cmd4.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                    cmd4.Parameters.AddWithValue("@es", If(sClave, ""))
                    cmd4.CommandType = CommandType.Text
                    cmd4.Connection = dbCon
                    cmd4.ExecuteNonQuery()
                    dbCon.Close()

                    ' The message uses Estado4, which comes from an earlier call when this call's
                    ' df value was neither letter.
                    ToolStripStatusLabel1.Text = "Ultimo registro " & Estado4 & " " & nom_usu_term4 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                    NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado4 & " " & nom_usu_term4 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' Clearing b4enproceso2 and b4enprocesoa2 and raising b4enprocesoa3 marks the
                    ' clocking as finished for code that reads these flags. The Exit Sub keeps
                    ' control from running on into the door access code below.
                    b4enproceso2 = False
                    b4enprocesoa2 = False
                    b4enprocesoa3 = True
                    Exit Sub
9923:
                    ' Door access. The state starts as "0,1,2,no" and becomes "0,1,2,si" only when
                    ' the door is enabled, the pass limits are not reached, the day is a working
                    ' day, the time falls inside a slot, and the password is accepted when the
                    ' door asks for one. Each refusal clears b4enprocesoa, raises b4enprocesoa3
                    ' and returns.
                    num_menu_term_4 = "0,1,2,no"
                    b4enprocesoa3 = False
                    ' puerta4 picks one of 15 doors. A siaccz value of 1 enables that door, and
                    ' the matching haccz value becomes its schedule code; a disabled door ends the
                    ' call. A puerta4 outside 1 to 15 matches no case, and acchorario4 keeps its
                    ' previous value.
                    Select Case puerta4
                        Case "1"
                            If siaccz1 = 1 Then
                                acchorario4 = haccz1
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "2"
                            If siaccz2 = 1 Then
                                acchorario4 = haccz2
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "3"
                            If siaccz3 = 1 Then
                                acchorario4 = haccz3
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "4"
                            If siaccz4 = 1 Then
                                acchorario4 = haccz4
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "5"
                            If siaccz5 = 1 Then
                                acchorario4 = haccz5
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "6"
                            If siaccz6 = 1 Then
                                acchorario4 = haccz6
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "7"
                            If siaccz7 = 1 Then
                                acchorario4 = haccz7
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "8"
                            If siaccz8 = 1 Then
                                acchorario4 = haccz8
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "9"
                            If siaccz9 = 1 Then
                                acchorario4 = haccz9
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "10"
                            If siaccz10 = 1 Then
                                acchorario4 = haccz10
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "11"
                            If siaccz11 = 1 Then
                                acchorario4 = haccz11
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "12"
                            If siaccz12 = 1 Then
                                acchorario4 = haccz12
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "13"
                            If siaccz13 = 1 Then
                                acchorario4 = haccz13
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "14"
                            If siaccz14 = 1 Then
                                acchorario4 = haccz14
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "15"
                            If siaccz15 = 1 Then
                                acchorario4 = haccz15
                            Else
                                b4enprocesoa = False
                                b4enprocesoa3 = True
                                Exit Sub
                            End If
                    End Select
                    Dim nporaccesosdia As Integer
                    ' Daily limit: a max_acc_dia_4 of 0 or less turns it off. With a limit of 3
                    ' and 3 passes already counted for today's key, the count is not below the
                    ' limit and access is refused. With 2 passes the check continues.
                    nporaccesosdia = buscar_numero_pases_dia(x, sClaveDiaIncidencia, "")
                    If max_acc_dia_4 > 0 Then
                        If nporaccesosdia >= Int(max_acc_dia_4) Then
                            b4enprocesoa = False
                            b4enprocesoa3 = True
                            Exit Sub
                        End If
                    End If
                    Dim nporaccesosmes As Integer
                    ' The monthly limit follows the same rule with max_acc_mes_4. Only x is passed
                    ' for this count.
                    nporaccesosmes = buscar_numero_pases_mes(x)
                    If max_acc_mes_4 > 0 Then
                        If nporaccesosmes >= Int(max_acc_mes_4) Then
                            b4enprocesoa = False
                            b4enprocesoa3 = True
                            Exit Sub
                        End If
                    End If
                    Dim diauser4 As MySqlDataReader
                    Dim diacalendario4 As MySqlDataReader
                    Dim diatramocalen4 As MySqlDataReader
                    Dim sahe1_en_x, sahs1_en_x, sahe2_en_x, sahs2_en_x, saflabor_en_x As String
                    Dim semana_en_x As String
                    Dim Dia4, dia_calendario4 As String

                    ' DayOfWeek converted to a String gives its number, 0 for Sunday through 6 for
                    ' Saturday, which is why Case "0" reads the d columns.
                    Dia4 = Now.DayOfWeek
                    ' Same month-name lookup as on the clocking path, here used to find the door's
                    ' calendar row.
                    If My.Settings.Usar_calendario = True Then
                        Dim diamesx As String = Now.Month
                        Dim diadiax As String = Now.Day
                        Select Case diamesx

                            Case "1"

                                dia_calendario4 = "ENERO"

                            Case "2"

                                dia_calendario4 = "FEBRERO"

                            Case "3"

                                dia_calendario4 = "MARZO"

                            Case "4"

                                dia_calendario4 = "ABRIL"

                            Case "5"

                                dia_calendario4 = "MAYO"

                            Case "6"

                                dia_calendario4 = "JUNIO"

                            Case "7"

                                dia_calendario4 = "JULIO"

                            Case "8"

                                dia_calendario4 = "AGOSTO"

                            Case "9"

                                dia_calendario4 = "SEPTIEMBRE"

                            Case "10"

                                dia_calendario4 = "OCTUBRE"

                            Case "11"

                                dia_calendario4 = "NOVIEMBRE"

                            Case "12"

                                dia_calendario4 = "DICIEMBRE"

                        End Select
                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()

                        Dim cmdc4 As New MySqlCommand
                        cmdc4.Connection = dbCon
                        cmdc4.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                        ' The calendar code here is acchorario4, the schedule of the chosen door,
                        ' not the user's own schedule code.
                        cmdc4.Parameters.AddWithValue("@codigo", If(acchorario4, ""))
                        cmdc4.Parameters.AddWithValue("@mes", dia_calendario4)
                        cmdc4.CommandType = CommandType.Text
                        diacalendario4 = cmdc4.ExecuteReader
                        ' Same search over the 42 day columns as on the clocking path. The first
                        ' match in order gives semana_en_x, and a later row replaces it only when
                        ' it also matches.
                        While diacalendario4.Read
                            If diacalendario4.Item("L___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Ln___1")
                            ElseIf diacalendario4.Item("M___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Mn___1")
                            ElseIf diacalendario4.Item("X___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Xn___1")
                            ElseIf diacalendario4.Item("J___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Jn___1")
                            ElseIf diacalendario4.Item("V___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Vn___1")
                            ElseIf diacalendario4.Item("S___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Sn___1")
                            ElseIf diacalendario4.Item("D___1") = diadiax Then
                                semana_en_x = diacalendario4.Item("Dn___1")
                            ElseIf diacalendario4.Item("L___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Ln___2")
                            ElseIf diacalendario4.Item("M___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Mn___2")
                            ElseIf diacalendario4.Item("X___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Xn___2")
                            ElseIf diacalendario4.Item("J___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Jn___2")
                            ElseIf diacalendario4.Item("V___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Vn___2")
                            ElseIf diacalendario4.Item("S___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Sn___2")
                            ElseIf diacalendario4.Item("D___2") = diadiax Then
                                semana_en_x = diacalendario4.Item("Dn___2")
                            ElseIf diacalendario4.Item("L___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Ln___3")
                            ElseIf diacalendario4.Item("M___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Mn___3")
                            ElseIf diacalendario4.Item("X___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Xn___3")
                            ElseIf diacalendario4.Item("J___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Jn___3")
                            ElseIf diacalendario4.Item("V___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Vn___3")
                            ElseIf diacalendario4.Item("S___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Sn___3")
                            ElseIf diacalendario4.Item("D___3") = diadiax Then
                                semana_en_x = diacalendario4.Item("Dn___3")
                            ElseIf diacalendario4.Item("L___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Ln___4")
                            ElseIf diacalendario4.Item("M___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Mn___4")
                            ElseIf diacalendario4.Item("X___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Xn___4")
                            ElseIf diacalendario4.Item("J___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Jn___4")
                            ElseIf diacalendario4.Item("V___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Vn___4")
                            ElseIf diacalendario4.Item("S___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Sn___4")
                            ElseIf diacalendario4.Item("D___4") = diadiax Then
                                semana_en_x = diacalendario4.Item("Dn___4")
                            ElseIf diacalendario4.Item("L___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Ln___5")
                            ElseIf diacalendario4.Item("M___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Mn___5")
                            ElseIf diacalendario4.Item("X___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Xn___5")
                            ElseIf diacalendario4.Item("J___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Jn___5")
                            ElseIf diacalendario4.Item("V___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Vn___5")
                            ElseIf diacalendario4.Item("S___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Sn___5")
                            ElseIf diacalendario4.Item("D___5") = diadiax Then
                                semana_en_x = diacalendario4.Item("Dn___5")
                            ElseIf diacalendario4.Item("L___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Ln___6")
                            ElseIf diacalendario4.Item("M___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Mn___6")
                            ElseIf diacalendario4.Item("X___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Xn___6")
                            ElseIf diacalendario4.Item("J___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Jn___6")
                            ElseIf diacalendario4.Item("V___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Vn___6")
                            ElseIf diacalendario4.Item("S___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Sn___6")
                            ElseIf diacalendario4.Item("D___6") = diadiax Then
                                semana_en_x = diacalendario4.Item("Dn___6")
                            End If

                        End While
                        diacalendario4.Close()
                        diacalendario4 = Nothing
                        dbCon.Close()
                        ' This is the same decoding as on the clocking path: the second character,
                        ' a to r as 10 to 27, then plus 1 for the TRAMO_HORARIO ID. With no cell
                        ' for today no row is read, and access is denied below.
                        semana_en_x = Trim(Mid(semana_en_x, 2, 1))
                        If semana_en_x = "a" Then
                            semana_en_x = "10"
                        ElseIf semana_en_x = "b" Then
                            semana_en_x = "11"
                        ElseIf semana_en_x = "c" Then
                            semana_en_x = "12"
                        ElseIf semana_en_x = "d" Then
                            semana_en_x = "13"
                        ElseIf semana_en_x = "e" Then
                            semana_en_x = "14"
                        ElseIf semana_en_x = "f" Then
                            semana_en_x = "15"
                        ElseIf semana_en_x = "g" Then
                            semana_en_x = "16"
                        ElseIf semana_en_x = "h" Then
                            semana_en_x = "17"
                        ElseIf semana_en_x = "i" Then
                            semana_en_x = "18"
                        ElseIf semana_en_x = "j" Then
                            semana_en_x = "19"
                        ElseIf semana_en_x = "k" Then
                            semana_en_x = "20"
                        ElseIf semana_en_x = "l" Then
                            semana_en_x = "21"
                        ElseIf semana_en_x = "m" Then
                            semana_en_x = "22"
                        ElseIf semana_en_x = "n" Then
                            semana_en_x = "23"
                        ElseIf semana_en_x = "o" Then
                            semana_en_x = "24"
                        ElseIf semana_en_x = "p" Then
                            semana_en_x = "25"
                        ElseIf semana_en_x = "q" Then
                            semana_en_x = "26"
                        ElseIf semana_en_x = "r" Then
                            semana_en_x = "27"
                        End If
                        If semana_en_x <> "" Then semana_en_x = Int(semana_en_x) + 1

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()
                        Dim cmdt4 As New MySqlCommand
                        cmdt4.Connection = dbCon
                        ' The ID is quoted as text, as on the clocking path. With no row, the five
                        ' fields stay Nothing.
                        cmdt4.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & semana_en_x & "';"
                        cmdt4.CommandType = CommandType.Text
                        diatramocalen4 = cmdt4.ExecuteReader
                        While diatramocalen4.Read
                            sahe1_en_x = diatramocalen4.Item("he1")
                            sahs1_en_x = diatramocalen4.Item("hs1")
                            sahe2_en_x = diatramocalen4.Item("he2")
                            sahs2_en_x = diatramocalen4.Item("hs2")
                            saflabor_en_x = diatramocalen4.Item("lABORABLE")
                        End While
                        diatramocalen4.Close()
                        diatramocalen4 = Nothing
                        dbCon.Close()
                    Else
                        ' Without the calendar, the horarios row for the door's schedule code
                        ' gives today's times. Monday to Saturday are 1 to 6 in Dia4, matching the
                        ' column letters l to s.
                        Dim cmdh4 As New MySqlCommand
                        cmdh4.Connection = dbCon
                        'Write the SQL Code.
                        cmdh4.CommandText = "SELECT * FROM horarios where id = @id"
                        cmdh4.Parameters.AddWithValue("@id", If(acchorario4, ""))
                        cmdh4.CommandType = CommandType.Text
                        'Excecute the SQL Code.
                        diauser4 = cmdh4.ExecuteReader
                        While diauser4.Read
                            Select Case Dia4
                                Case "1"
                                    sahe1_en_x = diauser4.Item("lhe1")
                                    sahs1_en_x = diauser4.Item("lhs1")
                                    sahe2_en_x = diauser4.Item("lhe2")
                                    sahs2_en_x = diauser4.Item("lhs2")
                                    saflabor_en_x = diauser4.Item("ll")
                                Case "2"
                                    sahe1_en_x = diauser4.Item("mhe1")
                                    sahs1_en_x = diauser4.Item("mhs1")
                                    sahe2_en_x = diauser4.Item("mhe2")
                                    sahs2_en_x = diauser4.Item("mhs2")
                                    saflabor_en_x = diauser4.Item("ml")
                                Case "3"
                                    sahe1_en_x = diauser4.Item("xhe1")
                                    sahs1_en_x = diauser4.Item("xhs1")
                                    sahe2_en_x = diauser4.Item("xhe2")
                                    sahs2_en_x = diauser4.Item("xhs2")
                                    saflabor_en_x = diauser4.Item("xl")
                                Case "4"
                                    sahe1_en_x = diauser4.Item("jhe1")
                                    sahs1_en_x = diauser4.Item("jhs1")
                                    sahe2_en_x = diauser4.Item("jhe2")
                                    sahs2_en_x = diauser4.Item("jhs2")
                                    saflabor_en_x = diauser4.Item("jl")
                                Case "5"
                                    sahe1_en_x = diauser4.Item("vhe1")
                                    sahs1_en_x = diauser4.Item("vhs1")
                                    sahe2_en_x = diauser4.Item("vhe2")
                                    sahs2_en_x = diauser4.Item("vhs2")
                                    saflabor_en_x = diauser4.Item("vl")
                                Case "6"
                                    sahe1_en_x = diauser4.Item("she1")
                                    sahs1_en_x = diauser4.Item("shs1")
                                    sahe2_en_x = diauser4.Item("she2")
                                    sahs2_en_x = diauser4.Item("shs2")
                                    saflabor_en_x = diauser4.Item("sl")
                                Case "7"
                                    sahe1_en_x = diauser4.Item("dhe1")
                                    sahs1_en_x = diauser4.Item("dhs1")
                                    sahe2_en_x = diauser4.Item("dhe2")
                                    sahs2_en_x = diauser4.Item("dhs2")
                                    saflabor_en_x = diauser4.Item("dl")
                                Case "0"
                                    sahe1_en_x = diauser4.Item("dhe1")
                                    sahs1_en_x = diauser4.Item("dhs1")
                                    sahe2_en_x = diauser4.Item("dhe2")
                                    sahs2_en_x = diauser4.Item("dhs2")
                                    saflabor_en_x = diauser4.Item("dl")
                            End Select
                        End While
                        diauser4.Close()
                        diauser4 = Nothing
                    End If
                    ' A working-day flag of 0 refuses access. The text is compared as a number, so
                    ' "0" refuses and "1" continues. A field left Nothing by a missing slot also
                    ' compares equal to 0, which is how such a day is refused.
                    If saflabor_en_x = 0 Then
                        b4enprocesoa = False
                        b4enprocesoa3 = True
                        Exit Sub
                    End If
                    ' accporhora4 is cleared before the window checks, so a grant left by an
                    ' earlier call cannot carry over.
                    accporhora4 = False

                    ' Both bounds are strict. With he1 08:00 and hs1 14:00, a pass at 08:30 sets
                    ' "0,1,2,si", while one after 14:00 fails this test and needs the second
                    ' window. Either window is enough, and the schedule text converts to a Date as
                    ' in the clocking code.
                    If sHoraActual > sahe1_en_x And sHoraActual < sahs1_en_x Then
                        num_menu_term_4 = "0,1,2,si"
                    End If
                    If sHoraActual > sahe2_en_x And sHoraActual < sahs2_en_x Then
                        num_menu_term_4 = "0,1,2,si"
                    End If
                    ' Door number again picks the otp control that says whether a password is
                    ' asked. Doors with no request, or states still at "0,1,2,no", pass through
                    ' untouched.
                    Select Case puerta4
                        Case "1"
                            ' An otp value of "1" makes the door ask for a password. sHora was
                            ' never assigned on this path, so concatenating it adds nothing to the
                            ' prompt sent to the display.
                            If num_menu_term_4 = "0,1,2,si" And otp1.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                ' The state "0,4" holds this call in the loop below.
                                ' Application.DoEvents lets the form handle other events, so
                                ' another handler has to change num_menu_term_4. "0,1,2,si"
                                ' afterwards allows access, and any other value refuses it.
                                num_menu_term_4 = "0,4"
55554:
                                ' The loop has no time limit: it ends only when num_menu_term_4
                                ' leaves "0,4".
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55554
                            Else
                            End If
                        ' Doors 2 to 15 repeat the same prompt and wait, each with its own otp
                        ' control and its own loop label.
                        Case "2"
                            If num_menu_term_4 = "0,1,2,si" And otp2.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55555:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55555
                            Else
                            End If
                        Case "3"
                            If num_menu_term_4 = "0,1,2,si" And otp3.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55556:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55556
                            Else
                            End If
                        Case "4"
                            If num_menu_term_4 = "0,1,2,si" And otp4.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55557:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55557
                            Else
                            End If
                        Case "5"
                            If num_menu_term_4 = "0,1,2,si" And otp5.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55558:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55558
                            Else
                            End If
                        Case "6"
                            If num_menu_term_4 = "0,1,2,si" And otp6.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55559:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55559
                            Else
                            End If
                        Case "7"
                            If num_menu_term_4 = "0,1,2,si" And otp7.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55560:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55560
                            Else
                            End If
                        Case "8"
                            If num_menu_term_4 = "0,1,2,si" And otp8.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55561:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55561
                            Else
                            End If
                        Case "9"
                            If num_menu_term_4 = "0,1,2,si" And otp9.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55562:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55562
                            Else
                            End If
                        Case "10"
                            If num_menu_term_4 = "0,1,2,si" And otp10.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55563:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55563
                            Else

                            End If
                        Case "11"
                            If num_menu_term_4 = "0,1,2,si" And otp11.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55564:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55564
                            Else
                            End If
                        Case "12"
                            If num_menu_term_4 = "0,1,2,si" And otp12.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55565:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55565
                            Else
                            End If
                        Case "13"
                            If num_menu_term_4 = "0,1,2,si" And otp13.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55566:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55566
                            Else
                            End If
                        Case "14"
                            If num_menu_term_4 = "0,1,2,si" And otp14.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55567:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55567
                            Else
                            End If
                        Case "15"
                            If num_menu_term_4 = "0,1,2,si" And otp15.Text = "1" Then
                                sEstado = StringLen20("Introduzca Password:")
                                ret = KBIOMAXctl4.WriteDisplay(sEstado & sHora)
                                num_menu_term_4 = "0,4"
55568:
                                Application.DoEvents()
                                If num_menu_term_4 = "0,4" Then GoTo 55568
                            Else
                            End If
                    End Select
                    ' accporhora4 was cleared above and is set here when a slot matched and any
                    ' password asked was right.
                    If num_menu_term_4 = "0,1,2,si" Then accporhora4 = True
                    ' A refusal here clears b4enprocesoa and raises b4enprocesoa3, the same exit
                    ' used by the earlier door checks.
                    If accporhora4 = False Then
                        b4enprocesoa = False
                        b4enprocesoa3 = True
                        Exit Sub
                    End If

                    ' On a granted access, tipo4 becomes "Fichaje" and b4enprocesoa3 stays False
                    ' from the start of this path.
                    tipo4 = "Fichaje"
            End Select
        End If
    End Sub

End Class
