' Handles one event for user x, choosing the work from the menu-state string num_menu_term_14:
' start or finish a row in incidencias, store an already-finished timed incidence, decide whether
' a door may open now, or, for any other state, register an Entrada or Salida in fichajes with its
' lateness. Branches hand work to later calls by writing the next state, so a prompt that leaves
' "0,0,2,1" makes the next call finish the incidence whose id sits in idi_ult_inci_term14. State
' lives in form fields and in the connections dbCon and dbCon2. Results show on the display, the
' status strip and a tray balloon, or in access flags.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "FUNCIONES FICHAJE"

    ''' <summary>
    ''' Returns no value. Each branch reports through fields such as num_menu_term_14,
    ''' estinciden_term14, Estado14, tipo14 and the pair b14enprocesoa and b14enprocesoa3. x is
    ''' matched against incidencias.codusuario and usuarios.id, and it is stored as codusuario in
    ''' the incidencias and fichajes rows inserted here. The method writes form controls and may
    ''' spin Application.DoEvents while it waits for num_menu_term_14 to change, so it has to run on
    ''' the UI thread.
    ''' </summary>
    Private Sub anotar_fichaje14(ByVal x As Integer)

        ' This reader variable is reused by the calendar, TRAMO_HORARIO and horarios reads. Each
        ' read closes it and sets it to Nothing before the next query, because a MySqlConnection
        ' accepts no new command while a reader on it is still open.
        Dim dr_datos As IDataReader

        Dim horara As String
        ' The schedule times arrive as text from TRAMO_HORARIO or horarios and are compared with
        ' the Date horaactual by implicit conversion. They stay Nothing when no schedule row is
        ' read, and the lateness Select Case checks for that through hora_salida.
        Dim hora_llegada As String
        Dim hora_salida As String
        Dim hora_llegada2 As String
        Dim hora_salida2 As String
        ' laborable holds the working-day flag of the same schedule row. A value of 0 refuses
        ' access in the door branch. The clocking branch reads it but decides nothing with it.
        Dim laborable As String
        Dim borras As Byte
        Dim linea1 As String
        ' df receives the usuarios.df flag. It flips between "d" and "f" on each clocking and
        ' decides whether the row is an Entrada or a Salida.
        Dim df As String
        ' Estado is the local value written into fichajes.ES. Estado14 is the field set alongside
        ' it and used for the lateness case and the status text.
        Dim Estado As String
        ' tarde holds the schedule boundary that the lateness is measured against, and dif_tiempo
        ' holds what sTiempo returns for that boundary and horaactual.
        Dim tarde As Date
        Dim dif_tiempo As Date

        ' These hold the counts returned by buscar_numero_pases_dia and buscar_numero_pases_mes,
        ' which the door branch compares against the per-day and per-month limits.
        Dim pases As Integer
        Dim pasesxmes As Integer


        ' The close must come before Open, because Open on a MySqlConnection that is already open
        ' throws. An earlier call may have left dbCon open, for example through the early return
        ' on tipo14 below.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        ' This is the date only, used as the fecha column and as the day for the pass count. In a
        ' .NET custom format the / stands for the current culture's date separator, so the stored
        ' text follows the machine's regional settings.
        Dim fechaactual As String = Format(Now.Date, "yyyy/MM/dd")
        ' Going through TimeOfDay.ToString drops the date, so this Date holds the current time on
        ' the default date. Schedule strings such as "08:00:00" convert onto that same default
        ' date, so comparisons work on time of day alone. CStr(horaactual) also gives only the
        ' time, not a full timestamp.
        Dim tiempo_inci As Date = (Now.TimeOfDay).ToString
        Dim horaactual As Date = tiempo_inci

        ' While tipo14 is "Comprobando" the call stops here, before any branch reads or writes a
        ' row. The door branch sets tipo14 to "Fichaje" when it grants access.
        If tipo14 = "Comprobando" Then Return

        ' This is the incidence key for inci_term14. It finishes that incidence if it is already
        ' open for this user, prompts if a different one is open, and otherwise starts it.
        If num_menu_term_14 = "0,0,2" Then
            Dim consu2 = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"


            Dim MySqlCommand3 As New MySqlCommand
            MySqlCommand3.Connection = dbCon
            MySqlCommand3.CommandText = consu2
            MySqlCommand3.Parameters.AddWithValue("@codusuario", x)
            MySqlCommand3.CommandType = CommandType.Text
            Dim dr_datos2 As IDataReader

            ' If the query fails, the error text goes to insertar_notificacion and the call
            ' returns with num_menu_term_14 unchanged.
            Try
                dr_datos2 = MySqlCommand3.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Return
            End Try

            ' These are form fields, so clearing them here matters. Without it, an open incidence
            ' seen in an earlier call, even for another user, would still read as "Iniciada".
            idi_ult_inci_term14 = ""
            inci_act_term14 = ""
            estadoinc14 = ""
            ' Only open incidences are read, ordered by id, so the state kept is that of the
            ' newest open one. With no rows all three values stay empty, and a new incidence is
            ' started.
            Do While dr_datos2.Read()

                ' If a row's columns fail to convert, the empty Catch skips that row and keeps the
                ' values from the previous row, or the cleared ones.
                Try
                    idi_ult_inci_term14 = dr_datos2("id")
                    inci_act_term14 = dr_datos2("incidencia")
                    estadoinc14 = dr_datos2("estado")

                Catch ex As Exception

                End Try
            Loop
            ' The reader is closed before the UPDATE below, which runs on the same dbCon and could
            ' not execute while the reader was still open.
            dr_datos2.Close()
            dr_datos2 = Nothing
            If estadoinc14 = "Iniciada" Then
                'no se puede fichar no se puede iniciar incidencia
                If Not inci_act_term14 = inci_term14 Then
                    linea1 = "Incidencia N. " & inci_act_term14
                    ' Each text line goes through StringLen20, and the two results are sent to the
                    ' display in one WriteDisplay call, first line then second.
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    linea1 = "Iniciada, Finalizar?"

                    men2 = StringLen20(linea1)

                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    ' On the next call, the branch for "0,0,2,1" finishes the row whose id was
                    ' kept in idi_ult_inci_term14. That is the open incidence shown on the
                    ' display, not inci_term14.
                    num_menu_term_14 = "0,0,2,1"
                Else
                    Dim MySqlCommand5 As New MySqlCommand
                    MySqlCommand5.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    ' hora_final gets only the time of day, through the same CStr of a
                    ' default-date value that fills hora_inicio.
                    MySqlCommand5.Parameters.AddWithValue("@hora_final", CStr(horaactual))
                    MySqlCommand5.Parameters.AddWithValue("@id", idi_ult_inci_term14)
                    MySqlCommand5.CommandType = CommandType.Text
                    MySqlCommand5.Connection = dbCon
                    MySqlCommand5.ExecuteNonQuery()
                    estinciden_term14 = "Fin"
                    ' The status strip and the balloon show the same text. inci_term14 is the code
                    ' entered, which on this path equals the incidence just finished.
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
                    ' The balloon is skipped when the setting no_globos is "1".
                    ' ShowBalloonTip(1000) asks Windows to show it for 1000 milliseconds, a
                    ' timeout Windows may adjust.
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' No branch in this method tests "0,0,2,1,1", so a further call in this state
                    ' falls through to the clocking branch at the end.
                    num_menu_term_14 = "0,0,2,1,1"

                End If

                ' Both paths return here, so an open incidence never leads to a new one being
                ' inserted in the same call.
                Return
            End If

            ' This starts the incidence with estado 'Iniciada' and leaves hora_final unset until a
            ' later call finishes it. fecha and hora_inicio come from the values captured at the
            ' top of the call.
            Dim MySqlCommand4 As New MySqlCommand
            MySqlCommand4.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
            MySqlCommand4.Parameters.AddWithValue("@codusuario", CStr(x))
            MySqlCommand4.Parameters.AddWithValue("@usuario", nom_usu_term14)
            MySqlCommand4.Parameters.AddWithValue("@fecha", fechaactual)
            MySqlCommand4.Parameters.AddWithValue("@hora_inicio", CStr(horaactual))
            ' The insert is reached whenever the read above left estadoinc14 as anything other
            ' than "Iniciada".
            MySqlCommand4.Parameters.AddWithValue("@incidencia", inci_term14)
            MySqlCommand4.CommandType = CommandType.Text

            MySqlCommand4.Connection = dbCon

            MySqlCommand4.ExecuteNonQuery()

            estinciden_term14 = "Inicio"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If

            num_menu_term_14 = "0,0,2,1,1"


        ElseIf num_menu_term_14 = "0,0,2,1" Then
            ' This finishes the row whose id was stored by the last read of open incidences,
            ' either in the "0,0,2" branch or in the clocking branch when it found an open
            ' incidence. This branch reads nothing itself, so one of those calls has to run first.
            Dim MySqlCommand5 As New MySqlCommand
            MySqlCommand5.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
            MySqlCommand5.Parameters.AddWithValue("@hora_final", CStr(horaactual))
            MySqlCommand5.Parameters.AddWithValue("@id", idi_ult_inci_term14)
            MySqlCommand5.CommandType = CommandType.Text
            MySqlCommand5.Connection = dbCon
            MySqlCommand5.ExecuteNonQuery()
            estinciden_term14 = "Fin"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If
            ' This ends in the same final state as the direct finish above. ShowWelcome14 is
            ' called only on this path.
            num_menu_term_14 = "0,0,2,1,1"
            ShowWelcome14(nom_usu_term14)
        ElseIf num_menu_term_14 = "0,0b,2" Then
            ' Timed incidences are recorded already finished. hora_final is now plus the
            ' minutes returned by sacar_tiempo_inci_temp, so 15 minutes at 10:00 gives 10:15.
            ' Only its time goes into hora_final, as into hora_inicio. The code is stored
            ' with an "A" prefix, and a List_inc_temp row keeps the same end time.
            tiemp_inci_term14 = sacar_tiempo_inci_temp(inci_term14)
            dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read

            ' horafu keeps today's date, so CStr(horafu) below carries both date and time. Near
            ' midnight the minutes roll into the next day: 23:50 plus 15 minutes gives 00:05, only
            ' that 00:05 reaches hora_final, and fecha stays the current date.
            Dim horafu As Date = Now.AddMinutes(tiemp_inci_term14)
            Dim MySqlCommand4 As New MySqlCommand
            MySqlCommand4.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
            MySqlCommand4.Parameters.AddWithValue("@codusuario", CStr(x))
            MySqlCommand4.Parameters.AddWithValue("@usuario", nom_usu_term14)
            MySqlCommand4.Parameters.AddWithValue("@fecha", fechaactual)
            MySqlCommand4.Parameters.AddWithValue("@hora_inicio", CStr(horaactual))
            ' TimeOfDay.ToString followed by CDate puts the end time on the default date, so CStr
            ' returns just the time, in the same form as hora_inicio.
            MySqlCommand4.Parameters.AddWithValue("@hora_final", CStr(CDate(horafu.TimeOfDay.ToString)))
            MySqlCommand4.Parameters.AddWithValue("@incidencia", "A" & inci_term14)
            MySqlCommand4.CommandType = CommandType.Text
            MySqlCommand4.Connection = dbCon
            MySqlCommand4.ExecuteNonQuery()

            MySqlCommand4 = New MySqlCommand
            ' Each timed incidence also gets a row in List_inc_temp. That row stores the plain
            ' code without the "A" prefix, and the user's name rather than the id.
            MySqlCommand4.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@N_inci,@N_emple,@hora)"
            MySqlCommand4.Parameters.AddWithValue("@N_inci", inci_term14)
            MySqlCommand4.Parameters.AddWithValue("@N_emple", nom_usu_term14)
            ' Unlike hora_final, this is CStr of a Date that carries today's date, so the text
            ' holds both date and time.
            MySqlCommand4.Parameters.AddWithValue("@hora", CStr(horafu))
            MySqlCommand4.CommandType = CommandType.Text
            MySqlCommand4.Connection = dbCon
            MySqlCommand4.ExecuteNonQuery()

            ' estinciden_term14 carries the minutes, for example "Incidencia Automatica 15 min",
            ' and is shown in the status strip and the balloon.
            estinciden_term14 = "Incidencia Automatica " & tiemp_inci_term14 & " min"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term14 & " Estado " & estinciden_term14 & " " & nom_usu_term14 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If

            ' The timed branch ends in its own state, "0,0b,2,1,1", which no branch here matches
            ' either.
            num_menu_term_14 = "0,0b,2,1,1"

        ElseIf num_menu_term_14 = "0,1,2" Or num_menu_term_14 = "0,1,2,2,si" Then
            ' This branch checks door access and is entered from both "0,1,2" and "0,1,2,2,si".
            ' The state is set to "0,1,2,no" first, so every early refusal leaves it there, and
            ' only the time window check below raises it to "0,1,2,si". The branch ends either in
            ' a refusal or with tipo14 set to "Fichaje".
            num_menu_term_14 = "0,1,2,no"

            ' puerta14 picks the door's enable flag siacczN and its schedule code hacczN. A flag
            ' other than 1 refuses at once. A puerta14 outside "1" to "15" matches nothing, so
            ' acchorario14 keeps whatever value an earlier call left.
            If puerta14 = "1" Then
                If siaccz1 = 1 Then
                    acchorario14 = haccz1
                Else
                    ' Every refusal in this branch sets b14enprocesoa to False and b14enprocesoa3
                    ' to True, then returns.
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "2" Then
                If siaccz2 = 1 Then
                    acchorario14 = haccz2
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "3" Then
                If siaccz3 = 1 Then
                    acchorario14 = haccz3
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "4" Then
                If siaccz4 = 1 Then
                    acchorario14 = haccz4
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "5" Then
                If siaccz5 = 1 Then
                    acchorario14 = haccz5
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "6" Then
                If siaccz6 = 1 Then
                    acchorario14 = haccz6
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "7" Then
                If siaccz7 = 1 Then
                    acchorario14 = haccz7
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "8" Then
                If siaccz8 = 1 Then
                    acchorario14 = haccz8
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "9" Then
                If siaccz9 = 1 Then
                    acchorario14 = haccz9
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "10" Then
                If siaccz10 = 1 Then
                    acchorario14 = haccz10
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "11" Then
                If siaccz11 = 1 Then
                    acchorario14 = haccz11
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "12" Then
                If siaccz12 = 1 Then
                    acchorario14 = haccz12
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "13" Then
                If siaccz13 = 1 Then
                    acchorario14 = haccz13
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "14" Then
                If siaccz14 = 1 Then
                    acchorario14 = haccz14
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            ElseIf puerta14 = "15" Then
                If siaccz15 = 1 Then
                    acchorario14 = haccz15
                Else
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            End If

            'num acceso
            pases = buscar_numero_pases_dia(x, fechaactual, "")
            ' A limit of 0 or less turns the check off. With max_acc_dia_14 at 3 and 3 passes
            ' already counted for x today, access is refused. With 2 passes the check continues.
            If max_acc_dia_14 > 0 Then
                If pases >= Int(max_acc_dia_14) Then
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            Else

            End If
            ' The monthly count follows the same rule against max_acc_mes_14. It is given only the
            ' user, so buscar_numero_pases_mes itself decides which period it counts.
            pasesxmes = buscar_numero_pases_mes(x)
            If max_acc_mes_14 > 0 Then
                If pasesxmes >= Int(max_acc_mes_14) Then
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If
            Else

            End If
            'fin num acceso

            Dim diasem3 As String = Weekday(Now, FirstDayOfWeek.Monday)


            ' With Usar_calendario, the day's slot comes from the CALENDARIO month grid and
            ' TRAMO_HORARIO. Otherwise it comes from the weekday columns of horarios. acchorario14
            ' serves as the calendar code in the first case and as the horarios id in the second.
            If My.Settings.Usar_calendario = True Then
                Dim mes As String = ""
                Dim mess As String = ""
                Dim dia As String = ""
                Dim diatem As String = ""

                ' Now.Month and Now.Day are stored as text without leading zeros, for example "3"
                ' and "7". The month test and the day comparisons below work on these strings.
                mes = Now.Month
                dia = Now.Day


                ' The month number becomes an upper-case name that has to equal CALENDARIO.MES
                ' exactly, so a month value of 3 searches for "MARZO".
                If mes = "1" Then
                    mess = "ENERO"
                ElseIf mes = "2" Then
                    mess = "FEBRERO"
                ElseIf mes = "3" Then
                    mess = "MARZO"
                ElseIf mes = "4" Then
                    mess = "ABRIL"
                ElseIf mes = "5" Then
                    mess = "MAYO"
                ElseIf mes = "6" Then
                    mess = "JUNIO"
                ElseIf mes = "7" Then
                    mess = "JULIO"
                ElseIf mes = "8" Then
                    mess = "AGOSTO"
                ElseIf mes = "9" Then
                    mess = "SEPTIEMBRE"
                ElseIf mes = "10" Then
                    mess = "OCTUBRE"
                ElseIf mes = "11" Then
                    mess = "NOVIEMBRE"
                ElseIf mes = "12" Then
                    mess = "DICIEMBRE"
                Else
                End If
                'aqui busco en calendario
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()

                Dim MySqlCommand6 As New MySqlCommand
                MySqlCommand6.Connection = dbCon

                ' Rows are selected by calendar code and month. Each row is a grid of six numbered
                ' week rows by seven day columns.
                MySqlCommand6.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                MySqlCommand6.Parameters.AddWithValue("@codigo", acchorario14)
                MySqlCommand6.Parameters.AddWithValue("@mes", mess)
                MySqlCommand6.CommandType = CommandType.Text
                dr_datos = MySqlCommand6.ExecuteReader

                ' The columns without n hold day numbers, and the n column with the same letter
                ' and number holds that day's code. Cells are tested in week order and the first
                ' match in a row wins; if several rows match, the last one wins. On the 14th, if
                ' X___3 holds 14, diatem becomes the value of Xn___3.
                Do While dr_datos.Read()
                    If dr_datos("L___1") = dia Then
                        diatem = dr_datos("Ln___1")
                    ElseIf dr_datos("M___1") = dia Then
                        diatem = dr_datos("Mn___1")
                    ElseIf dr_datos("X___1") = dia Then
                        diatem = dr_datos("Xn___1")
                    ElseIf dr_datos("J___1") = dia Then
                        diatem = dr_datos("Jn___1")
                    ElseIf dr_datos("V___1") = dia Then
                        diatem = dr_datos("Vn___1")
                    ElseIf dr_datos("S___1") = dia Then
                        diatem = dr_datos("Sn___1")
                    ElseIf dr_datos("D___1") = dia Then
                        diatem = dr_datos("Dn___1")
                    ElseIf dr_datos("L___2") = dia Then
                        diatem = dr_datos("Ln___2")
                    ElseIf dr_datos("M___2") = dia Then
                        diatem = dr_datos("Mn___2")
                    ElseIf dr_datos("X___2") = dia Then
                        diatem = dr_datos("Xn___2")
                    ElseIf dr_datos("J___2") = dia Then
                        diatem = dr_datos("Jn___2")
                    ElseIf dr_datos("V___2") = dia Then
                        diatem = dr_datos("Vn___2")
                    ElseIf dr_datos("S___2") = dia Then
                        diatem = dr_datos("Sn___2")
                    ElseIf dr_datos("D___2") = dia Then
                        diatem = dr_datos("Dn___2")
                    ElseIf dr_datos("L___3") = dia Then
                        diatem = dr_datos("Ln___3")
                    ElseIf dr_datos("M___3") = dia Then
                        diatem = dr_datos("Mn___3")
                    ElseIf dr_datos("X___3") = dia Then
                        diatem = dr_datos("Xn___3")
                    ElseIf dr_datos("J___3") = dia Then
                        diatem = dr_datos("Jn___3")
                    ElseIf dr_datos("V___3") = dia Then
                        diatem = dr_datos("Vn___3")
                    ElseIf dr_datos("S___3") = dia Then
                        diatem = dr_datos("Sn___3")
                    ElseIf dr_datos("D___3") = dia Then
                        diatem = dr_datos("Dn___3")
                    ElseIf dr_datos("L___4") = dia Then
                        diatem = dr_datos("Ln___4")
                    ElseIf dr_datos("M___4") = dia Then
                        diatem = dr_datos("Mn___4")
                    ElseIf dr_datos("X___4") = dia Then
                        diatem = dr_datos("Xn___4")
                    ElseIf dr_datos("J___4") = dia Then
                        diatem = dr_datos("Jn___4")
                    ElseIf dr_datos("V___4") = dia Then
                        diatem = dr_datos("Vn___4")
                    ElseIf dr_datos("S___4") = dia Then
                        diatem = dr_datos("Sn___4")
                    ElseIf dr_datos("D___4") = dia Then
                        diatem = dr_datos("Dn___4")
                    ElseIf dr_datos("L___5") = dia Then
                        diatem = dr_datos("Ln___5")
                    ElseIf dr_datos("M___5") = dia Then
                        diatem = dr_datos("Mn___5")
                    ElseIf dr_datos("X___5") = dia Then
                        diatem = dr_datos("Xn___5")
                    ElseIf dr_datos("J___5") = dia Then
                        diatem = dr_datos("Jn___5")
                    ElseIf dr_datos("V___5") = dia Then
                        diatem = dr_datos("Vn___5")
                    ElseIf dr_datos("S___5") = dia Then
                        diatem = dr_datos("Sn___5")
                    ElseIf dr_datos("D___5") = dia Then
                        diatem = dr_datos("Dn___5")
                    ElseIf dr_datos("L___6") = dia Then
                        diatem = dr_datos("Ln___6")
                    ElseIf dr_datos("M___6") = dia Then
                        diatem = dr_datos("Mn___6")
                    ElseIf dr_datos("X___6") = dia Then
                        diatem = dr_datos("Xn___6")
                    ElseIf dr_datos("J___6") = dia Then
                        diatem = dr_datos("Jn___6")
                    ElseIf dr_datos("V___6") = dia Then
                        diatem = dr_datos("Vn___6")
                    ElseIf dr_datos("S___6") = dia Then
                        diatem = dr_datos("Sn___6")
                    ElseIf dr_datos("D___6") = dia Then
                        diatem = dr_datos("Dn___6")
                    Else
                    End If
                Loop
                ' The reader and the connection are closed here, and dbCon is reopened before
                ' TRAMO_HORARIO is queried.
                dr_datos.Close()
                dr_datos = Nothing
                dbCon.Close()
                ' The second character of the calendar cell code holds the day's time slot.
                ' Digits 0 to 9 stand for themselves and letters a to r stand for 10 to 27.
                ' Adding one gives the TRAMO_HORARIO id: "c" gives 12 and id 13, "4" gives id
                ' 5. If no cell matched today, access is refused. A character outside that
                ' set makes Int throw.
                diatem = Trim(Mid(diatem, 2, 1))
                If diatem = "" Then
                    b14enprocesoa = False
                    b14enprocesoa3 = True
                    Return
                End If


                If diatem = "a" Then
                    diatem = "10"
                ElseIf diatem = "b" Then
                    diatem = "11"
                ElseIf diatem = "c" Then
                    diatem = "12"
                ElseIf diatem = "d" Then
                    diatem = "13"
                ElseIf diatem = "e" Then
                    diatem = "14"
                ElseIf diatem = "f" Then
                    diatem = "15"
                ElseIf diatem = "g" Then
                    diatem = "16"
                ElseIf diatem = "h" Then
                    diatem = "17"
                ElseIf diatem = "i" Then
                    diatem = "18"
                ElseIf diatem = "j" Then
                    diatem = "19"
                ElseIf diatem = "k" Then
                    diatem = "20"
                ElseIf diatem = "l" Then
                    diatem = "21"
                ElseIf diatem = "m" Then
                    diatem = "22"
                ElseIf diatem = "n" Then
                    diatem = "23"
                ElseIf diatem = "o" Then
                    diatem = "24"
                ElseIf diatem = "p" Then
                    diatem = "25"
                ElseIf diatem = "q" Then
                    diatem = "26"
                ElseIf diatem = "r" Then
                    diatem = "27"

                End If
                diatem = Int(diatem) + 1


                'obtengo el tramo horario del dia
                '----------------------------------------------------------------------------
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim MySqlCommand7 As New MySqlCommand

                MySqlCommand7.Connection = dbCon

                ' The decoded number selects one TRAMO_HORARIO row by ID. If several rows come
                ' back, the last one wins. If none does, the four hours and laborable stay unset.
                MySqlCommand7.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                MySqlCommand7.Parameters.AddWithValue("@id", diatem)
                MySqlCommand7.CommandType = CommandType.Text
                dr_datos = MySqlCommand7.ExecuteReader

                Do While dr_datos.Read()

                    ' he1 and hs1 bound the first slot, and he2 and hs2 the second. The window
                    ' check and the lateness rules compare horaactual with these values.
                    hora_llegada = dr_datos("he1")
                    hora_salida = dr_datos("hs1")
                    hora_llegada2 = dr_datos("he2")
                    hora_salida2 = dr_datos("hs2")
                    laborable = dr_datos("lABORABLE")

                Loop
                dr_datos.Close()
                dr_datos = Nothing
                dbCon.Close()
            Else ' no usar calendario
                'obtengo el horario del dia actual
                '----------------------------------------------------------------------------
                Dim MySqlCommand8 As New MySqlCommand

                MySqlCommand8.Connection = dbCon

                ' horarios holds one row per schedule, with five columns for each weekday; the
                ' prefix letter picks the day.
                MySqlCommand8.CommandText = "SELECT * FROM horarios where id = @id"
                MySqlCommand8.Parameters.AddWithValue("@id", acchorario14)
                MySqlCommand8.CommandType = CommandType.Text
                dr_datos = MySqlCommand8.ExecuteReader

                Do While dr_datos.Read()
                    ' diasem3 runs from 1 to 7, Monday to Sunday, so Case 6 reads the s columns
                    ' and Case 7 the d columns.
                    Select Case diasem3
                        Case 1
                            hora_llegada = dr_datos("lhe1")
                            hora_salida = dr_datos("lhs1")
                            hora_llegada2 = dr_datos("lhe2")
                            hora_salida2 = dr_datos("lhs2")
                            laborable = dr_datos("ll")
                        Case 2
                            hora_llegada = dr_datos("mhe1")
                            hora_salida = dr_datos("mhs1")
                            hora_llegada2 = dr_datos("mhe2")
                            hora_salida2 = dr_datos("mhs2")
                            laborable = dr_datos("ml")
                        Case 3
                            hora_llegada = dr_datos("xhe1")
                            hora_salida = dr_datos("xhs1")
                            hora_llegada2 = dr_datos("xhe2")
                            hora_salida2 = dr_datos("xhs2")
                            laborable = dr_datos("xl")
                        Case 4
                            hora_llegada = dr_datos("jhe1")
                            hora_salida = dr_datos("jhs1")
                            hora_llegada2 = dr_datos("jhe2")
                            hora_salida2 = dr_datos("jhs2")
                            laborable = dr_datos("jl")
                        Case 5
                            hora_llegada = dr_datos("vhe1")
                            hora_salida = dr_datos("vhs1")
                            hora_llegada2 = dr_datos("vhe2")
                            hora_salida2 = dr_datos("vhs2")
                            laborable = dr_datos("vl")
                        Case 6
                            hora_llegada = dr_datos("she1")
                            hora_salida = dr_datos("shs1")
                            hora_llegada2 = dr_datos("she2")
                            hora_salida2 = dr_datos("shs2")
                            laborable = dr_datos("sl")
                        Case 7
                            hora_llegada = dr_datos("dhe1")
                            hora_salida = dr_datos("dhs1")
                            hora_llegada2 = dr_datos("dhe2")
                            hora_salida2 = dr_datos("dhs2")
                            laborable = dr_datos("dl")
                    End Select
                Loop

                dr_datos.Close()
                dr_datos = Nothing
            End If

            ' A non-working day refuses access before the time of day is checked.
            If laborable = 0 Then
                b14enprocesoa = False
                b14enprocesoa3 = True
                Return
            End If
            'num acceso
            accporhora14 = False

            ' The window test is strict at both ends: with a slot from 08:00 to 14:00, 13:59
            ' passes but 08:00 and 14:00 do not. Either slot is enough. If neither holds, the
            ' state stays "0,1,2,no".
            If horaactual > hora_llegada And horaactual < hora_salida Then
                num_menu_term_14 = "0,1,2,si"
            End If
            If horaactual > hora_llegada2 And horaactual < hora_salida2 Then
                num_menu_term_14 = "0,1,2,si"
            End If

            ' The same door number picks the otpN control. When its text is "1", a granted time
            ' window still needs a password.
            If puerta14 = "1" Then
                If num_menu_term_14 = "0,1,2,si" And otp1.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    ' The state "0,4" holds this call in the loop below.
                    num_menu_term_14 = "0,4"
                    ' The call does not return while the state is "0,4". DoEvents keeps the form's
                    ' events running, and the loop ends only when other code changes
                    ' num_menu_term_14. Whatever value that code leaves decides the grant test
                    ' below.
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "2" Then
                If num_menu_term_14 = "0,1,2,si" And otp2.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "3" Then
                If num_menu_term_14 = "0,1,2,si" And otp3.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "4" Then
                If num_menu_term_14 = "0,1,2,si" And otp4.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "5" Then
                If num_menu_term_14 = "0,1,2,si" And otp5.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If

            ElseIf puerta14 = "6" Then

                If num_menu_term_14 = "0,1,2,si" And otp6.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If

            ElseIf puerta14 = "7" Then

                If num_menu_term_14 = "0,1,2,si" And otp7.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If

            ElseIf puerta14 = "8" Then

                If num_menu_term_14 = "0,1,2,si" And otp8.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "9" Then

                If num_menu_term_14 = "0,1,2,si" And otp9.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "10" Then

                If num_menu_term_14 = "0,1,2,si" And otp10.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "11" Then

                If num_menu_term_14 = "0,1,2,si" And otp11.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "12" Then

                If num_menu_term_14 = "0,1,2,si" And otp12.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "13" Then

                If num_menu_term_14 = "0,1,2,si" And otp13.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If

            ElseIf puerta14 = "14" Then

                If num_menu_term_14 = "0,1,2,si" And otp14.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            ElseIf puerta14 = "15" Then

                If num_menu_term_14 = "0,1,2,si" And otp15.Text = "1" Then
                    linea1 = "Introduzca Password:"
                    Dim men1 As String = StringLen20(linea1)
                    Dim men2 As String
                    borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                    num_menu_term_14 = "0,4"
                    Do While num_menu_term_14 = "0,4"
                        Application.DoEvents()
                    Loop
                Else


                End If
            End If 'fin cojer puerta
            ' Access is granted only if the state is "0,1,2,si" at this point: either no password
            ' was needed, or the password wait ended with that value. Any other value, including
            ' "0,1,2,no", refuses.
            If num_menu_term_14 = "0,1,2,si" Then accporhora14 = True
            If accporhora14 = False Then
                b14enprocesoa = False
                b14enprocesoa3 = True
                Return
            Else
                ' tipo14 = "Fichaje" is the only success signal from this branch; no row is
                ' written here.
                tipo14 = "Fichaje"
                Return
            End If
        Else
            'buscar al usuario su estado y si esta iniciada incidencia
            If Not dbCon Is Nothing Then
                ' This clocking branch is reached by every state not handled above, including the
                ' final states of the incidence branches.
                dbCon.Close()
            End If
            dbCon.Open()
            ' This repeats the open-incidence read of the "0,0,2" branch, but here it decides
            ' whether the user may clock at all.
            Dim consu2 = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
            Dim MySqlCommand3 As New MySqlCommand
            MySqlCommand3.Connection = dbCon
            MySqlCommand3.CommandText = consu2
            MySqlCommand3.Parameters.AddWithValue("@codusuario", x)
            MySqlCommand3.CommandType = CommandType.Text
            Dim dr_datos2 As IDataReader

            Try
                dr_datos2 = MySqlCommand3.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Return
            End Try
            ' The default of "Finalizada" lets a user with no open incidence go on to clock. The
            ' read overwrites it only when a row exists.
            estadoinc14 = "Finalizada"
            Do While dr_datos2.Read()
                Try
                    idi_ult_inci_term14 = dr_datos2("id")
                    inci_act_term14 = dr_datos2("incidencia")
                    estadoinc14 = dr_datos2("estado")

                Catch ex As Exception

                End Try
            Loop
            dr_datos2.Close()
            dr_datos2 = Nothing
            dbCon.Close()

            ' An open incidence blocks the clocking: the display asks to finish it, and the call
            ' returns without writing to fichajes.
            If estadoinc14 = "Iniciada" Then

                linea1 = "Incidencia N. " & inci_act_term14
                Dim men1 As String = StringLen20(linea1)
                Dim men2 As String
                linea1 = "Iniciada, Finalizar?"

                men2 = StringLen20(linea1)

                borras = KBIOMAXctl14.WriteDisplay(men1 + men2)
                ' The next call goes to the "0,0,2,1" branch, which finishes the row kept in
                ' idi_ult_inci_term14. In this method, seg_fich14 is set to "1" only on this path.
                num_menu_term_14 = "0,0,2,1"
                seg_fich14 = "1"
                Return
            End If

            'fichar al usuario
            '---------------------------------------------------------------------------------------
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            ' The user row supplies the schedule code and the df flag. With no row, horara stays
            ' Nothing and Estado is never set.
            Dim consu = "SELECT * FROM usuarios where id = @id"
            Dim MySqlCommand2 As New MySqlCommand
            MySqlCommand2.Connection = dbCon
            MySqlCommand2.CommandText = consu
            MySqlCommand2.Parameters.AddWithValue("@id", x)
            MySqlCommand2.CommandType = CommandType.Text

            Dim dr_datos3 As IDataReader
            Try
                dr_datos3 = MySqlCommand2.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Return
            End Try

            Do While dr_datos3.Read()
                ' Both variables hold the same value. nhorariora_usu_term14 becomes the calendar
                ' code in calendar mode, and horara the horarios id otherwise.
                nhorariora_usu_term14 = dr_datos3("horario")
                horara = nhorariora_usu_term14

                'realizo el pase----------------------------------------

                If Not dbCon2 Is Nothing Then
                    ' The updates go through dbCon2 because dr_datos3 is still open on dbCon, and
                    ' dbCon cannot run another command until that reader closes.
                    dbCon2.Close()
                End If
                dbCon2.Open()


                ' df flips on each clocking: "f" records Entrada and writes 'd', and "d" records
                ' Salida and writes 'f'. Both Ifs test the local df, which the updates do not
                ' change, so at most one fires. With any other value Estado stays unset, and
                ' Estado14 keeps its earlier value.
                df = dr_datos3("df")
                If df = "d" Then
                    Estado = "Salida"
                    Dim MySqlCommand1a = New MySqlCommand
                    MySqlCommand1a.CommandText = "update usuarios set DF= 'f' Where ID = @id"
                    MySqlCommand1a.Parameters.AddWithValue("@id", CStr(x))
                    MySqlCommand1a.CommandType = CommandType.Text
                    MySqlCommand1a.Connection = dbCon2
                    MySqlCommand1a.ExecuteNonQuery()
                    Estado14 = "Salida"
                Else
                End If

                If df = "f" Then
                    Estado = "Entrada"
                    Dim MySqlCommand1a = New MySqlCommand
                    MySqlCommand1a.CommandText = "update usuarios set DF= 'd' Where ID = @id"
                    MySqlCommand1a.Parameters.AddWithValue("@id", CStr(x))
                    MySqlCommand1a.CommandType = CommandType.Text
                    MySqlCommand1a.Connection = dbCon2
                    MySqlCommand1a.ExecuteNonQuery()
                    Estado14 = "Entrada"
                Else
                End If


                ' dbCon2 is closed after each user row and reopened at the start of the next one.
                dbCon2.Close()

            Loop

            dr_datos3.Close()
            dr_datos3 = Nothing
            dbCon.Close()

            Dim fechatem As Date = Now.Date
            ' Day numbering here starts on Monday.
            ' Case 1 reads the l-prefixed columns.
            Dim diasem3 As String = Weekday(fechatem, FirstDayOfWeek.Monday)

            ' The source is chosen as in the door branch, but keyed by the user's own schedule
            ' code instead of a door's.
            If My.Settings.Usar_calendario = True Then
                Dim mes As String = ""
                Dim mess As String = ""
                Dim dia As String = ""
                Dim diatem As String = ""

                mes = Now.Month
                dia = Now.Day


                If mes = "1" Then
                    mess = "ENERO"
                ElseIf mes = "2" Then
                    mess = "FEBRERO"
                ElseIf mes = "3" Then
                    mess = "MARZO"
                ElseIf mes = "4" Then
                    mess = "ABRIL"
                ElseIf mes = "5" Then
                    mess = "MAYO"
                ElseIf mes = "6" Then
                    mess = "JUNIO"
                ElseIf mes = "7" Then
                    mess = "JULIO"
                ElseIf mes = "8" Then
                    mess = "AGOSTO"
                ElseIf mes = "9" Then
                    mess = "SEPTIEMBRE"
                ElseIf mes = "10" Then
                    mess = "OCTUBRE"
                ElseIf mes = "11" Then
                    mess = "NOVIEMBRE"
                ElseIf mes = "12" Then
                    mess = "DICIEMBRE"
                Else
                End If
                'aqui busco en calendario
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()

                Dim MySqlCommand6 As New MySqlCommand
                MySqlCommand6.Connection = dbCon

                MySqlCommand6.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                ' The calendar code here is the user's horario, not acchorario14.
                MySqlCommand6.Parameters.AddWithValue("@codigo", nhorariora_usu_term14)
                MySqlCommand6.Parameters.AddWithValue("@mes", mess)
                MySqlCommand6.CommandType = CommandType.Text
                dr_datos = MySqlCommand6.ExecuteReader

                Do While dr_datos.Read()
                    If dr_datos("L___1") = dia Then
                        diatem = dr_datos("Ln___1")
                    ElseIf dr_datos("M___1") = dia Then
                        diatem = dr_datos("Mn___1")
                    ElseIf dr_datos("X___1") = dia Then
                        diatem = dr_datos("Xn___1")
                    ElseIf dr_datos("J___1") = dia Then
                        diatem = dr_datos("Jn___1")
                    ElseIf dr_datos("V___1") = dia Then
                        diatem = dr_datos("Vn___1")
                    ElseIf dr_datos("S___1") = dia Then
                        diatem = dr_datos("Sn___1")
                    ElseIf dr_datos("D___1") = dia Then
                        diatem = dr_datos("Dn___1")
                    ElseIf dr_datos("L___2") = dia Then
                        diatem = dr_datos("Ln___2")
                    ElseIf dr_datos("M___2") = dia Then
                        diatem = dr_datos("Mn___2")
                    ElseIf dr_datos("X___2") = dia Then
                        diatem = dr_datos("Xn___2")
                    ElseIf dr_datos("J___2") = dia Then
                        diatem = dr_datos("Jn___2")
                    ElseIf dr_datos("V___2") = dia Then
                        diatem = dr_datos("Vn___2")
                    ElseIf dr_datos("S___2") = dia Then
                        diatem = dr_datos("Sn___2")
                    ElseIf dr_datos("D___2") = dia Then
                        diatem = dr_datos("Dn___2")
                    ElseIf dr_datos("L___3") = dia Then
                        diatem = dr_datos("Ln___3")
                    ElseIf dr_datos("M___3") = dia Then
                        diatem = dr_datos("Mn___3")
                    ElseIf dr_datos("X___3") = dia Then
                        diatem = dr_datos("Xn___3")
                    ElseIf dr_datos("J___3") = dia Then
                        diatem = dr_datos("Jn___3")
                    ElseIf dr_datos("V___3") = dia Then
                        diatem = dr_datos("Vn___3")
                    ElseIf dr_datos("S___3") = dia Then
                        diatem = dr_datos("Sn___3")
                    ElseIf dr_datos("D___3") = dia Then
                        diatem = dr_datos("Dn___3")
                    ElseIf dr_datos("L___4") = dia Then
                        diatem = dr_datos("Ln___4")
                    ElseIf dr_datos("M___4") = dia Then
                        diatem = dr_datos("Mn___4")
                    ElseIf dr_datos("X___4") = dia Then
                        diatem = dr_datos("Xn___4")
                    ElseIf dr_datos("J___4") = dia Then
                        diatem = dr_datos("Jn___4")
                    ElseIf dr_datos("V___4") = dia Then
                        diatem = dr_datos("Vn___4")
                    ElseIf dr_datos("S___4") = dia Then
                        diatem = dr_datos("Sn___4")
                    ElseIf dr_datos("D___4") = dia Then
                        diatem = dr_datos("Dn___4")
                    ElseIf dr_datos("L___5") = dia Then
                        diatem = dr_datos("Ln___5")
                    ElseIf dr_datos("M___5") = dia Then
                        diatem = dr_datos("Mn___5")
                    ElseIf dr_datos("X___5") = dia Then
                        diatem = dr_datos("Xn___5")
                    ElseIf dr_datos("J___5") = dia Then
                        diatem = dr_datos("Jn___5")
                    ElseIf dr_datos("V___5") = dia Then
                        diatem = dr_datos("Vn___5")
                    ElseIf dr_datos("S___5") = dia Then
                        diatem = dr_datos("Sn___5")
                    ElseIf dr_datos("D___5") = dia Then
                        diatem = dr_datos("Dn___5")
                    ElseIf dr_datos("L___6") = dia Then
                        diatem = dr_datos("Ln___6")
                    ElseIf dr_datos("M___6") = dia Then
                        diatem = dr_datos("Mn___6")
                    ElseIf dr_datos("X___6") = dia Then
                        diatem = dr_datos("Xn___6")
                    ElseIf dr_datos("J___6") = dia Then
                        diatem = dr_datos("Jn___6")
                    ElseIf dr_datos("V___6") = dia Then
                        diatem = dr_datos("Vn___6")
                    ElseIf dr_datos("S___6") = dia Then
                        diatem = dr_datos("Sn___6")
                    ElseIf dr_datos("D___6") = dia Then
                        diatem = dr_datos("Dn___6")
                    Else
                    End If
                Loop
                dr_datos.Close()
                dr_datos = Nothing
                dbCon.Close()
                ' The second character is decoded as in the door branch, but here an empty result
                ' does not stop the clocking.
                diatem = Trim(Mid(diatem, 2, 1))

                If diatem = "a" Then
                    diatem = "10"
                ElseIf diatem = "b" Then
                    diatem = "11"
                ElseIf diatem = "c" Then
                    diatem = "12"
                ElseIf diatem = "d" Then
                    diatem = "13"
                ElseIf diatem = "e" Then
                    diatem = "14"
                ElseIf diatem = "f" Then
                    diatem = "15"
                ElseIf diatem = "g" Then
                    diatem = "16"
                ElseIf diatem = "h" Then
                    diatem = "17"
                ElseIf diatem = "i" Then
                    diatem = "18"
                ElseIf diatem = "j" Then
                    diatem = "19"
                ElseIf diatem = "k" Then
                    diatem = "20"
                ElseIf diatem = "l" Then
                    diatem = "21"
                ElseIf diatem = "m" Then
                    diatem = "22"
                ElseIf diatem = "n" Then
                    diatem = "23"
                ElseIf diatem = "o" Then
                    diatem = "24"
                ElseIf diatem = "p" Then
                    diatem = "25"
                ElseIf diatem = "q" Then
                    diatem = "26"
                ElseIf diatem = "r" Then
                    diatem = "27"
                End If
                ' No cell matched today: no slot, and the clocking is stored with no lateness.
                If diatem <> "" Then diatem = Int(diatem) + 1
                '-----------------------------------------------------------------
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim MySqlCommand7 As New MySqlCommand

                MySqlCommand7.Connection = dbCon

                MySqlCommand7.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                MySqlCommand7.Parameters.AddWithValue("@id", diatem)
                MySqlCommand7.CommandType = CommandType.Text
                dr_datos = MySqlCommand7.ExecuteReader

                Do While dr_datos.Read()

                    hora_llegada = dr_datos("he1")
                    hora_salida = dr_datos("hs1")
                    hora_llegada2 = dr_datos("he2")
                    hora_salida2 = dr_datos("hs2")
                    laborable = dr_datos("lABORABLE")

                Loop
                dr_datos.Close()
                dr_datos = Nothing
                dbCon.Close()

            Else '----------------------------------------------------------------

                'obtengo el horario del dia actual
                '----------------------------------------------------------------------------
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim MySqlCommand8 As New MySqlCommand

                MySqlCommand8.Connection = dbCon

                MySqlCommand8.CommandText = "SELECT * FROM horarios where id = @id"
                ' The horarios id is the user's horario read above.
                MySqlCommand8.Parameters.AddWithValue("@id", horara)
                MySqlCommand8.CommandType = CommandType.Text
                dr_datos = MySqlCommand8.ExecuteReader

                Do While dr_datos.Read()
                    Select Case diasem3
                        Case 1
                            hora_llegada = dr_datos("lhe1")
                            hora_salida = dr_datos("lhs1")
                            hora_llegada2 = dr_datos("lhe2")
                            hora_salida2 = dr_datos("lhs2")
                            laborable = dr_datos("ll")
                        Case 2
                            hora_llegada = dr_datos("mhe1")
                            hora_salida = dr_datos("mhs1")
                            hora_llegada2 = dr_datos("mhe2")
                            hora_salida2 = dr_datos("mhs2")
                            laborable = dr_datos("ml")
                        Case 3
                            hora_llegada = dr_datos("xhe1")
                            hora_salida = dr_datos("xhs1")
                            hora_llegada2 = dr_datos("xhe2")
                            hora_salida2 = dr_datos("xhs2")
                            laborable = dr_datos("xl")
                        Case 4
                            hora_llegada = dr_datos("jhe1")
                            hora_salida = dr_datos("jhs1")
                            hora_llegada2 = dr_datos("jhe2")
                            hora_salida2 = dr_datos("jhs2")
                            laborable = dr_datos("jl")
                        Case 5
                            hora_llegada = dr_datos("vhe1")
                            hora_salida = dr_datos("vhs1")
                            hora_llegada2 = dr_datos("vhe2")
                            hora_salida2 = dr_datos("vhs2")
                            laborable = dr_datos("vl")
                        Case 6
                            hora_llegada = dr_datos("she1")
                            hora_salida = dr_datos("shs1")
                            hora_llegada2 = dr_datos("she2")
                            hora_salida2 = dr_datos("shs2")
                            laborable = dr_datos("sl")
                        Case 7
                            hora_llegada = dr_datos("dhe1")
                            hora_salida = dr_datos("dhs1")
                            hora_llegada2 = dr_datos("dhe2")
                            hora_salida2 = dr_datos("dhs2")
                            laborable = dr_datos("dl")
                    End Select
                Loop

                dr_datos.Close()
                dr_datos = Nothing
                dbCon.Close()
            End If

            ' Lateness is measured against the first slot while the time is before
            ' hora_salida, and otherwise against the second slot. sTiempo always gets the
            ' earlier time first. For example, with hora_llegada 08:00 an entry at 08:12 takes
            ' the late branch, timed from 08:00 to 08:12. When neither slot applies, or
            ' Estado14 is neither value, retraso and anticipo are both inserted as 00:00,
            ' and the display shows the current date and time.
            retraso = CDate("00:00")
            ' retraso and anticipo are form fields, so this reset keeps a previous clocking's
            ' values out of this row.
            anticipo = CDate("00:00")
            ' tiempo_fichaje_term14 starts as the current date and time. It is replaced by a
            ' lateness text only when a case below applies and mostrar_llt_sp is "1".
            tiempo_fichaje_term14 = Now.ToString
            ' With no slot found for today the hours stay unset, and no case applies.
            Select Case If(hora_salida Is Nothing, "", Estado14)
                Case "Entrada"
                    ' The first slot applies while the time is before hora_salida. At exactly
                    ' hora_llegada the inner test is false, so the clocking takes the early path,
                    ' with sTiempo given two equal times.
                    If horaactual < hora_salida Then
                        If horaactual > hora_llegada Then
                            tarde = hora_llegada
                            dif_tiempo = sTiempo(tarde, horaactual)
                            retraso = dif_tiempo
                            anticipo = CDate("00:00")
                            ' When mostrar_llt_sp is "1", the text shows the difference with a
                            ' label such as "Llega Tarde". Any other value keeps the current date
                            ' and time as the text.
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Llega Tarde " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        Else
                            tarde = hora_llegada
                            dif_tiempo = sTiempo(horaactual, tarde)
                            retraso = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Llega Pronto " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                            anticipo = dif_tiempo
                        End If
                    ElseIf horaactual < hora_salida2 Then
                        ' Between hora_salida and hora_salida2, the second slot's start
                        ' hora_llegada2 is the reference, with the same split into late and early.
                        If horaactual > hora_llegada2 Then
                            tarde = hora_llegada2
                            dif_tiempo = sTiempo(tarde, horaactual)
                            retraso = dif_tiempo
                            anticipo = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Llega Tarde " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        Else
                            tarde = hora_llegada2
                            dif_tiempo = sTiempo(horaactual, tarde)
                            retraso = CDate("00:00")
                            anticipo = dif_tiempo
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Llega Pronto " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        End If
                    Else

                    End If
                ' For Salida the reference is the end of a slot, and the fields swap roles:
                ' leaving early fills retraso and leaving late fills anticipo. With hora_salida
                ' 14:00 and hora_llegada2 16:00, leaving at 13:45 puts 13:45 to 14:00 in retraso
                ' as "Sale Pronto", and leaving at 14:20 puts 14:00 to 14:20 in anticipo as "Sale
                ' Tarde".
                Case "Salida"
                    If horaactual < hora_llegada2 Then
                        If horaactual < hora_salida Then
                            tarde = hora_salida
                            dif_tiempo = sTiempo(horaactual, tarde)
                            retraso = dif_tiempo
                            anticipo = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Sale Pronto " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        Else
                            tarde = hora_salida
                            dif_tiempo = sTiempo(tarde, horaactual)
                            retraso = CDate("00:00")
                            anticipo = dif_tiempo
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Sale Tarde " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        End If
                    ElseIf horaactual > hora_llegada2 Then
                        ' After the second slot starts, hora_salida2 is the reference. A time
                        ' exactly equal to hora_llegada2 matches neither outer test, so both
                        ' fields stay at 00:00.
                        If horaactual < hora_salida2 Then
                            tarde = hora_salida2
                            dif_tiempo = sTiempo(horaactual, tarde)
                            retraso = dif_tiempo
                            anticipo = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Sale Pronto " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        Else
                            tarde = hora_salida2
                            dif_tiempo = sTiempo(tarde, horaactual)
                            retraso = CDate("00:00")
                            anticipo = dif_tiempo
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term14 = "Sale Tarde " & dif_tiempo
                            Else
                                tiempo_fichaje_term14 = Now.ToString
                            End If
                        End If
                    Else

                    End If

                Case Else

            End Select

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            ' The insert runs on a freshly reopened dbCon, because the schedule reads above closed
            ' it.
            dbCon.Open()

            Dim MySqlCommand1 As New MySqlCommand()


            ' Each clocking writes one fichajes row. fecha and hora are the date and time of day
            ' captured at the top of the call, not the moment of the insert.
            MySqlCommand1.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@ES)"
            MySqlCommand1.Parameters.AddWithValue("@codusuario", CStr(x))
            MySqlCommand1.Parameters.AddWithValue("@usuario", nom_usu_term14)
            MySqlCommand1.Parameters.AddWithValue("@fecha", fechaactual)
            ' hora gets only the time of day, because horaactual sits on the default date.
            MySqlCommand1.Parameters.AddWithValue("@hora", CStr(horaactual))
            MySqlCommand1.Parameters.AddWithValue("@retraso", CStr(retraso))
            MySqlCommand1.Parameters.AddWithValue("@anticipo", CStr(anticipo))
            ' Estado & "" turns an unset Estado into an empty string, so the ES parameter is never
            ' Nothing.
            MySqlCommand1.Parameters.AddWithValue("@ES", Estado & "")
            MySqlCommand1.CommandType = CommandType.Text

            MySqlCommand1.Connection = dbCon
            MySqlCommand1.ExecuteNonQuery()
            dbCon.Close()

            ' The status text uses the field Estado14, which the df step above sets only when df
            ' holds "d" or "f".
            ToolStripStatusLabel1.Text = "Ultimo registro " & Estado14 & " " & nom_usu_term14 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
            NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado14 & " " & nom_usu_term14 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If

            Return
            '----------------------------------------------------

        End If

    End Sub

#End Region
End Class
