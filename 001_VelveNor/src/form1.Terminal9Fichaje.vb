' Records what happens each time the user with id x is identified at terminal 9. Depending on the
' menu state, it starts, ends or auto-logs an incident, writes an entry or exit punch with its
' lateness or earliness against the day's schedule, or checks door access. The access check weighs
' a door schedule, daily and monthly pass limits and an optional PIN. The path is chosen by
' num_menu_term_9, a menu-state string that the method both reads and advances, so successive
' calls form a dialogue with the terminal display. Rows go to MySQL through the shared connections
' dbCon and dbCon2, which are closed and reopened around most queries. Results reach the user
' through the terminal display, the status bar and a tray balloon, while access refusals are
' signalled through the b9enprocesoa and b9enprocesoa3 flags.
Imports System
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports System.Data
Imports System.Data.OleDb
Imports System.io
Imports KKCtrlDLL01
Imports KNet
Imports System.Drawing.Printing
Imports System.drawing

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    '****  20200618

    Private Sub anotar_fichaje9(ByVal x As Integer)
        '' Variables DB
        If dbCon IsNot Nothing Then
            ' The shared connection is closed first, so the Open below never meets a connection
            ' that an earlier call left open or half used.
            dbCon.Close()
        End If
        ' dbCon has to be created before this method runs; only its open state is managed here.
        ' The incident cases below run their commands on it without reopening it.
        dbCon.Open()
        '' Fecha 
        Dim fecha As String
        Dim hora As Date
        Dim sval As Byte
        ' fecha is the text form year/month/day with zero-padded month and day. The same text goes
        ' to every fecha column written below and to the daily pass count in the access path.
        fecha = Format(Now.Date, "yyyy/MM/dd")
        ' hora holds only the current time of day, because the Date is built from the TimeOfDay
        ' text. The schedule bounds it is compared with are time strings converted to Date in the
        ' same way, so every comparison below is between times within one day.
        hora = Now.TimeOfDay.ToString
        ' In the Comprobando state nothing is read, written or moved to another menu state.
        If tipo9 = "Comprobando" Then
            Exit Sub
        End If


        '========
        '=====   SISTEMA INCIDENCIAS
        '========

        Select Case num_menu_term_9

            ' First step of a manual incident. The user's open incidents are looked up, and the
            ' code then asks to close a different open one, closes the same one at once, or starts
            ' a new one. The state set at the end tells the next call which of these happened.
            Case "0,0,2"
                Dim mycon3 As New MySqlCommand
                mycon3.Connection = dbCon
                ' x is an Integer and is concatenated as digits. Rows come back in ascending id
                ' order, which is what makes the loop below keep the newest open incident.
                mycon3.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                mycon3.CommandType = CommandType.Text
                Dim lector43 As IDataReader
                Try
                    lector43 = mycon3.ExecuteReader()
                Catch ex As Exception
                    ' A failed query is reported through insertar_notificacion with the full
                    ' exception text, and the call ends with the menu state unchanged, so the same
                    ' step runs again on the next call.
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' The fields are cleared first so that, when no open row exists, estadoinc9 stays
                ' empty and the insert branch is taken instead of acting on values left by an
                ' earlier call.
                idi_ult_inci_term9 = ""
                inci_act_term9 = ""
                estadoinc9 = ""

                ' Each row overwrites the three fields, so the values left are those of the last
                ' row returned, the newest open one by id. A NULL column throws on CStr, and the
                ' empty Catch skips the rest of that row.
                Do While lector43.Read()
                    Try

                        idi_ult_inci_term9 = CStr(lector43("id"))
                        inci_act_term9 = CStr(lector43("incidencia"))
                        estadoinc9 = CStr(lector43("estado"))
                    Catch ex As Exception
                    End Try

                Loop

                lector43.Close()
                lector43 = Nothing

                ' Example: incident 5 is open and the user picked 5, so it is closed now. Incident
                ' 5 is open and the user picked 7, so the two-line question is shown and the
                ' method waits in state 0,0,2,1. Nothing is open and the user picked 7, so 7 is
                ' inserted as started.
                If estadoinc9 = "Iniciada" Then
                    If Not inci_act_term9 = inci_term9 Then

                        Dim ai_msg_g As String

                        Dim longi_mensa As String
                        Dim longi_mensa2 As String

                        ai_msg_g = "Incidencia N. " & inci_act_term9
                        ' Each display line is passed through KimLib01.StringLen20, and the two
                        ' results are joined into one text for WriteDisplay. The byte that
                        ' WriteDisplay returns is kept in sval.
                        longi_mensa = KimLib01.StringLen20(ai_msg_g)
                        ai_msg_g = "Iniciada, Finalizar?"
                        longi_mensa2 = KimLib01.StringLen20(ai_msg_g)
                        sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)
                        ' Waiting for the answer: in state 0,0,2,1 the next call finalizes the row
                        ' whose id the loop above stored in idi_ult_inci_term9.
                        num_menu_term_9 = "0,0,2,1"

                    Else

                        Dim Sentencia33 As New MySqlCommand
                        ' The same incident is already open, so it is closed by its stored id.
                        ' hora_final receives the time text of hora in the same form that
                        ' hora_inicio had when the row was opened.
                        Sentencia33.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                        Sentencia33.Parameters.AddWithValue("@hora_final", CStr(hora))
                        Sentencia33.Parameters.AddWithValue("@id", If(idi_ult_inci_term9, ""))
                        Sentencia33.CommandType = CommandType.Text
                        Sentencia33.Connection = dbCon
                        Sentencia33.ExecuteNonQuery()
                        estinciden_term9 = "Fin"

                        ' The status bar and the balloon get the same text: incident code, state
                        ' word, user name and the current date and time. The balloon shows for
                        ' 1000 ms unless the setting no_globos is "1".
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                        If Not My.Settings.no_globos = "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If

                        ' 0,0,2,1,1 marks the incident step as done. It matches none of the cases
                        ' here, so a later call still in this state goes down the punch path.
                        num_menu_term_9 = "0,0,2,1,1"

                    End If

                Else
                    Dim Sentencia32 As New MySqlCommand
                    ' No open incident: a new row is inserted as Iniciada with today's date, the
                    ' current time and the chosen code. The Iniciada filter used by the lookups
                    ' will find this row on the next call.
                    Sentencia32.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                    Sentencia32.Parameters.AddWithValue("@codusuario", CStr(x))
                    ' A Nothing user name or code is sent as empty text rather than as a database
                    ' null.
                    Sentencia32.Parameters.AddWithValue("@usuario", If(nom_usu_term9, ""))
                    Sentencia32.Parameters.AddWithValue("@fecha", fecha)
                    Sentencia32.Parameters.AddWithValue("@hora_inicio", CStr(hora))
                    Sentencia32.Parameters.AddWithValue("@incidencia", If(inci_term9, ""))
                    Sentencia32.CommandType = CommandType.Text
                    Sentencia32.Connection = dbCon
                    Sentencia32.ExecuteNonQuery()
                    estinciden_term9 = "Inicio"

                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                    If Not My.Settings.no_globos = "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If

                    num_menu_term_9 = "0,0,2,1,1"

                End If

                Exit Sub

            ' State 0,0,2,1 is set both by the incident step and by the punch path when an open
            ' incident blocks a punch. In each case idi_ult_inci_term9 holds the id read in that
            ' lookup, and that row is finalized here before ShowWelcome9 greets the user.
            Case "0,0,2,1"

                Dim Sentencia32 As New MySqlCommand
                Sentencia32.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                Sentencia32.Parameters.AddWithValue("@hora_final", CStr(hora))
                Sentencia32.Parameters.AddWithValue("@id", If(idi_ult_inci_term9, ""))
                Sentencia32.CommandType = CommandType.Text
                Sentencia32.Connection = dbCon
                Sentencia32.ExecuteNonQuery()
                estinciden_term9 = "Fin"

                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                If Not My.Settings.no_globos = "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_9 = "0,0,2,1,1"

                ShowWelcome9(nom_usu_term9)

                Exit Sub

            ' Automatic incident: no question is asked and the row is written already finalized.
            ' Its length in minutes comes from sacar_tiempo_inci_temp for the chosen code.
            Case "0,0b,2"
                'incidencia automatica y fichaje
                tiemp_inci_term9 = sacar_tiempo_inci_temp(inci_term9)
                dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read


                ' Example: 15 minutes at 10:00 gives 10:15 today. horafin4 keeps its date, so
                ' List_inc_temp.hora is written with date and time, while hora_final gets only
                ' its time, as hora_inicio.
                Dim horafin4 As Date = Now.AddMinutes(tiemp_inci_term9)

                Dim Sentencia43 As New MySqlCommand
                ' The code is stored with an A prefix, which tells these rows apart from manual
                ' ones in incidencias. Example: 15 minutes at 10:00 gives hora_inicio 10:00 and
                ' hora_final 10:15. If the minutes carry past midnight, hora_final is an
                ' early-morning time smaller than hora_inicio, while fecha stays today's date.
                Sentencia43.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                Sentencia43.Parameters.AddWithValue("@codusuario", CStr(x))
                Sentencia43.Parameters.AddWithValue("@usuario", If(nom_usu_term9, ""))
                Sentencia43.Parameters.AddWithValue("@fecha", fecha)
                Sentencia43.Parameters.AddWithValue("@hora_inicio", CStr(hora))
                ' CDate of the TimeOfDay text drops the date part, and CStr then gives the same
                ' time format that CStr(hora) gives for hora_inicio.
                Sentencia43.Parameters.AddWithValue("@hora_final", CStr(CDate(horafin4.TimeOfDay.ToString)))
                Sentencia43.Parameters.AddWithValue("@incidencia", "A" & inci_term9)
                Sentencia43.CommandType = CommandType.Text
                Sentencia43.Connection = dbCon
                Sentencia43.ExecuteNonQuery()

                Dim Sentencia44 As New MySqlCommand
                ' List_inc_temp gets the code, the user name in N_emple and the full end date and
                ' time, unlike hora_final in incidencias, which keeps only the time.
                Sentencia44.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                Sentencia44.Parameters.AddWithValue("@n_inci", If(inci_term9, ""))
                Sentencia44.Parameters.AddWithValue("@n_emple", If(nom_usu_term9, ""))
                Sentencia44.Parameters.AddWithValue("@hora", CStr(horafin4))
                Sentencia44.CommandType = CommandType.Text
                Sentencia44.Connection = dbCon
                Sentencia44.ExecuteNonQuery()

                ' Example: 15 minutes gives a status text that ends in Incidencia Automatica 15
                ' min, followed by the user name and the time.
                estinciden_term9 = "Incidencia Automatica " & tiemp_inci_term9 & " min"

                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term9 & " Estado " & estinciden_term9 & " " & nom_usu_term9 & " a las " & Now.ToString
                If Not My.Settings.no_globos = "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' 0,0b,2,1,1 matches no case, so a later call in that state goes down the punch
                ' path.
                num_menu_term_9 = "0,0b,2,1,1"

                Exit Sub

            ' These states have no body, so, like Case Else, they leave the Select and run the
            ' punch path below.
            Case "0,2,1"

            Case "0,2,2,2,si"

            ' The access-control states jump straight to After. They skip both the open-incident
            ' check and the punch insert, and they reuse the connection opened at the start.
            Case "0,1,2"
                GoTo After

            Case "0,1,2,2,si"
                GoTo After

            Case Else

        End Select


        '**** Buscamos que estado tiene para poderlo modificar

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim mycon2 As New MySqlCommand
        mycon2.Connection = dbCon
        ' This is the same open-incident query as the incident step. Here it is used to keep a
        ' punch from being recorded while an incident is still running.
        mycon2.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
        mycon2.CommandType = CommandType.Text
        Dim lector3 As IDataReader
        Try
            lector3 = mycon2.ExecuteReader()
        Catch ex As Exception
            ' As in the incident step, a query error is reported through insertar_notificacion and
            ' ends the call, so no punch is written.
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        ' The default Finalizada lets the punch go ahead when no row is found. Unlike the incident
        ' step, the id and code fields are not cleared here and keep any earlier values if no row
        ' is returned.
        estadoinc9 = "Finalizada"

        Do While lector3.Read()
            Try

                idi_ult_inci_term9 = CStr(lector3("id"))
                inci_act_term9 = CStr(lector3("incidencia"))
                estadoinc9 = CStr(lector3("estado"))
            Catch ex As Exception
            End Try

        Loop

        lector3.Close()
        lector3 = Nothing
        dbCon.Close()

        If estadoinc9 = "Iniciada" Then
            Dim ai_msg_g As String

            Dim longi_mensa As String
            Dim longi_mensa2 As String

            ai_msg_g = "Incidencia N. " & inci_act_term9
            longi_mensa = KimLib01.StringLen20(ai_msg_g)
            ai_msg_g = "Iniciada, Finalizar?"
            longi_mensa2 = KimLib01.StringLen20(ai_msg_g)
            ' The punch is not recorded. The user sees the close question, and state 0,0,2,1 makes
            ' the next call finalize the open incident through the case above.
            sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)
            num_menu_term_9 = "0,0,2,1"
            seg_fich9 = "1"
            Exit Sub
        End If


        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim mycon As New MySqlCommand
        mycon.Connection = dbCon
        ' The user's row supplies the schedule id in horario and the df flag that records which
        ' kind of punch comes next.
        mycon.CommandText = "SELECT * FROM usuarios where id = " & x
        mycon.CommandType = CommandType.Text


        Dim lector As IDataReader
        Try
            lector = mycon.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try


        Dim entrasal9 As String
        Dim DiasYmijuntar As String
        Dim he11 As String
        Dim hs11 As String
        Dim he12 As String
        Dim hs12 As String
        Dim laboral9 As String
        Dim horario29 As Date

        Do While lector.Read()
            Dim horass As String

            ' This is kept in a field because both schedule branches use it: the weekly branch
            ' looks up horarios by it, and the calendar branch uses it as CODIGO_CALENDARIO.
            nhorariora_usu_term9 = CStr(lector("horario"))

            If Not dbCon2 Is Nothing Then
                dbCon2.Close()
            End If
            ' The DF update runs on dbCon2 because dbCon still has this reader open, and the MySQL
            ' connector allows no other command on a connection while a reader is open on it.
            dbCon2.Open()


            ' horass is read once, before either update, so the two If blocks below never both
            ' run. A d row becomes f and gives Salida, and an f row becomes d and gives Entrada.
            ' Any other value changes nothing, so entrasal9 stays unset (ES is written empty) and
            ' Estado9 keeps its previous value.
            horass = CStr(lector("df"))


            If horass = "d" Then

                entrasal9 = "Salida"
                Dim Sentencia12222 As New MySqlCommand
                Sentencia12222.CommandText = "update usuarios set DF= 'f' Where ID = '" & x & "'"
                Sentencia12222.CommandType = CommandType.Text
                Sentencia12222.Connection = dbCon2
                Sentencia12222.ExecuteNonQuery()

                Estado9 = "Salida"



            Else

            End If
            If horass = "f" Then

                entrasal9 = "Entrada"
                Dim Sentencia12222 As New MySqlCommand
                Sentencia12222.CommandText = "update usuarios set DF= 'd' Where ID = '" & x & "'"
                Sentencia12222.CommandType = CommandType.Text
                Sentencia12222.Connection = dbCon2
                Sentencia12222.ExecuteNonQuery()

                Estado9 = "Entrada"


            Else

            End If
            ' dbCon2 is closed after each row, and the next row's Close-then-Open pattern reopens
            ' it.
            dbCon2.Close()


        Loop

        lector.Close()
        lector = Nothing
        ' From here on, each lookup closes and reopens dbCon, so the schedule queries start with
        ' no reader left open.
        dbCon.Close()

        '*****

        Dim mifecha5 As DateTime = Now.Date


        ' Weekday counts from Monday. Case 1 below reads the l-prefixed columns and case 7 the
        ' d-prefixed ones.
        DiasYmijuntar = Weekday(mifecha5, FirstDayOfWeek.Monday)


        ' Calendar mode takes the day's time slot from a monthly CALENDARIO row chosen by the
        ' user's schedule id and the Spanish month name. Otherwise the fixed weekday columns of
        ' horarios are used.
        If My.Settings.Usar_calendario = True Then

            Dim ncalendario5 As String
            Dim mes As String
            Dim nom_mes As String
            mes = Now.Month
            ncalendario5 = Now.Day
            ' mes holds the month number as text, so the Case labels are text too. Any real month
            ' matches one of them, so nom_mes is always set before the query.
            Select Case mes

                Case "1"
                    nom_mes = "ENERO"
                Case "2"
                    nom_mes = "FEBRERO"
                Case "3"
                    nom_mes = "MARZO"
                Case "4"
                    nom_mes = "ABRIL"
                Case "5"
                    nom_mes = "MAYO"
                Case "6"
                    nom_mes = "JUNIO"
                Case "7"
                    nom_mes = "JULIO"
                Case "8"
                    nom_mes = "AGOSTO"
                Case "9"
                    nom_mes = "SEPTIEMBRE"
                Case "10"
                    nom_mes = "OCTUBRE"
                Case "11"
                    nom_mes = "NOVIEMBRE"
                Case "12"
                    nom_mes = "DICIEMBRE"

                Case Else

            End Select

            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim mycommand As New MySqlCommand()
            mycommand.Connection = dbCon
            Dim mycalen As String = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
            mycommand.CommandText = mycalen
            mycommand.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term9, ""))
            mycommand.Parameters.AddWithValue("@mes", If(nom_mes, ""))
            mycommand.CommandType = CommandType.Text


            Dim lector2 As IDataReader
            ' Unlike the earlier readers, this one and the TRAMO_HORARIO reader are not wrapped in
            ' Try, so a query error leaves the method as an exception and no punch is written.
            lector2 = mycommand.ExecuteReader()

            Dim horario2987 As String

            ' The row holds six weeks of seven day-of-month cells (L, M, X, J, V, S, D with the
            ' suffixes 1 to 6) and, beside each cell, an n column with the slot code. Within a row
            ' the first cell equal to today's day number wins, and across rows the last matching
            ' row decides. Example: for day 14 stored in X___2, the code comes from Xn___2.
            Do While lector2.Read()

                If lector2("L___1") = ncalendario5 Then
                    horario2987 = lector2("Ln___1")
                ElseIf lector2("M___1") = ncalendario5 Then
                    horario2987 = lector2("Mn___1")
                ElseIf lector2("X___1") = ncalendario5 Then
                    horario2987 = lector2("Xn___1")
                ElseIf lector2("J___1") = ncalendario5 Then
                    horario2987 = lector2("Jn___1")
                ElseIf lector2("V___1") = ncalendario5 Then
                    horario2987 = lector2("Vn___1")
                ElseIf lector2("S___1") = ncalendario5 Then
                    horario2987 = lector2("Sn___1")
                ElseIf lector2("D___1") = ncalendario5 Then
                    horario2987 = lector2("Dn___1")
                ElseIf lector2("L___2") = ncalendario5 Then
                    horario2987 = lector2("Ln___2")
                ElseIf lector2("M___2") = ncalendario5 Then
                    horario2987 = lector2("Mn___2")
                ElseIf lector2("X___2") = ncalendario5 Then
                    horario2987 = lector2("Xn___2")
                ElseIf lector2("J___2") = ncalendario5 Then
                    horario2987 = lector2("Jn___2")
                ElseIf lector2("V___2") = ncalendario5 Then
                    horario2987 = lector2("Vn___2")
                ElseIf lector2("S___2") = ncalendario5 Then
                    horario2987 = lector2("Sn___2")
                ElseIf lector2("D___2") = ncalendario5 Then
                    horario2987 = lector2("Dn___2")


                ElseIf lector2("L___3") = ncalendario5 Then
                    horario2987 = lector2("Ln___3")
                ElseIf lector2("M___3") = ncalendario5 Then
                    horario2987 = lector2("Mn___3")
                ElseIf lector2("X___3") = ncalendario5 Then
                    horario2987 = lector2("Xn___3")
                ElseIf lector2("J___3") = ncalendario5 Then
                    horario2987 = lector2("Jn___3")
                ElseIf lector2("V___3") = ncalendario5 Then
                    horario2987 = lector2("Vn___3")
                ElseIf lector2("S___3") = ncalendario5 Then
                    horario2987 = lector2("Sn___3")
                ElseIf lector2("D___3") = ncalendario5 Then
                    horario2987 = lector2("Dn___3")


                ElseIf lector2("L___4") = ncalendario5 Then
                    horario2987 = lector2("Ln___4")
                ElseIf lector2("M___4") = ncalendario5 Then
                    horario2987 = lector2("Mn___4")
                ElseIf lector2("X___4") = ncalendario5 Then
                    horario2987 = lector2("Xn___4")
                ElseIf lector2("J___4") = ncalendario5 Then
                    horario2987 = lector2("Jn___4")
                ElseIf lector2("V___4") = ncalendario5 Then
                    horario2987 = lector2("Vn___4")
                ElseIf lector2("S___4") = ncalendario5 Then
                    horario2987 = lector2("Sn___4")
                ElseIf lector2("D___4") = ncalendario5 Then
                    horario2987 = lector2("Dn___4")


                ElseIf lector2("L___5") = ncalendario5 Then
                    horario2987 = lector2("Ln___5")
                ElseIf lector2("M___5") = ncalendario5 Then
                    horario2987 = lector2("Mn___5")
                ElseIf lector2("X___5") = ncalendario5 Then
                    horario2987 = lector2("Xn___5")
                ElseIf lector2("J___5") = ncalendario5 Then
                    horario2987 = lector2("Jn___5")
                ElseIf lector2("V___5") = ncalendario5 Then
                    horario2987 = lector2("Vn___5")
                ElseIf lector2("S___5") = ncalendario5 Then
                    horario2987 = lector2("Sn___5")
                ElseIf lector2("D___5") = ncalendario5 Then
                    horario2987 = lector2("Dn___5")


                ElseIf lector2("L___6") = ncalendario5 Then
                    horario2987 = lector2("Ln___6")
                ElseIf lector2("M___6") = ncalendario5 Then
                    horario2987 = lector2("Mn___6")
                ElseIf lector2("X___6") = ncalendario5 Then
                    horario2987 = lector2("Xn___6")
                ElseIf lector2("J___6") = ncalendario5 Then
                    horario2987 = lector2("Jn___6")
                ElseIf lector2("V___6") = ncalendario5 Then
                    horario2987 = lector2("Vn___6")
                ElseIf lector2("S___6") = ncalendario5 Then
                    horario2987 = lector2("Sn___6")
                ElseIf lector2("D___6") = ncalendario5 Then
                    horario2987 = lector2("Dn___6")
                Else

                End If


            Loop
            lector2.Close()
            lector2 = Nothing

            dbCon.Close()


            ' Only the second character of the slot code carries the slot number. Digits pass
            ' through unchanged, and letters a to r are turned into two-digit numbers below.
            horario2987 = Trim(Mid(horario2987, 2, 1))


            If horario2987 = "a" Then
                horario2987 = "10"
            ElseIf horario2987 = "b" Then
                horario2987 = "11"
            ElseIf horario2987 = "c" Then
                horario2987 = "12"
            ElseIf horario2987 = "d" Then
                horario2987 = "13"
            ElseIf horario2987 = "e" Then
                horario2987 = "14"
            ElseIf horario2987 = "f" Then
                horario2987 = "15"
            ElseIf horario2987 = "g" Then
                horario2987 = "16"
            ElseIf horario2987 = "h" Then
                horario2987 = "17"
            ElseIf horario2987 = "i" Then
                horario2987 = "18"
            ElseIf horario2987 = "j" Then
                horario2987 = "19"
            ElseIf horario2987 = "k" Then
                horario2987 = "20"
            ElseIf horario2987 = "l" Then
                horario2987 = "21"
            ElseIf horario2987 = "m" Then
                horario2987 = "22"
            ElseIf horario2987 = "n" Then
                horario2987 = "23"
            ElseIf horario2987 = "o" Then
                horario2987 = "24"
            ElseIf horario2987 = "p" Then
                horario2987 = "25"
            ElseIf horario2987 = "q" Then
                horario2987 = "26"
            ElseIf horario2987 = "r" Then
                horario2987 = "27"
            End If

            ' The TRAMO_HORARIO ID is one above the decoded character: "7" gives 8, "c" (12) gives
            ' 13, "r" (27) gives 28. A character outside 0-9 and a-r reaches Int as text it cannot
            ' convert, which raises a conversion error. With no cell for today there is no slot,
            ' and no lateness is stored.
            If horario2987 <> "" Then horario2987 = Int(horario2987) + 1


            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim mycommand2 As New MySqlCommand
            mycommand2.Connection = dbCon
            mycommand2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
            ' horario2987 now holds the TRAMO_HORARIO id. An empty value matches no row, which
            ' leaves all the bounds and laboral9 unset.
            mycommand2.Parameters.AddWithValue("@id", horario2987)
            mycommand2.CommandType = CommandType.Text
            Dim lector4 As IDataReader
            lector4 = mycommand2.ExecuteReader()

            ' One row is expected. he1/hs1 and he2/hs2 are the start and end of the day's two
            ' spans, and lABORABLE is its working-day flag. With several rows, the last one read
            ' is kept.
            Do While lector4.Read()

                he11 = CStr(lector4("he1"))
                hs11 = CStr(lector4("hs1"))
                he12 = CStr(lector4("he2"))
                hs12 = CStr(lector4("hs2"))
                laboral9 = CStr(lector4("lABORABLE"))

            Loop

            lector4.Close()
            lector4 = Nothing

            dbCon.Close()


        Else


            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim mycommand2 As New MySqlCommand
            mycommand2.Connection = dbCon


            ' Weekly mode: the horarios row for the user's schedule id has five columns per
            ' weekday, and DiasYmijuntar picks which five.
            mycommand2.CommandText = "SELECT * FROM horarios where id = @id"
            mycommand2.Parameters.AddWithValue("@id", If(nhorariora_usu_term9, ""))

            mycommand2.CommandType = CommandType.Text
            Dim lector4 As IDataReader
            lector4 = mycommand2.ExecuteReader()


            Do While lector4.Read()
                ' Cases 1 to 7 map Monday to Sunday onto the column prefixes l, m, x, j, v, s and
                ' d. DiasYmijuntar is text, and each Case converts it for the comparison.
                Select Case DiasYmijuntar
                    Case 1
                        he11 = CStr(lector4("lhe1"))
                        hs11 = CStr(lector4("lhs1"))
                        he12 = CStr(lector4("lhe2"))
                        hs12 = CStr(lector4("lhs2"))
                        laboral9 = CStr(lector4("ll"))

                    Case 2

                        he11 = CStr(lector4("mhe1"))
                        hs11 = CStr(lector4("mhs1"))
                        he12 = CStr(lector4("mhe2"))
                        hs12 = CStr(lector4("mhs2"))
                        laboral9 = CStr(lector4("ml"))

                    Case 3

                        he11 = CStr(lector4("xhe1"))
                        hs11 = CStr(lector4("xhs1"))
                        he12 = CStr(lector4("xhe2"))
                        hs12 = CStr(lector4("xhs2"))
                        laboral9 = CStr(lector4("xl"))

                    Case 4

                        he11 = CStr(lector4("jhe1"))
                        hs11 = CStr(lector4("jhs1"))
                        he12 = CStr(lector4("jhe2"))
                        hs12 = CStr(lector4("jhs2"))
                        laboral9 = CStr(lector4("jl"))

                    Case 5

                        he11 = CStr(lector4("vhe1"))
                        hs11 = CStr(lector4("vhs1"))
                        he12 = CStr(lector4("vhe2"))
                        hs12 = CStr(lector4("vhs2"))
                        laboral9 = CStr(lector4("vl"))


                    Case 6

                        he11 = CStr(lector4("she1"))
                        hs11 = CStr(lector4("shs1"))
                        he12 = CStr(lector4("she2"))
                        hs12 = CStr(lector4("shs2"))
                        laboral9 = CStr(lector4("sl"))

                    Case 7

                        he11 = CStr(lector4("dhe1"))
                        hs11 = CStr(lector4("dhs1"))
                        he12 = CStr(lector4("dhe2"))
                        hs12 = CStr(lector4("dhs2"))
                        laboral9 = CStr(lector4("dl"))

                End Select

            Loop

            lector4.Close()
            lector4 = Nothing
            dbCon.Close()

        End If


        ' For an entry, a punch before hs11 is measured against he11, and a punch from hs11 up to
        ' hs12 against he12. Example with spans 09:00-14:00 and 16:00-19:00: an entry at 09:12 is
        ' late from 09:00, and one at 15:30 is early to 16:00. An entry at or after hs12, or a day
        ' with no slot (the spans then stay unset), stores both retraso and anticipo as 00:00,
        ' and the display shows the current date and time.
        retraso = "00:00"
        anticipo = "00:00"
        ' tiempo_fichaje_term9 is the text shown for the punch. The branches below replace it with
        ' a Llega or Sale message only where noted, and otherwise it stays the current date and
        ' time.
        tiempo_fichaje_term9 = Now.ToString
        ' Testing hs11 instead of the state means that, with no schedule row, the comparisons
        ' below are never made against unset bounds.
        Select Case If(hs11 Is Nothing, "", Estado9)

            Case "Entrada"

                '' Rango Q1


                If hora < hs11 Then

                    ' In every branch sTiempo gets the earlier time first. A punch exactly at he11
                    ' takes the else branch and counts as early by zero.
                    If hora > he11 Then

                        Dim tiempo2 As Date

                        horario29 = he11

                        tiempo2 = sTiempo(horario29, hora)

                        retraso = tiempo2

                        anticipo = "00:00"

                        If My.Settings.mostrar_llt_sp = "1" Then
                            tiempo_fichaje_term9 = "Llega Tarde " & tiempo2
                        Else
                            tiempo_fichaje_term9 = Now.ToString
                        End If

                    Else

                        Dim tiempo2 As Date

                        horario29 = he11
                        tiempo2 = sTiempo(hora, horario29)

                        retraso = "00:00"
                        If My.Settings.mostrar_llt_sp = "1" Then
                            tiempo_fichaje_term9 = "Llega Pronto " & tiempo2
                        Else
                            tiempo_fichaje_term9 = Now.ToString
                        End If
                        anticipo = tiempo2

                    End If

                Else
                    ''Rango Q2

                    If hora < hs12 Then

                        ' This branch is reached by any entry from hs11 onward, including one
                        ' during the break between spans, which is measured as early against he12.
                        ' Example: an entry at 14:30 with he12 at 16:00 is early.
                        If hora > he12 Then

                            Dim tiempo2 As Date

                            horario29 = he12

                            tiempo2 = sTiempo(horario29, hora)

                            retraso = tiempo2

                            anticipo = "00:00"

                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term9 = "Llega Tarde " & tiempo2
                            Else
                                tiempo_fichaje_term9 = Now.ToString
                            End If
                        Else
                            Dim tiempo2 As Date

                            horario29 = he12
                            tiempo2 = sTiempo(hora, horario29)

                            retraso = "00:00"
                            anticipo = tiempo2
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term9 = "Llega Pronto " & tiempo2
                            Else
                                tiempo_fichaje_term9 = Now.ToString
                            End If
                        End If

                    Else

                    End If

                End If

            ' For an exit, retraso holds how early the user left and anticipo how late, the
            ' reverse of an entry. Example with 09:00-14:00 and 16:00-19:00: an exit at 13:40 is
            ' early against hs11, one at 14:30 is late after hs11, one at 18:45 is early against
            ' hs12 and one at 19:20 is late after it. An exit exactly at he12 matches neither side
            ' and stores both as 00:00.
            Case "Salida"
                '' Rango Q1


                If hora < he12 Then

                    If hora < hs11 Then

                        Dim tiempo2 As Date

                        horario29 = hs11

                        tiempo2 = sTiempo(hora, horario29)

                        retraso = tiempo2
                        anticipo = "00:00"

                        If My.Settings.mostrar_llt_sp = "1" Then
                            tiempo_fichaje_term9 = "Sale Pronto " & tiempo2
                        Else
                            tiempo_fichaje_term9 = Now.ToString
                        End If
                    Else
                        Dim tiempo2 As Date

                        horario29 = hs11

                        tiempo2 = sTiempo(horario29, hora)

                        retraso = "00:00"
                        anticipo = tiempo2

                        If My.Settings.mostrar_llt_sp = "1" Then
                            tiempo_fichaje_term9 = "Sale Tarde " & tiempo2
                        Else
                            tiempo_fichaje_term9 = Now.ToString
                        End If

                    End If
                ElseIf hora > he12 Then

                    ' In the second span the Sale messages replace the display text without
                    ' checking mostrar_llt_sp, unlike the other branches.
                    If hora < hs12 Then
                        Dim tiempo2 As Date

                        horario29 = hs12
                        tiempo2 = sTiempo(hora, horario29)

                        retraso = tiempo2
                        anticipo = "00:00"
                        tiempo_fichaje_term9 = "Sale Pronto " & tiempo2

                    Else
                        Dim tiempo2 As Date

                        horario29 = hs12
                        tiempo2 = sTiempo(horario29, hora)

                        retraso = "00:00"
                        anticipo = tiempo2

                        tiempo_fichaje_term9 = "Sale Tarde " & tiempo2

                    End If

                Else

                End If


        End Select

        '' INS

        If dbCon IsNot Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()
        Dim Sentencia As New MySqlCommand
        ' Each punch produces one fichajes row. ES is the word from the df toggle, and retraso and
        ' anticipo are stored as text. The date and time columns use the same forms as the
        ' incident rows.
        Sentencia.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
        Sentencia.Parameters.AddWithValue("@codusuario", CStr(x))
        Sentencia.Parameters.AddWithValue("@usuario", If(nom_usu_term9, ""))
        Sentencia.Parameters.AddWithValue("@fecha", fecha)
        Sentencia.Parameters.AddWithValue("@hora", CStr(hora))
        Sentencia.Parameters.AddWithValue("@retraso", CStr(retraso))
        Sentencia.Parameters.AddWithValue("@anticipo", CStr(anticipo))
        Sentencia.Parameters.AddWithValue("@es", If(entrasal9, ""))
        Sentencia.CommandType = CommandType.Text
        Sentencia.Connection = dbCon
        Sentencia.ExecuteNonQuery()
        dbCon.Close()
        ' The status bar and balloon report the punch kind and the user. The balloon again depends
        ' on no_globos.
        ToolStripStatusLabel1.Text = "Ultimo registro " & Estado9 & " " & nom_usu_term9 & " a las " & Now.ToString
        NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
        NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado9 & " " & nom_usu_term9 & " a las " & Now.ToString
        If Not My.Settings.no_globos = "1" Then
            NotifyIcon1.ShowBalloonTip(1000)
        End If

        ' The method returns here so that the access-control steps run only when the Select jumps
        ' to After.
        Exit Sub

After:

        ' The state starts as the refusal state. It becomes 0,1,2,si only if the current time
        ' falls strictly inside a span of the door's schedule.
        num_menu_term_9 = "0,1,2,no"

        ' Doors 1 to 15 each have an enable flag siacczN and a schedule id hacczN. A door whose
        ' flag is not 1 is refused at once. A door value outside 1 to 15 passes on with
        ' acchorario9 left as it was.
        If puerta9 = "1" Then
            If siaccz1 = 1 Then
                acchorario9 = haccz1
            Else
                ' Every refusal in the access path clears b9enprocesoa, sets b9enprocesoa3 and
                ' returns, without writing a fichajes row.
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub
            End If
        ElseIf puerta9 = "2" Then

            If siaccz2 = 1 Then
                acchorario9 = haccz2
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "3" Then

            If siaccz3 = 1 Then
                acchorario9 = haccz3
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If


        ElseIf puerta9 = "4" Then

            If siaccz4 = 1 Then
                acchorario9 = haccz4
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If


        ElseIf puerta9 = "5" Then

            If siaccz5 = 1 Then
                acchorario9 = haccz5
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "6" Then

            If siaccz6 = 1 Then
                acchorario9 = haccz6
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "7" Then

            If siaccz7 = 1 Then
                acchorario9 = haccz7
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If
        ElseIf puerta9 = "8" Then


            If siaccz8 = 1 Then
                acchorario9 = haccz8
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If
        ElseIf puerta9 = "9" Then

            If siaccz9 = 1 Then
                acchorario9 = haccz9
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "10" Then

            If siaccz10 = 1 Then
                acchorario9 = haccz10
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "11" Then

            If siaccz11 = 1 Then
                acchorario9 = haccz11
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "12" Then

            If siaccz12 = 1 Then
                acchorario9 = haccz12
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "13" Then

            If siaccz13 = 1 Then
                acchorario9 = haccz13
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "14" Then

            If siaccz14 = 1 Then
                acchorario9 = haccz14
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If

        ElseIf puerta9 = "15" Then

            If siaccz15 = 1 Then
                acchorario9 = haccz15
            Else
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            End If
        End If


        Dim numero_fichajes_dia2 As Integer
        ' Daily passes are counted by buscar_numero_pases_dia for this user and date with kind f.
        ' A limit of 0 or less turns the check off. Example: with max_acc_dia_9 at 3, three passes
        ' already counted cause a refusal, while two let the user through.
        numero_fichajes_dia2 = buscar_numero_pases_dia(x, fecha, "f")

        If max_acc_dia_9 > 0 Then
            If numero_fichajes_dia2 >= Int(max_acc_dia_9) Then
                b9enprocesoa = False
                b9enprocesoa3 = True

                Exit Sub

            End If
        Else

        End If

        Dim numero_fichajes_mes2 As Integer
        ' The monthly limit works the same way, using buscar_numero_pases_mes and max_acc_mes_9.
        numero_fichajes_mes2 = buscar_numero_pases_mes(x)

        If max_acc_mes_9 > 0 Then
            If numero_fichajes_mes2 >= Int(max_acc_mes_9) Then
                b9enprocesoa = False
                b9enprocesoa3 = True

                Exit Sub

            End If
        Else

        End If

        ''''Fichajes por trabajo

        Dim mifecha As DateTime = Now()
        Dim DiasYmijuntar12 As String
        ' Weekday from Monday gives Monday 1 to Sunday 7, as for the punch above. The number is
        ' stored here as text and matched against Case 1 to 7 below.
        DiasYmijuntar12 = Weekday(mifecha, FirstDayOfWeek.Monday)

        ''' Selección horario
        If My.Settings.Usar_calendario = True Then

            ' This is the same calendar lookup and slot decoding as for punches, but keyed by the
            ' door schedule acchorario9 instead of the user's own schedule.
            Dim ncalendario5 As String
            Dim mes As String
            Dim nom_mes As String
            mes = Now.Month
            ncalendario5 = Now.Day
            Select Case mes

                Case "1"
                    nom_mes = "ENERO"
                Case "2"
                    nom_mes = "FEBRERO"
                Case "3"
                    nom_mes = "MARZO"
                Case "4"
                    nom_mes = "ABRIL"
                Case "5"
                    nom_mes = "MAYO"
                Case "6"
                    nom_mes = "JUNIO"
                Case "7"
                    nom_mes = "JULIO"
                Case "8"
                    nom_mes = "AGOSTO"
                Case "9"
                    nom_mes = "SEPTIEMBRE"
                Case "10"
                    nom_mes = "OCTUBRE"
                Case "11"
                    nom_mes = "NOVIEMBRE"
                Case "12"
                    nom_mes = "DICIEMBRE"

                Case Else

            End Select


            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim mycommand As New MySqlCommand
            mycommand.Connection = dbCon
            Dim mycalen As String = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
            mycommand.CommandText = mycalen
            mycommand.Parameters.AddWithValue("@codigo", If(acchorario9, ""))
            mycommand.Parameters.AddWithValue("@mes", If(nom_mes, ""))
            mycommand.CommandType = CommandType.Text

            Dim lector2 As IDataReader
            lector2 = mycommand.ExecuteReader()

            Dim horario2987 As String

            ' The grid scan is the same as above: the first cell in a row that matches today wins,
            ' and the last matching row decides.
            Do While lector2.Read()

                If lector2("L___1") = ncalendario5 Then
                    horario2987 = lector2("Ln___1")
                ElseIf lector2("M___1") = ncalendario5 Then
                    horario2987 = lector2("Mn___1")
                ElseIf lector2("X___1") = ncalendario5 Then
                    horario2987 = lector2("Xn___1")
                ElseIf lector2("J___1") = ncalendario5 Then
                    horario2987 = lector2("Jn___1")
                ElseIf lector2("V___1") = ncalendario5 Then
                    horario2987 = lector2("Vn___1")
                ElseIf lector2("S___1") = ncalendario5 Then
                    horario2987 = lector2("Sn___1")
                ElseIf lector2("D___1") = ncalendario5 Then
                    horario2987 = lector2("Dn___1")
                ElseIf lector2("L___2") = ncalendario5 Then
                    horario2987 = lector2("Ln___2")
                ElseIf lector2("M___2") = ncalendario5 Then
                    horario2987 = lector2("Mn___2")
                ElseIf lector2("X___2") = ncalendario5 Then
                    horario2987 = lector2("Xn___2")
                ElseIf lector2("J___2") = ncalendario5 Then
                    horario2987 = lector2("Jn___2")
                ElseIf lector2("V___2") = ncalendario5 Then
                    horario2987 = lector2("Vn___2")
                ElseIf lector2("S___2") = ncalendario5 Then
                    horario2987 = lector2("Sn___2")
                ElseIf lector2("D___2") = ncalendario5 Then
                    horario2987 = lector2("Dn___2")


                ElseIf lector2("L___3") = ncalendario5 Then
                    horario2987 = lector2("Ln___3")
                ElseIf lector2("M___3") = ncalendario5 Then
                    horario2987 = lector2("Mn___3")
                ElseIf lector2("X___3") = ncalendario5 Then
                    horario2987 = lector2("Xn___3")
                ElseIf lector2("J___3") = ncalendario5 Then
                    horario2987 = lector2("Jn___3")
                ElseIf lector2("V___3") = ncalendario5 Then
                    horario2987 = lector2("Vn___3")
                ElseIf lector2("S___3") = ncalendario5 Then
                    horario2987 = lector2("Sn___3")
                ElseIf lector2("D___3") = ncalendario5 Then
                    horario2987 = lector2("Dn___3")


                ElseIf lector2("L___4") = ncalendario5 Then
                    horario2987 = lector2("Ln___4")
                ElseIf lector2("M___4") = ncalendario5 Then
                    horario2987 = lector2("Mn___4")
                ElseIf lector2("X___4") = ncalendario5 Then
                    horario2987 = lector2("Xn___4")
                ElseIf lector2("J___4") = ncalendario5 Then
                    horario2987 = lector2("Jn___4")
                ElseIf lector2("V___4") = ncalendario5 Then
                    horario2987 = lector2("Vn___4")
                ElseIf lector2("S___4") = ncalendario5 Then
                    horario2987 = lector2("Sn___4")
                ElseIf lector2("D___4") = ncalendario5 Then
                    horario2987 = lector2("Dn___4")


                ElseIf lector2("L___5") = ncalendario5 Then
                    horario2987 = lector2("Ln___5")
                ElseIf lector2("M___5") = ncalendario5 Then
                    horario2987 = lector2("Mn___5")
                ElseIf lector2("X___5") = ncalendario5 Then
                    horario2987 = lector2("Xn___5")
                ElseIf lector2("J___5") = ncalendario5 Then
                    horario2987 = lector2("Jn___5")
                ElseIf lector2("V___5") = ncalendario5 Then
                    horario2987 = lector2("Vn___5")
                ElseIf lector2("S___5") = ncalendario5 Then
                    horario2987 = lector2("Sn___5")
                ElseIf lector2("D___5") = ncalendario5 Then
                    horario2987 = lector2("Dn___5")


                ElseIf lector2("L___6") = ncalendario5 Then
                    horario2987 = lector2("Ln___6")
                ElseIf lector2("M___6") = ncalendario5 Then
                    horario2987 = lector2("Mn___6")
                ElseIf lector2("X___6") = ncalendario5 Then
                    horario2987 = lector2("Xn___6")
                ElseIf lector2("J___6") = ncalendario5 Then
                    horario2987 = lector2("Jn___6")
                ElseIf lector2("V___6") = ncalendario5 Then
                    horario2987 = lector2("Vn___6")
                ElseIf lector2("S___6") = ncalendario5 Then
                    horario2987 = lector2("Sn___6")
                ElseIf lector2("D___6") = ncalendario5 Then
                    horario2987 = lector2("Dn___6")
                Else

                End If


            Loop

            lector2.Close()
            lector2 = Nothing

            dbCon.Close()


            horario2987 = Trim(Mid(horario2987, 2, 1))


            If horario2987 = "a" Then
                horario2987 = "10"
            ElseIf horario2987 = "b" Then
                horario2987 = "11"
            ElseIf horario2987 = "c" Then
                horario2987 = "12"
            ElseIf horario2987 = "d" Then
                horario2987 = "13"
            ElseIf horario2987 = "e" Then
                horario2987 = "14"
            ElseIf horario2987 = "f" Then
                horario2987 = "15"
            ElseIf horario2987 = "g" Then
                horario2987 = "16"
            ElseIf horario2987 = "h" Then
                horario2987 = "17"
            ElseIf horario2987 = "i" Then
                horario2987 = "18"
            ElseIf horario2987 = "j" Then
                horario2987 = "19"
            ElseIf horario2987 = "k" Then
                horario2987 = "20"
            ElseIf horario2987 = "l" Then
                horario2987 = "21"
            ElseIf horario2987 = "m" Then
                horario2987 = "22"
            ElseIf horario2987 = "n" Then
                horario2987 = "23"
            ElseIf horario2987 = "o" Then
                horario2987 = "24"
            ElseIf horario2987 = "p" Then
                horario2987 = "25"
            ElseIf horario2987 = "q" Then
                horario2987 = "26"
            ElseIf horario2987 = "r" Then
                horario2987 = "27"
            End If

            ' As in the punch path, the decoded digit or letter value plus one is the
            ' TRAMO_HORARIO id, and an empty code leaves the bounds unset.
            If horario2987 <> "" Then horario2987 = Int(horario2987) + 1


            If dbCon IsNot Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim mycommand2 As New MySqlCommand
            mycommand2.Connection = dbCon
            mycommand2.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
            mycommand2.Parameters.AddWithValue("@id", horario2987)

            mycommand2.CommandType = CommandType.Text
            Dim lector4 As IDataReader
            lector4 = mycommand2.ExecuteReader()

            Do While lector4.Read()

                he11 = CStr(lector4("he1"))
                hs11 = CStr(lector4("hs1"))
                he12 = CStr(lector4("he2"))
                hs12 = CStr(lector4("hs2"))
                laboral9 = CStr(lector4("lABORABLE"))

            Loop

            lector4.Close()
            lector4 = Nothing

            dbCon.Close()


        Else

            ' Weekly door schedule: the same horarios columns as for punches, picked by
            ' DiasYmijuntar12 and keyed by acchorario9.
            Dim mycommand3 As New MySqlCommand
            mycommand3.Connection = dbCon

            mycommand3.CommandText = "SELECT * FROM horarios where id = @id"
            mycommand3.Parameters.AddWithValue("@id", If(acchorario9, ""))

            mycommand3.CommandType = CommandType.Text
            Dim lector4 As IDataReader
            lector4 = mycommand3.ExecuteReader()


            Do While lector4.Read()
                Select Case DiasYmijuntar12
                    Case 1
                        he11 = CStr(lector4("lhe1"))
                        hs11 = CStr(lector4("lhs1"))
                        he12 = CStr(lector4("lhe2"))
                        hs12 = CStr(lector4("lhs2"))
                        laboral9 = CStr(lector4("ll"))

                    Case 2

                        he11 = CStr(lector4("mhe1"))
                        hs11 = CStr(lector4("mhs1"))
                        he12 = CStr(lector4("mhe2"))
                        hs12 = CStr(lector4("mhs2"))
                        laboral9 = CStr(lector4("ml"))

                    Case 3

                        he11 = CStr(lector4("xhe1"))
                        hs11 = CStr(lector4("xhs1"))
                        he12 = CStr(lector4("xhe2"))
                        hs12 = CStr(lector4("xhs2"))
                        laboral9 = CStr(lector4("xl"))

                    Case 4

                        he11 = CStr(lector4("jhe1"))
                        hs11 = CStr(lector4("jhs1"))
                        he12 = CStr(lector4("jhe2"))
                        hs12 = CStr(lector4("jhs2"))
                        laboral9 = CStr(lector4("jl"))

                    Case 5

                        he11 = CStr(lector4("vhe1"))
                        hs11 = CStr(lector4("vhs1"))
                        he12 = CStr(lector4("vhe2"))
                        hs12 = CStr(lector4("vhs2"))
                        laboral9 = CStr(lector4("vl"))

                    Case 6

                        he11 = CStr(lector4("she1"))
                        hs11 = CStr(lector4("shs1"))
                        he12 = CStr(lector4("she2"))
                        hs12 = CStr(lector4("shs2"))
                        laboral9 = CStr(lector4("sl"))

                    Case 7

                        he11 = CStr(lector4("dhe1"))
                        hs11 = CStr(lector4("dhs1"))
                        he12 = CStr(lector4("dhe2"))
                        hs12 = CStr(lector4("dhs2"))
                        laboral9 = CStr(lector4("dl"))

                End Select

            Loop

            lector4.Close()
            lector4 = Nothing

        End If 'Calendario?

        ' The working flag is compared as a number, so a non-working day refuses access before any
        ' span is checked.
        If laboral9 = 0 Then

            b9enprocesoa = False
            b9enprocesoa3 = True

        Else

            '' Rango Q2

            accporhora9 = False


            ' Both bounds are strict, so a punch exactly at he11 or hs11 is outside the span.
            ' Example with 09:00-14:00 and 16:00-19:00: 10:30 and 17:00 set 0,1,2,si, while 15:00
            ' leaves 0,1,2,no and access is refused below.
            If hora > he11 And hora < hs11 Then
                num_menu_term_9 = "0,1,2,si"

            End If

            If hora > he12 And hora < hs12 Then
                num_menu_term_9 = "0,1,2,si"

            End If

            ''Rango Q3

            If puerta9 = "1" Then

                ' Door 1 also asks for a PIN when its otp1 control shows 1, and only after a span
                ' has matched.
                If num_menu_term_9 = "0,1,2,si" And otp1.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ' Only one prompt line is built. longi_mensa2 is never assigned, so it adds
                    ' nothing to the joined display text.
                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    ' In state 0,4 the loop pumps window messages until code run through DoEvents
                    ' changes num_menu_term_9. If that code sets it back to 0,1,2,si, access is
                    ' granted, and any other value refuses it.
                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop

                Else

                End If

            ElseIf puerta9 = "2" Then

                ' Door 2 repeats the PIN step with otp2, and doors 3 to 15 repeat it with their
                ' own otp controls.
                If num_menu_term_9 = "0,1,2,si" And otp2.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop

                Else

                End If

            ElseIf puerta9 = "3" Then

                If num_menu_term_9 = "0,1,2,si" And otp3.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop

                Else

                End If

            ElseIf puerta9 = "4" Then

                If num_menu_term_9 = "0,1,2,si" And otp4.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop


                Else

                End If

            ElseIf puerta9 = "5" Then

                If num_menu_term_9 = "0,1,2,si" And otp5.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop


                Else

                End If

            ElseIf puerta9 = "6" Then

                If num_menu_term_9 = "0,1,2,si" And otp6.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop


                Else

                End If

            ElseIf puerta9 = "7" Then

                If num_menu_term_9 = "0,1,2,si" And otp7.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop


                Else

                End If

            ElseIf puerta9 = "8" Then

                If num_menu_term_9 = "0,1,2,si" And otp8.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop


                Else

                End If
            ElseIf puerta9 = "9" Then

                If num_menu_term_9 = "0,1,2,si" And otp9.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            ElseIf puerta9 = "10" Then

                If num_menu_term_9 = "0,1,2,si" And otp10.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            ElseIf puerta9 = "11" Then

                If num_menu_term_9 = "0,1,2,si" And otp11.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            ElseIf puerta9 = "12" Then

                If num_menu_term_9 = "0,1,2,si" And otp12.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            ElseIf puerta9 = "13" Then

                If num_menu_term_9 = "0,1,2,si" And otp13.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            ElseIf puerta9 = "14" Then

                If num_menu_term_9 = "0,1,2,si" And otp14.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            ElseIf puerta9 = "15" Then

                ' Door 15 is the last one with a PIN step. Any other door value skips it and is
                ' judged by the span match alone.
                If num_menu_term_9 = "0,1,2,si" And otp15.Text = "1" Then

                    Dim ai_msg_g As String

                    Dim longi_mensa As String
                    Dim longi_mensa2 As String

                    ai_msg_g = "Introduzca Password:"
                    longi_mensa = KimLib01.StringLen20(ai_msg_g)

                    sval = KBIOMAXctl9.WriteDisplay(longi_mensa & longi_mensa2)

                    num_menu_term_9 = "0,4"

                    Do While num_menu_term_9 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            End If



            ' accporhora9 is set when a span matched and any PIN asked was right.
            If num_menu_term_9 = "0,1,2,si" Then accporhora9 = True
            If accporhora9 = False Then

                ' The same refusal flags are set as for the door, limit and non-working checks
                ' above.
                b9enprocesoa = False
                b9enprocesoa3 = True
                Exit Sub

            Else

            End If


            ' Access is granted: tipo9 becomes Fichaje, and the refusal flags are left untouched
            ' on this path.
            tipo9 = "Fichaje"

        End If

    End Sub

End Class
