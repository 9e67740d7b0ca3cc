' Handles one identified user, given by code x, at the terminal driven by KBIOMAXctl15. The value
' of num_menu_term_15 on entry picks the job. The method can open or close a manual incident, or
' record an automatic incident that has a fixed length. It can also toggle the user between entry
' and exit and store a fichajes row with lateness measured against the day's schedule. Finally, it
' can decide whether access through door puerta15 is allowed. Calls share form fields: the id of
' the last open incident, the menu state, tipo15, and the b15enprocesoa pair that signals a
' refused access.
Imports KBioAPI.ConsoleDotNet
Imports MySql.Data.MySqlClient
Imports System.Management
Imports System.IO.Ports
Imports System.Web.Mail
Imports System.Data
Imports System.Data.OleDb
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x is used three ways: as codusuario in incidencias and fichajes, as the id in usuarios, and
    ''' as the user for the pass counters. The tipo15 check runs first. After it, the branch depends
    ''' only on num_menu_term_15. Some branches change that state so that a later call continues the
    ''' dialogue. For example, "0,0,2" can set "0,0,2,1", and the next call then closes the incident
    ''' whose id this call stored in idi_ult_inci_term15. Any state that matches none of the
    ''' incident branches or the two access states takes the clock path.
    ''' </summary>
    Private Sub anotar_fichaje15(ByVal x As Integer)
        ' Opening an ADO.NET connection that is already open throws. Closing it first lets the
        ' method start cleanly after an earlier path that left dbCon open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim fecha_actual As String
        Dim hora_actual As DateTime
        ' In a .NET date pattern the slash is the culture's date separator, so fecha_actual uses
        ' whatever separator the current culture has. Year, month and day keep four, two and two
        ' digits.
        fecha_actual = Format(DateAndTime.Now.Date, "yyyy/MM/dd")
        ' TimeOfDay.ToString gives the clock time as text, and the implicit conversion turns it
        ' back into a DateTime. hora_actual therefore carries today's time but not today's date.
        ' Comparisons against CDate of schedule values that hold only a time then compare times of
        ' day alone.
        hora_actual = DateAndTime.Now.TimeOfDay.ToString
        ' In the "Comprobando" state nothing is read or written. The connection opened just above
        ' stays open for the next call, which closes it first.
        If tipo15 = "Comprobando" Then

            Exit Sub
        End If
        ' A manual incident. inci_term15 is the incident code this call works with; this method
        ' reads it but never sets it.
        If num_menu_term_15 = "0,0,2" Then

            Dim misql As New MySqlCommand
            misql.Connection = dbCon

            ' Only rows still in the Iniciada state are read, so finished incidents and automatic
            ' ones (stored as Finalizada) never count here.
            misql.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
            misql.CommandType = CommandType.Text

            Dim DR As IDataReader
            Try
                DR = misql.ExecuteReader
            Catch ex As Exception
                ' If the query fails, the error text goes to insertar_notificacion and the method
                ' returns. num_menu_term_15 is unchanged, so the same step can run again on the
                ' next call.
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Sub
            End Try

            ' Clearing the three fields means a user with no open incident ends the loop with
            ' estadoinc15 empty, and that sends the code to the insert branch below.
            idi_ult_inci_term15 = ""
            inci_act_term15 = ""
            estadoinc15 = ""


            ' The query reads open incidents only, ordered by id. The id, code and state kept
            ' are those of the newest open one for this user.
            Do While DR.Read()


                ' If a field fails to convert, the row is skipped silently. Fields already
                ' assigned from that row keep the new values, so id may belong to a newer row than
                ' incidencia.
                Try


                    idi_ult_inci_term15 = DR("id")
                    inci_act_term15 = DR("incidencia")
                    estadoinc15 = DR("estado")

                Catch ex As Exception
                End Try

            Loop

            ' The reader must be closed before the update or insert commands below can run on the
            ' same dbCon.
            DR.Close()

            DR = Nothing
            ' The user already has an open incident, and what happens next depends on whether its
            ' code is the one picked now.
            If estadoinc15 = "Iniciada" Then
                ' If the open incident has a different code, it must be closed before a new one
                ' can start. The display asks for confirmation, and the answer comes back as a
                ' later call in state "0,0,2,1", which finalizes the incident whose id is held in
                ' idi_ult_inci_term15. That later call does not open the newly picked code; the
                ' user has to pick it again.
                If inci_act_term15 <> inci_term15 Then
                    Dim Srting As String
                    Dim SRING20 As String
                    Dim Referencia As Byte
                    ' The two display pieces are the incident number and the question. Each is
                    ' passed through KimLib01.StringLen20, then they are joined and sent to the
                    ' terminal display in one write.
                    Srting = "Incidencia N. " & inci_act_term15
                    SRING20 = KimLib01.StringLen20(Srting)
                    Srting = "Iniciada, Finalizar?"
                    SRING20 += KimLib01.StringLen20(Srting)
                    Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                    num_menu_term_15 = "0,0,2,1"
                Else


                    Dim misql3 As New MySqlCommand
                    ' Finishing sets hora_final to this call's time and estado to Finalizada,
                    ' which takes the row out of the Iniciada queries. If(idi_ult_inci_term15, "")
                    ' binds an empty string instead of Nothing when no id was stored.
                    misql3.CommandText = "update incidencias set hora_final= '" & hora_actual & "', " & "estado = '" & "Finalizada" & "' Where ID = @id"
                    misql3.Parameters.AddWithValue("@id", If(idi_ult_inci_term15, ""))

                    misql3.CommandType = CommandType.Text
                    misql3.Connection = dbCon
                    misql3.ExecuteNonQuery()
                    ' Picking the same code as the open incident closes it. The same code
                    ' therefore works as a toggle: the first pick starts the incident and the
                    ' second ends it.
                    estinciden_term15 = "Fin"
                    ' The status label and the tray balloon carry the same text. The balloon is
                    ' shown with a 1000 millisecond timeout, and only when the no_globos setting
                    ' is anything other than "1".
                    Me.ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                    Me.NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    Me.NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        Me.NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' No incident branch handles "0,0,2,1,1". If the method is called again while
                    ' the state still has this value, it takes the clock path further down.
                    num_menu_term_15 = "0,0,2,1,1"
                End If
            Else

                ' With no open incident, a new row is stored with its start date and time and
                ' estado Iniciada, and no hora_final. A later pick of the same code or a
                ' confirmation closes it. User name and code go in as parameters; x, date and time
                ' are spliced in as text.
                Dim misql3 As New MySqlCommand
                misql3.CommandText = "INSERT INTO incidencias(" & _
                "codusuario,usuario, " & _
                "fecha,hora_inicio,incidencia," & _
                "estado) " & _
                "values('" & x & "',@usuario,'" & _
                fecha_actual & "','" & _
                hora_actual & "',@incidencia,'Iniciada')"
                misql3.Parameters.AddWithValue("@usuario", If(nom_usu_term15, ""))
                misql3.Parameters.AddWithValue("@incidencia", If(inci_term15, ""))

                misql3.CommandType = CommandType.Text
                misql3.Connection = dbCon
                misql3.ExecuteNonQuery()
                ' estinciden_term15 is only text for the status messages: "Inicio" here, "Fin"
                ' when an incident is closed.
                estinciden_term15 = "Inicio"
                Me.ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                Me.NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                Me.NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                If My.Settings.no_globos <> "1" Then
                    Me.NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_15 = "0,0,2,1,1"
            End If

        ElseIf num_menu_term_15 = "0,0,2,1" Then
            ' This branch is reached only as the confirmation after a call that set "0,0,2,1". The
            ' incident it closes is the one whose id that earlier call stored, either from the
            ' manual incident branch or from the clock path's open-incident check. Nothing is
            ' re-read here, so the id must still be current.
            Dim misql3 As New MySqlCommand
            misql3.CommandText = "update incidencias set hora_final= '" & hora_actual & "', " & "estado = '" & "Finalizada" & "' Where ID = @id"
            misql3.Parameters.AddWithValue("@id", If(idi_ult_inci_term15, ""))

            misql3.CommandType = CommandType.Text
            misql3.Connection = dbCon
            misql3.ExecuteNonQuery()
            estinciden_term15 = "Fin"
            Me.ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
            Me.NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            Me.NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
            If My.Settings.no_globos <> "1" Then
                Me.NotifyIcon1.ShowBalloonTip(1000)
            End If
            num_menu_term_15 = "0,0,2,1,1"
            ' Only the confirmation branch calls ShowWelcome15 after closing, and it passes the
            ' current user name.
            ShowWelcome15(nom_usu_term15)
        Else

            ' "0,0b,2" records an automatic incident whose length comes from its code instead of
            ' from a second pick by the user.
            If num_menu_term_15 = "0,0b,2" Then


                ' tiemp_inci_term15 is used as a number of minutes, both for the end time and in
                ' the status text. A value of 30 shows "Incidencia Automatica 30 min".
                tiemp_inci_term15 = sacar_tiempo_inci_temp(inci_term15)
                dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                Dim fecha_actual2 As DateTime

                ' The end time is now plus the minutes sacar_tiempo_inci_temp returns for the
                ' code, and it keeps its date: 23:50 plus 30 minutes ends at 00:20 the next day.
                ' Unlike hora_actual, this value carries a date: hora_final here gets its time
                ' only, and hora in List_inc_temp is written as a date and time in the current
                ' culture's format.
                fecha_actual2 = DateAndTime.Now.AddMinutes(tiemp_inci_term15)

                Dim misql3 As New MySqlCommand
                ' The row is stored already finished: start now, end after the configured minutes,
                ' estado Finalizada. It therefore never appears in the Iniciada queries and never
                ' blocks a later clock-in.
                misql3.CommandText = "INSERT INTO incidencias(" & _
                "codusuario,usuario, " & _
                "fecha,hora_inicio,hora_final,incidencia," & _
                "estado) " & _
                "values('" & x & "',@usuario,'" & _
                fecha_actual & "','" & _
                hora_actual & "','" & _
                CDate(fecha_actual2.TimeOfDay.ToString) & "',@incidencia,'Finalizada')"
                misql3.Parameters.AddWithValue("@usuario", If(nom_usu_term15, ""))
                ' The stored code gets an "A" prefix, so code 5 is saved as "A5". This keeps
                ' automatic rows apart from manual rows that have the same code.
                misql3.Parameters.AddWithValue("@incidencia", "A" & inci_term15)

                misql3.CommandType = CommandType.Text
                misql3.Connection = dbCon
                misql3.ExecuteNonQuery()

                misql3 = New MySqlCommand
                ' The List_inc_temp row stores the bare code without the "A", and N_emple gets the
                ' user's name, not x.
                misql3.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@inci,@emple,'" & fecha_actual2 & "')"
                misql3.Parameters.AddWithValue("@inci", If(inci_term15, ""))
                misql3.Parameters.AddWithValue("@emple", If(nom_usu_term15, ""))

                misql3.CommandType = CommandType.Text
                misql3.Connection = dbCon
                misql3.ExecuteNonQuery()

                estinciden_term15 = "Incidencia Automatica " & tiemp_inci_term15 & " min"
                Me.ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                Me.NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                Me.NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term15 & " Estado " & estinciden_term15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                If My.Settings.no_globos <> "1" Then
                    Me.NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' Like "0,0,2,1,1", no branch handles "0,0b,2,1,1", so a further call in this
                ' state takes the clock path.
                num_menu_term_15 = "0,0b,2,1,1"


            Else

                ' The two access states, "0,1,2" and "0,1,2,2,si", go to the door check in the
                ' Else branch. Every other state, including the finished incident states, records
                ' a clock entry or exit.
                If num_menu_term_15 <> "0,1,2" And num_menu_term_15 <> "0,1,2,2,si" Then

                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()


                    Dim misql As New MySqlCommand
                    misql.Connection = dbCon

                    ' Before clocking, the same open-incident query runs again, so a user with an
                    ' unfinished incident cannot record an entry or exit until it is closed.
                    misql.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    misql.CommandType = CommandType.Text

                    Dim DR As IDataReader
                    Try
                        DR = misql.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try

                    ' Starting at "Finalizada" sends a user with no open incidents, or whose last
                    ' estado failed to read, on to the clock-in.
                    estadoinc15 = "Finalizada"


                    ' Unlike the first loop, idi_ult_inci_term15 and inci_act_term15 are not
                    ' cleared first. With no rows they keep earlier values, but they are only used
                    ' when estadoinc15 comes back as Iniciada.
                    Do While DR.Read()
                        Try
                            idi_ult_inci_term15 = DR("id")
                            inci_act_term15 = DR("incidencia")
                            estadoinc15 = DR("estado")

                        Catch ex As Exception
                        End Try


                    Loop

                    DR.Close()

                    DR = Nothing
                    ' dbCon is closed here, and each later step reopens it just before use.
                    dbCon.Close()

                    ' An open incident stops the clock-in. No fichajes row and no df toggle happen
                    ' on this call. The user is asked to close the incident, and the state becomes
                    ' "0,0,2,1" so the next call runs the confirmation branch. seg_fich15 is set
                    ' to "1" for code elsewhere in the form.
                    If estadoinc15 = "Iniciada" Then
                        Dim Srting As String
                        Dim SRING20 As String
                        Dim Referencia As Byte
                        Srting = "Incidencia N. " & inci_act_term15
                        SRING20 = KimLib01.StringLen20(Srting)
                        Srting = "Iniciada, Finalizar?"
                        SRING20 += KimLib01.StringLen20(Srting)
                        Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                        num_menu_term_15 = "0,0,2,1"
                        seg_fich15 = "1"

                        Exit Sub

                    Else


                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()


                        Dim misql2 As New MySqlCommand
                        misql2.Connection = dbCon

                        ' The usuarios row supplies the schedule code and the df flag. If no row
                        ' matches x, the loop does not run. movimiento then stays Nothing, which
                        ' concatenates as an empty ES value, and nhorariora_usu_term15 keeps its
                        ' value from an earlier call.
                        misql2.CommandText = "SELECT * FROM usuarios where id = " & x
                        misql2.CommandType = CommandType.Text

                        Dim DR2 As IDataReader
                        Try
                            DR2 = misql2.ExecuteReader
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            Exit Sub
                        End Try
                        Dim df As String
                        Dim movimiento As String

                        Do While DR2.Read()

                            ' The horario column is used as the CALENDARIO code when the calendar
                            ' setting is on, and as the horarios id when it is off.
                            nhorariora_usu_term15 = DR2("horario")


                            ' The toggle update runs on dbCon2 because DR2 still holds dbCon. A
                            ' MySQL connection cannot run another command while one of its readers
                            ' is open.
                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            dbCon2.Open()

                            ' df flips on every clock. For example, "d" records Salida and stores
                            ' "f", so the next clock records Entrada and stores "d" again. Any
                            ' other df value writes nothing, leaves movimiento unassigned, and
                            ' leaves Estado15 with whatever it held before.
                            df = DR2("df")
                            If df = "d" Then
                                movimiento = "Salida"


                                Dim misql3 As New MySqlCommand
                                misql3.CommandText = "update usuarios set DF= '" & "f" & "' Where ID = '" & x & "'"

                                misql3.CommandType = CommandType.Text
                                misql3.Connection = dbCon2
                                misql3.ExecuteNonQuery()

                                Estado15 = "Salida"
                            ElseIf df = "f" Then
                                movimiento = "Entrada"


                                Dim misql3 As New MySqlCommand
                                misql3.CommandText = "update usuarios set DF= '" & "d" & "' Where ID = '" & x & "'"

                                misql3.CommandType = CommandType.Text
                                misql3.Connection = dbCon2
                                misql3.ExecuteNonQuery()

                                Estado15 = "Entrada"
                            End If


                            ' dbCon2 is closed after each row, so the next row or a later call
                            ' reopens it from a known closed state.
                            dbCon2.Close()

                        Loop

                        DR2.Close()

                        DR2 = Nothing

                        dbCon.Close()

                        Dim dia As String
                        Dim fecha As DateTime

                        fecha = DateAndTime.Now.Date

                        ' Weekday with FirstDayOfWeek.Monday counts Monday as 1, and Case 1 below
                        ' reads the l columns.
                        dia = Weekday(fecha, FirstDayOfWeek.Monday)

                        Dim he1, hs1, he2, hs2, labora As String

                        ' Usar_calendario picks the source of the day's hours. When on, a monthly
                        ' CALENDARIO grid gives a slot code that points to a TRAMO_HORARIO row.
                        ' When off, the weekly horarios row gives the hours for today's weekday.
                        If My.Settings.Usar_calendario = True Then
                            Dim mes2 As String
                            Dim mes As String
                            Dim dia2 As String
                            Dim el_tramo_horario As String
                            mes2 = ""
                            mes = ""
                            dia2 = ""
                            el_tramo_horario = ""
                            ' Month and day are turned into strings without leading zeros, such as
                            ' "3" and "7". Months always fall in 1 to 12, so mes always gets one
                            ' of the Spanish upper-case names the MES column is queried with.
                            mes2 = DateAndTime.Now.Month
                            dia2 = DateAndTime.Now.Day
                            Select Case mes2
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

                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()
                            Dim misql13 As New MySqlCommand
                            misql13.Connection = dbCon

                            ' The calendar is the one named by the user's horario code, restricted
                            ' to the row or rows for the current month name.
                            misql13.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = '" & mes & "');"
                            misql13.Parameters.AddWithValue("@calendario", If(nhorariora_usu_term15, ""))
                            misql13.CommandType = CommandType.Text

                            Dim DR13 As IDataReader
                            DR13 = misql13.ExecuteReader

                            ' Each CALENDARIO row is a grid of six weeks with seven day columns
                            ' (L, M, X, J, V, S, D plus ___1 to ___6) holding day-of-month
                            ' numbers. The matching column with n holds the slot code for that
                            ' cell. Cells are tried from week 1 Monday to week 6 Sunday, and the
                            ' first equal to today's day wins. For example, if V___1 holds 5 and
                            ' today is the 5th, the code comes from Vn___1. If several rows match,
                            ' the last one read wins.
                            Do While DR13.Read()
                                If DR13("L___1") = dia2 Then
                                    el_tramo_horario = DR13("Ln___1")
                                ElseIf DR13("M___1") = dia2 Then
                                    el_tramo_horario = DR13("Mn___1")
                                ElseIf DR13("X___1") = dia2 Then
                                    el_tramo_horario = DR13("Xn___1")
                                ElseIf DR13("J___1") = dia2 Then
                                    el_tramo_horario = DR13("Jn___1")
                                ElseIf DR13("V___1") = dia2 Then
                                    el_tramo_horario = DR13("Vn___1")
                                ElseIf DR13("S___1") = dia2 Then
                                    el_tramo_horario = DR13("Sn___1")
                                ElseIf DR13("D___1") = dia2 Then
                                    el_tramo_horario = DR13("Dn___1")
                                ElseIf DR13("L___2") = dia2 Then
                                    el_tramo_horario = DR13("Ln___2")
                                ElseIf DR13("M___2") = dia2 Then
                                    el_tramo_horario = DR13("Mn___2")
                                ElseIf DR13("X___2") = dia2 Then
                                    el_tramo_horario = DR13("Xn___2")
                                ElseIf DR13("J___2") = dia2 Then
                                    el_tramo_horario = DR13("Jn___2")
                                ElseIf DR13("V___2") = dia2 Then
                                    el_tramo_horario = DR13("Vn___2")
                                ElseIf DR13("S___2") = dia2 Then
                                    el_tramo_horario = DR13("Sn___2")
                                ElseIf DR13("D___2") = dia2 Then
                                    el_tramo_horario = DR13("Dn___2")

                                ElseIf DR13("L___3") = dia2 Then
                                    el_tramo_horario = DR13("Ln___3")
                                ElseIf DR13("M___3") = dia2 Then
                                    el_tramo_horario = DR13("Mn___3")
                                ElseIf DR13("X___3") = dia2 Then
                                    el_tramo_horario = DR13("Xn___3")
                                ElseIf DR13("J___3") = dia2 Then
                                    el_tramo_horario = DR13("Jn___3")
                                ElseIf DR13("V___3") = dia2 Then
                                    el_tramo_horario = DR13("Vn___3")
                                ElseIf DR13("S___3") = dia2 Then
                                    el_tramo_horario = DR13("Sn___3")
                                ElseIf DR13("D___3") = dia2 Then
                                    el_tramo_horario = DR13("Dn___3")

                                ElseIf DR13("L___4") = dia2 Then
                                    el_tramo_horario = DR13("Ln___4")
                                ElseIf DR13("M___4") = dia2 Then
                                    el_tramo_horario = DR13("Mn___4")
                                ElseIf DR13("X___4") = dia2 Then
                                    el_tramo_horario = DR13("Xn___4")
                                ElseIf DR13("J___4") = dia2 Then
                                    el_tramo_horario = DR13("Jn___4")
                                ElseIf DR13("V___4") = dia2 Then
                                    el_tramo_horario = DR13("Vn___4")
                                ElseIf DR13("S___4") = dia2 Then
                                    el_tramo_horario = DR13("Sn___4")
                                ElseIf DR13("D___4") = dia2 Then
                                    el_tramo_horario = DR13("Dn___4")

                                ElseIf DR13("L___5") = dia2 Then
                                    el_tramo_horario = DR13("Ln___5")
                                ElseIf DR13("M___5") = dia2 Then
                                    el_tramo_horario = DR13("Mn___5")
                                ElseIf DR13("X___5") = dia2 Then
                                    el_tramo_horario = DR13("Xn___5")
                                ElseIf DR13("J___5") = dia2 Then
                                    el_tramo_horario = DR13("Jn___5")
                                ElseIf DR13("V___5") = dia2 Then
                                    el_tramo_horario = DR13("Vn___5")
                                ElseIf DR13("S___5") = dia2 Then
                                    el_tramo_horario = DR13("Sn___5")
                                ElseIf DR13("D___5") = dia2 Then
                                    el_tramo_horario = DR13("Dn___5")


                                ElseIf DR13("L___6") = dia2 Then
                                    el_tramo_horario = DR13("Ln___6")
                                ElseIf DR13("M___6") = dia2 Then
                                    el_tramo_horario = DR13("Mn___6")
                                ElseIf DR13("X___6") = dia2 Then
                                    el_tramo_horario = DR13("Xn___6")
                                ElseIf DR13("J___6") = dia2 Then
                                    el_tramo_horario = DR13("Jn___6")
                                ElseIf DR13("V___6") = dia2 Then
                                    el_tramo_horario = DR13("Vn___6")
                                ElseIf DR13("S___6") = dia2 Then
                                    el_tramo_horario = DR13("Sn___6")
                                ElseIf DR13("D___6") = dia2 Then
                                    el_tramo_horario = DR13("Dn___6")
                                End If

                            Loop
                            DR13.Close()
                            DR13 = Nothing
                            dbCon.Close()
                            ' The second character of the slot code picks the TRAMO_HORARIO row. A
                            ' digit stands for itself, a to r stand for 10 to 27, and 1 is then
                            ' added. For example "7" gives ID 8, "c" gives 12 and ID 13, and "r"
                            ' gives 28. If no calendar cell matched there is no slot, and no
                            ' lateness is stored. If the character is anything else (upper case
                            ' included), Int gets a string it cannot convert and the call throws.
                            el_tramo_horario = Trim(Mid(el_tramo_horario, 2, 1))
                            Select Case el_tramo_horario
                                Case "a"
                                    el_tramo_horario = "10"
                                Case "b"
                                    el_tramo_horario = "11"
                                Case "c"
                                    el_tramo_horario = "12"
                                Case "d"
                                    el_tramo_horario = "13"
                                Case "e"
                                    el_tramo_horario = "14"
                                Case "f"
                                    el_tramo_horario = "15"
                                Case "g"
                                    el_tramo_horario = "16"
                                Case "h"
                                    el_tramo_horario = "17"
                                Case "i"
                                    el_tramo_horario = "18"
                                Case "j"
                                    el_tramo_horario = "19"
                                Case "k"
                                    el_tramo_horario = "20"
                                Case "l"
                                    el_tramo_horario = "21"
                                Case "m"
                                    el_tramo_horario = "22"
                                Case "n"
                                    el_tramo_horario = "23"
                                Case "o"
                                    el_tramo_horario = "24"
                                Case "p"
                                    el_tramo_horario = "25"
                                Case "q"
                                    el_tramo_horario = "26"
                                Case "r"
                                    el_tramo_horario = "27"
                            End Select
                            If el_tramo_horario <> "" Then el_tramo_horario = Int(el_tramo_horario) + 1

                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()
                            Dim misql14 As New MySqlCommand
                            misql14.Connection = dbCon

                            ' The computed ID goes into the query quoted as text. With no calendar
                            ' cell for today, this becomes ID = '' and the lateness step below is
                            ' skipped.
                            misql14.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & el_tramo_horario & "';"
                            misql14.CommandType = CommandType.Text

                            Dim DR14 As IDataReader
                            DR14 = misql14.ExecuteReader

                            ' he1 and hs1 are the first period's entry and exit times, and he2 and
                            ' hs2 the second period's. The lateness rules below compare entries
                            ' with he values and exits with hs values. If several rows came back,
                            ' the last one read wins.
                            Do While DR14.Read()
                                he1 = DR14("he1")
                                hs1 = DR14("hs1")
                                he2 = DR14("he2")
                                hs2 = DR14("hs2")
                                labora = DR14("lABORABLE")
                            Loop
                            DR14.Close()
                            DR14 = Nothing
                            dbCon.Close()
                        Else

                            ' Each horarios row holds five columns per weekday: the day letter
                            ' followed by he1, hs1, he2 and hs2, plus the letter followed by l for
                            ' the working-day flag.
                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()
                            Dim misql5 As New MySqlCommand
                            misql5.Connection = dbCon

                            misql5.CommandText = "SELECT * FROM horarios where id = @horario"
                            misql5.Parameters.AddWithValue("@horario", If(nhorariora_usu_term15, ""))
                            misql5.CommandType = CommandType.Text

                            Dim DR5 As IDataReader
                            DR5 = misql5.ExecuteReader

                            ' dia is compared numerically with each Case. "3", for Wednesday,
                            ' reads xhe1, xhs1, xhe2, xhs2 and xl. A schedule id with no row
                            ' leaves all five unset, and that skips the lateness step.
                            Do While DR5.Read()
                                Select Case dia
                                    Case 1
                                        he1 = DR5("lhe1")
                                        hs1 = DR5("lhs1")
                                        he2 = DR5("lhe2")
                                        hs2 = DR5("lhs2")
                                        labora = DR5("ll")
                                    Case 2
                                        he1 = DR5("mhe1")
                                        hs1 = DR5("mhs1")
                                        he2 = DR5("mhe2")
                                        hs2 = DR5("mhs2")
                                        labora = DR5("ml")
                                    Case 3
                                        he1 = DR5("xhe1")
                                        hs1 = DR5("xhs1")
                                        he2 = DR5("xhe2")
                                        hs2 = DR5("xhs2")
                                        labora = DR5("xl")
                                    Case 4
                                        he1 = DR5("jhe1")
                                        hs1 = DR5("jhs1")
                                        he2 = DR5("jhe2")
                                        hs2 = DR5("jhs2")
                                        labora = DR5("jl")
                                    Case 5
                                        he1 = DR5("vhe1")
                                        hs1 = DR5("vhs1")
                                        he2 = DR5("vhe2")
                                        hs2 = DR5("vhs2")
                                        labora = DR5("vl")
                                    Case 6
                                        he1 = DR5("she1")
                                        hs1 = DR5("shs1")
                                        he2 = DR5("she2")
                                        hs2 = DR5("shs2")
                                        labora = DR5("sl")
                                    Case 7
                                        he1 = DR5("dhe1")
                                        hs1 = DR5("dhs1")
                                        he2 = DR5("dhe2")
                                        hs2 = DR5("dhs2")
                                        labora = DR5("dl")
                                End Select
                            Loop
                            DR5.Close()
                            DR5 = Nothing
                            dbCon.Close()
                        End If

                        ' The branches below keep one rule. retraso holds time missing from the
                        ' schedule (late entry, early exit) and anticipo holds time beyond it
                        ' (early entry, late exit), and the other one is set to "00:00". retraso,
                        ' anticipo and tiempo_fichaje_term15 are not local. A path that assigns
                        ' none of them is an entry at or after hs2, an exit exactly at he2, an
                        ' Estado15 other than these two, or a day with no slot (the hours then
                        ' stay unset). On such a path the fichajes row gets 00:00 in both, and
                        ' the display shows the current date and time.
                        retraso = "00:00"
                        anticipo = "00:00"
                        ' The only value that depends on mostrar_llt_sp is tiempo_fichaje_term15:
                        ' the "Llega" or "Sale" text with the gap, or else the current date and
                        ' time. retraso and anticipo are set the same way in either case.
                        tiempo_fichaje_term15 = DateAndTime.Now.ToString
                        Select Case If(hs1 Is Nothing, "", Estado15)
                            ' Worked example for entries, with he1 08:00, hs1 14:00, he2 16:00 and
                            ' hs2 20:00. At 08:10 the entry is late, and sTiempo gets 08:00 and
                            ' 08:10. At 07:50 it is early, with 07:50 and 08:00. At exactly 08:00
                            ' it takes the early branch with two equal times. At 15:30, past hs1
                            ' but before hs2 and not after he2, it is early against he2, with
                            ' 15:30 and 16:00. At 16:20 it is late against he2.
                            Case "Entrada"
                                ' Every sTiempo call in these branches passes the earlier time
                                ' first and the later time second. Whether the gap counts as
                                ' missing or extra time shows in which of retraso or anticipo gets
                                ' it.
                                If hora_actual < CDate(hs1) Then
                                    If hora_actual > CDate(he1) Then
                                        Dim hora1 As DateTime
                                        Dim thora As DateTime
                                        hora1 = CDate(he1)

                                        thora = sTiempo(hora1, hora_actual)
                                        retraso = thora
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term15 = "Llega Tarde " & thora
                                        Else
                                            tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                        End If
                                    Else
                                        Dim hora1 As DateTime
                                        Dim thora As DateTime
                                        hora1 = CDate(he1)

                                        thora = sTiempo(hora_actual, hora1)
                                        retraso = "00:00"

                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term15 = "Llega Pronto " & thora
                                        Else
                                            tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                        End If
                                        anticipo = thora
                                    End If


                                Else
                                    If hora_actual < CDate(hs2) Then
                                        If hora_actual > CDate(he2) Then
                                            Dim hora1 As DateTime
                                            Dim thora As DateTime
                                            hora1 = CDate(he2)

                                            thora = sTiempo(hora1, hora_actual)
                                            retraso = thora
                                            anticipo = "00:00"
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term15 = "Llega Tarde " & thora
                                            Else
                                                tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                            End If
                                        Else
                                            Dim hora1 As DateTime
                                            Dim thora As DateTime
                                            hora1 = CDate(he2)

                                            thora = sTiempo(hora_actual, hora1)
                                            retraso = "00:00"
                                            anticipo = thora
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term15 = "Llega Pronto " & thora
                                            Else
                                                tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                            End If
                                        End If

                                    Else

                                    End If


                                End If


                            ' Worked example for exits with the same hours. At 13:40 the exit is
                            ' early against hs1, with 13:40 and 14:00 going to retraso. At 14:15
                            ' it is late, with 14:00 and 14:15 going to anticipo. At 15:00,
                            ' between hs1 and he2, it also counts as late against hs1. At 19:30 it
                            ' is early against hs2, and at 20:30 it is late against hs2.
                            Case "Salida"
                                If hora_actual < CDate(he2) Then
                                    If hora_actual < CDate(hs1) Then
                                        Dim hora1 As DateTime
                                        Dim thora As DateTime
                                        hora1 = CDate(hs1)

                                        thora = sTiempo(hora_actual, hora1)
                                        retraso = thora
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term15 = "Sale Pronto " & thora
                                        Else
                                            tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                        End If
                                    Else
                                        Dim hora1 As DateTime
                                        Dim thora As DateTime
                                        hora1 = CDate(hs1)

                                        thora = sTiempo(hora1, hora_actual)
                                        retraso = "00:00"
                                        anticipo = thora
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term15 = "Sale Tarde " & thora
                                        Else
                                            tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                        End If
                                    End If
                                Else
                                    If hora_actual > CDate(he2) Then
                                        If hora_actual < CDate(hs2) Then
                                            Dim hora1 As DateTime
                                            Dim thora As DateTime
                                            hora1 = CDate(hs2)

                                            thora = sTiempo(hora_actual, hora1)
                                            retraso = thora
                                            anticipo = "00:00"
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term15 = "Sale Pronto " & thora
                                            Else
                                                tiempo_fichaje_term15 = DateAndTime.Now.ToString
                                            End If
                                        Else
                                            Dim hora1 As DateTime
                                            Dim thora As DateTime
                                            hora1 = CDate(hs2)

                                            thora = sTiempo(hora1, hora_actual)
                                            retraso = "00:00"
                                            anticipo = thora
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term15 = "Sale Tarde " & thora
                                            Else
                                                tiempo_fichaje_term15 = DateAndTime.Now.ToString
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
                        Dim misql4 As New MySqlCommand
                        ' The fichajes row stores the date text, this call's time, the two gaps as
                        ' text, and the movement in ES. Only the user name is bound as a
                        ' parameter.
                        misql4.CommandText = "INSERT INTO fichajes(" & _
                        "codusuario,usuario, " & _
                        "fecha,hora,retraso,anticipo,ES) " & _
                        "values('" & x & "',@usuario,'" & _
                        fecha_actual & "','" & _
                        hora_actual & "','" & retraso & "','" & anticipo & "','" & movimiento & "')"
                        misql4.Parameters.AddWithValue("@usuario", If(nom_usu_term15, ""))

                        misql4.CommandType = CommandType.Text
                        misql4.Connection = dbCon
                        misql4.ExecuteNonQuery()
                        dbCon.Close()
                        ' Estado15 gives the movement in the status label and the balloon. The
                        ' balloon follows the same no_globos rule as the incident messages.
                        Me.ToolStripStatusLabel1.Text = "Ultimo registro " & Estado15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                        Me.NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                        Me.NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado15 & " " & nom_usu_term15 & " a las " & DateAndTime.Now.ToString
                        If My.Settings.no_globos <> "1" Then
                            Me.NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        ' Apart from the open-incident case, the clock path leaves
                        ' num_menu_term_15 as it was on entry, so a repeated call clocks again and
                        ' toggles df back.
                        Exit Sub
                    End If

                Else
                    ' The access check starts by setting "0,1,2,no". The only way to "0,1,2,si" is
                    ' the time window check further down, and every refusal before that leaves the
                    ' state as "0,1,2,no".
                    num_menu_term_15 = "0,1,2,no"

                    ' Door N allows access only when siacczN is 1. acchorario15 then takes that
                    ' door's schedule code, hacczN. A puerta15 value outside "1" to "15" matches
                    ' no case, so acchorario15 keeps its earlier value and the checks go on.
                    Select Case puerta15
                        Case "1"
                            If siaccz1 = 1 Then
                                acchorario15 = haccz1
                            Else
                                ' Every refusal in the access path sets this same pair,
                                ' b15enprocesoa False and b15enprocesoa3 True, and returns. Only a
                                ' granted access sets tipo15 instead.
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "2"
                            If siaccz2 = 1 Then
                                acchorario15 = haccz2
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "3"
                            If siaccz3 = 1 Then
                                acchorario15 = haccz3
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "4"
                            If siaccz4 = 1 Then
                                acchorario15 = haccz4
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "5"
                            If siaccz5 = 1 Then
                                acchorario15 = haccz5
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "6"
                            If siaccz6 = 1 Then
                                acchorario15 = haccz6
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "7"
                            If siaccz7 = 1 Then
                                acchorario15 = haccz7
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "8"
                            If siaccz8 = 1 Then
                                acchorario15 = haccz8
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "9"
                            If siaccz9 = 1 Then
                                acchorario15 = haccz9
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "10"
                            If siaccz10 = 1 Then
                                acchorario15 = haccz10
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "11"
                            If siaccz11 = 1 Then
                                acchorario15 = haccz11
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "12"
                            If siaccz12 = 1 Then
                                acchorario15 = haccz12
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "13"
                            If siaccz13 = 1 Then
                                acchorario15 = haccz13
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "14"
                            If siaccz14 = 1 Then
                                acchorario15 = haccz14
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "15"
                            If siaccz15 = 1 Then
                                acchorario15 = haccz15
                            Else
                                b15enprocesoa = False
                                b15enprocesoa3 = True
                                Exit Sub
                            End If
                    End Select


                    Dim numero_de_pases As Integer

                    ' The daily limit applies only when max_acc_dia_15 is above zero. With a limit
                    ' of 3, a user who already has 3 passes today is refused, and one with 2 goes
                    ' on. A limit of 0 or less means no daily limit.
                    numero_de_pases = buscar_numero_pases_dia(x, fecha_actual, "")

                    If max_acc_dia_15 > 0 Then
                        If numero_de_pases >= Int(max_acc_dia_15) Then
                            b15enprocesoa = False
                            b15enprocesoa3 = True
                            Exit Sub
                        End If
                    Else
                    End If

                    Dim numero_de_pases_mes As Integer

                    ' The monthly limit works the same way with max_acc_mes_15. With a limit of
                    ' 20, a twentieth recorded pass this month refuses the next attempt.
                    numero_de_pases_mes = buscar_numero_pases_mes(x)

                    If max_acc_mes_15 > 0 Then
                        If numero_de_pases_mes >= Int(max_acc_mes_15) Then
                            b15enprocesoa = False
                            b15enprocesoa3 = True
                            Exit Sub
                        End If
                    Else
                    End If

                    Dim dia As String

                    ' Assigning the DayOfWeek enum to a String stores its number, from Sunday "0"
                    ' to Saturday "6". Remapping "0" to "7" makes Monday read the l columns and
                    ' Sunday the d columns, as the clock path's Weekday from Monday does.
                    dia = DateAndTime.Now.DayOfWeek
                    If dia = "0" Then
                        dia = "7"
                    End If

                    Dim he1, hs1, he2, hs2, labora As String

                    If My.Settings.Usar_calendario = True Then
                        Dim mes2 As String
                        Dim mes As String
                        Dim dia2 As String
                        Dim el_tramo_horario As String
                        mes2 = ""
                        mes = ""
                        dia2 = ""
                        el_tramo_horario = ""
                        mes2 = DateAndTime.Now.Month
                        dia2 = DateAndTime.Now.Day
                        Select Case mes2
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

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim misql13 As New MySqlCommand
                        misql13.Connection = dbCon

                        ' Here the calendar code is the door's acchorario15, not the user's own
                        ' horario, so access hours depend on the door.
                        misql13.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @calendario) AND (MES = '" & mes & "');"
                        misql13.Parameters.AddWithValue("@calendario", If(acchorario15, ""))
                        misql13.CommandType = CommandType.Text

                        Dim DR13 As IDataReader
                        DR13 = misql13.ExecuteReader

                        Do While DR13.Read()
                            If DR13("L___1") = dia2 Then
                                el_tramo_horario = DR13("Ln___1")
                            ElseIf DR13("M___1") = dia2 Then
                                el_tramo_horario = DR13("Mn___1")
                            ElseIf DR13("X___1") = dia2 Then
                                el_tramo_horario = DR13("Xn___1")
                            ElseIf DR13("J___1") = dia2 Then
                                el_tramo_horario = DR13("Jn___1")
                            ElseIf DR13("V___1") = dia2 Then
                                el_tramo_horario = DR13("Vn___1")
                            ElseIf DR13("S___1") = dia2 Then
                                el_tramo_horario = DR13("Sn___1")
                            ElseIf DR13("D___1") = dia2 Then
                                el_tramo_horario = DR13("Dn___1")
                            ElseIf DR13("L___2") = dia2 Then
                                el_tramo_horario = DR13("Ln___2")
                            ElseIf DR13("M___2") = dia2 Then
                                el_tramo_horario = DR13("Mn___2")
                            ElseIf DR13("X___2") = dia2 Then
                                el_tramo_horario = DR13("Xn___2")
                            ElseIf DR13("J___2") = dia2 Then
                                el_tramo_horario = DR13("Jn___2")
                            ElseIf DR13("V___2") = dia2 Then
                                el_tramo_horario = DR13("Vn___2")
                            ElseIf DR13("S___2") = dia2 Then
                                el_tramo_horario = DR13("Sn___2")
                            ElseIf DR13("D___2") = dia2 Then
                                el_tramo_horario = DR13("Dn___2")

                            ElseIf DR13("L___3") = dia2 Then
                                el_tramo_horario = DR13("Ln___3")
                            ElseIf DR13("M___3") = dia2 Then
                                el_tramo_horario = DR13("Mn___3")
                            ElseIf DR13("X___3") = dia2 Then
                                el_tramo_horario = DR13("Xn___3")
                            ElseIf DR13("J___3") = dia2 Then
                                el_tramo_horario = DR13("Jn___3")
                            ElseIf DR13("V___3") = dia2 Then
                                el_tramo_horario = DR13("Vn___3")
                            ElseIf DR13("S___3") = dia2 Then
                                el_tramo_horario = DR13("Sn___3")
                            ElseIf DR13("D___3") = dia2 Then
                                el_tramo_horario = DR13("Dn___3")

                            ElseIf DR13("L___4") = dia2 Then
                                el_tramo_horario = DR13("Ln___4")
                            ElseIf DR13("M___4") = dia2 Then
                                el_tramo_horario = DR13("Mn___4")
                            ElseIf DR13("X___4") = dia2 Then
                                el_tramo_horario = DR13("Xn___4")
                            ElseIf DR13("J___4") = dia2 Then
                                el_tramo_horario = DR13("Jn___4")
                            ElseIf DR13("V___4") = dia2 Then
                                el_tramo_horario = DR13("Vn___4")
                            ElseIf DR13("S___4") = dia2 Then
                                el_tramo_horario = DR13("Sn___4")
                            ElseIf DR13("D___4") = dia2 Then
                                el_tramo_horario = DR13("Dn___4")

                            ElseIf DR13("L___5") = dia2 Then
                                el_tramo_horario = DR13("Ln___5")
                            ElseIf DR13("M___5") = dia2 Then
                                el_tramo_horario = DR13("Mn___5")
                            ElseIf DR13("X___5") = dia2 Then
                                el_tramo_horario = DR13("Xn___5")
                            ElseIf DR13("J___5") = dia2 Then
                                el_tramo_horario = DR13("Jn___5")
                            ElseIf DR13("V___5") = dia2 Then
                                el_tramo_horario = DR13("Vn___5")
                            ElseIf DR13("S___5") = dia2 Then
                                el_tramo_horario = DR13("Sn___5")
                            ElseIf DR13("D___5") = dia2 Then
                                el_tramo_horario = DR13("Dn___5")


                            ElseIf DR13("L___6") = dia2 Then
                                el_tramo_horario = DR13("Ln___6")
                            ElseIf DR13("M___6") = dia2 Then
                                el_tramo_horario = DR13("Mn___6")
                            ElseIf DR13("X___6") = dia2 Then
                                el_tramo_horario = DR13("Xn___6")
                            ElseIf DR13("J___6") = dia2 Then
                                el_tramo_horario = DR13("Jn___6")
                            ElseIf DR13("V___6") = dia2 Then
                                el_tramo_horario = DR13("Vn___6")
                            ElseIf DR13("S___6") = dia2 Then
                                el_tramo_horario = DR13("Sn___6")
                            ElseIf DR13("D___6") = dia2 Then
                                el_tramo_horario = DR13("Dn___6")
                            End If

                        Loop
                        DR13.Close()
                        DR13 = Nothing
                        dbCon.Close()
                        ' Same slot-code rule as in the clock path: the second character, a to r
                        ' as 10 to 27, plus 1 (for example "c" gives ID 13). With no cell for
                        ' today, access is refused.
                        el_tramo_horario = Trim(Mid(el_tramo_horario, 2, 1))
                        If el_tramo_horario = "" Then
                            b15enprocesoa = False
                            b15enprocesoa3 = True
                            Exit Sub
                        End If
                        Select Case el_tramo_horario
                            Case "a"
                                el_tramo_horario = "10"
                            Case "b"
                                el_tramo_horario = "11"
                            Case "c"
                                el_tramo_horario = "12"
                            Case "d"
                                el_tramo_horario = "13"
                            Case "e"
                                el_tramo_horario = "14"
                            Case "f"
                                el_tramo_horario = "15"
                            Case "g"
                                el_tramo_horario = "16"
                            Case "h"
                                el_tramo_horario = "17"
                            Case "i"
                                el_tramo_horario = "18"
                            Case "j"
                                el_tramo_horario = "19"
                            Case "k"
                                el_tramo_horario = "20"
                            Case "l"
                                el_tramo_horario = "21"
                            Case "m"
                                el_tramo_horario = "22"
                            Case "n"
                                el_tramo_horario = "23"
                            Case "o"
                                el_tramo_horario = "24"
                            Case "p"
                                el_tramo_horario = "25"
                            Case "q"
                                el_tramo_horario = "26"
                            Case "r"
                                el_tramo_horario = "27"
                        End Select
                        el_tramo_horario = Int(el_tramo_horario) + 1

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()
                        Dim misql14 As New MySqlCommand
                        misql14.Connection = dbCon

                        misql14.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & el_tramo_horario & "';"
                        misql14.CommandType = CommandType.Text

                        Dim DR14 As IDataReader
                        DR14 = misql14.ExecuteReader

                        Do While DR14.Read()
                            he1 = DR14("he1")
                            hs1 = DR14("hs1")
                            he2 = DR14("he2")
                            hs2 = DR14("hs2")
                            labora = DR14("lABORABLE")
                        Loop
                        DR14.Close()
                        DR14 = Nothing
                        dbCon.Close()
                    Else
                        ' Unlike the calendar branch, this branch does not open dbCon.
                        ' ExecuteReader needs the connection to be open already, as left by the
                        ' calls before it.
                        Dim misql5 As New MySqlCommand
                        misql5.Connection = dbCon

                        misql5.CommandText = "SELECT * FROM horarios where id = @horario"
                        misql5.Parameters.AddWithValue("@horario", If(acchorario15, ""))
                        misql5.CommandType = CommandType.Text

                        Dim DR5 As IDataReader
                        DR5 = misql5.ExecuteReader

                        Do While DR5.Read()
                            ' dia is "1" to "7" from Monday to Sunday after the remap above, so
                            ' Case 1 reads the l columns.
                            Select Case dia
                                Case 1
                                    he1 = DR5("lhe1")
                                    hs1 = DR5("lhs1")
                                    he2 = DR5("lhe2")
                                    hs2 = DR5("lhs2")
                                    labora = DR5("ll")
                                Case 2
                                    he1 = DR5("mhe1")
                                    hs1 = DR5("mhs1")
                                    he2 = DR5("mhe2")
                                    hs2 = DR5("mhs2")
                                    labora = DR5("ml")
                                Case 3
                                    he1 = DR5("xhe1")
                                    hs1 = DR5("xhs1")
                                    he2 = DR5("xhe2")
                                    hs2 = DR5("xhs2")
                                    labora = DR5("xl")
                                Case 4
                                    he1 = DR5("jhe1")
                                    hs1 = DR5("jhs1")
                                    he2 = DR5("jhe2")
                                    hs2 = DR5("jhs2")
                                    labora = DR5("jl")
                                Case 5
                                    he1 = DR5("vhe1")
                                    hs1 = DR5("vhs1")
                                    he2 = DR5("vhe2")
                                    hs2 = DR5("vhs2")
                                    labora = DR5("vl")
                                Case 6
                                    he1 = DR5("she1")
                                    hs1 = DR5("shs1")
                                    he2 = DR5("she2")
                                    hs2 = DR5("shs2")
                                    labora = DR5("sl")
                                Case 7
                                    he1 = DR5("dhe1")
                                    hs1 = DR5("dhs1")
                                    he2 = DR5("dhe2")
                                    hs2 = DR5("dhs2")
                                    labora = DR5("dl")
                            End Select
                        Loop
                        DR5.Close()
                        DR5 = Nothing
                    End If

                    ' labora is compared as a number. A day flagged 0 in the schedule refuses
                    ' access before the hour windows are checked.
                    If labora = 0 Then

                        b15enprocesoa = False
                        b15enprocesoa3 = True
                        Exit Sub
                    End If


                    ' accporhora15 is set before the final check when a slot matched and any
                    ' password asked was right. The password wait below is the one point in this
                    ' method where form events run.
                    accporhora15 = False


                    ' Both windows are open intervals. With he1 08:00 and hs1 14:00, an attempt at
                    ' 10:00 sets "0,1,2,si", while 08:00 or 14:00 exactly do not. A time inside
                    ' either window is enough, and outside both the state stays "0,1,2,no".
                    If hora_actual > CDate(he1) And hora_actual < CDate(hs1) Then
                        num_menu_term_15 = "0,1,2,si"
                    End If

                    If hora_actual > CDate(he2) And hora_actual < CDate(hs2) Then
                        num_menu_term_15 = "0,1,2,si"
                    End If

                    ' For each door, otpN.Text being "1" adds a password step. The step is only
                    ' asked for when the time window already matched.
                    Select Case puerta15
                        Case "1"
                            If num_menu_term_15 = "0,1,2,si" And otp1.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                ' The wait has no timeout. DoEvents keeps the form's events
                                ' running, and the loop ends only when some handler moves
                                ' num_menu_term_15 off "0,4". Access continues only if that new
                                ' value is "0,1,2,si".
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If

                        Case "2"
                            If num_menu_term_15 = "0,1,2,si" And otp2.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "3"
                            If num_menu_term_15 = "0,1,2,si" And otp3.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "4"
                            If num_menu_term_15 = "0,1,2,si" And otp4.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "5"
                            If num_menu_term_15 = "0,1,2,si" And otp5.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "6"
                            If num_menu_term_15 = "0,1,2,si" And otp6.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "7"
                            If num_menu_term_15 = "0,1,2,si" And otp7.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "8"
                            If num_menu_term_15 = "0,1,2,si" And otp8.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "9"
                            If num_menu_term_15 = "0,1,2,si" And otp9.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "10"
                            If num_menu_term_15 = "0,1,2,si" And otp10.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "11"
                            If num_menu_term_15 = "0,1,2,si" And otp11.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "12"
                            If num_menu_term_15 = "0,1,2,si" And otp12.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "13"
                            If num_menu_term_15 = "0,1,2,si" And otp13.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "14"
                            If num_menu_term_15 = "0,1,2,si" And otp14.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                        Case "15"
                            If num_menu_term_15 = "0,1,2,si" And otp15.Text = "1" Then
                                Dim Srting As String
                                Dim SRING20 As String
                                Dim Referencia As Byte
                                Srting = "Introduzca Password:"
                                SRING20 = KimLib01.StringLen20(Srting)
                                SRING20 += ""
                                Referencia = KBIOMAXctl15.WriteDisplay(SRING20)
                                num_menu_term_15 = "0,4"
                                While num_menu_term_15 = "0,4"
                                    Application.DoEvents()
                                End While

                            End If
                    End Select

                    ' Reaching here with "0,1,2,si" means the window matched and either no
                    ' password was needed or a handler restored the state after the password. Any
                    ' other value refuses access.
                    If num_menu_term_15 = "0,1,2,si" Then accporhora15 = True
                    If accporhora15 = False Then

                        b15enprocesoa = False
                        b15enprocesoa3 = True
                        Exit Sub
                    End If

                    ' A granted access writes nothing to the database here. It only sets tipo15 to
                    ' "Fichaje", and code elsewhere in the form reacts to that.
                    tipo15 = "Fichaje"
                    Exit Sub
                End If

            End If
        End If

    End Sub

End Class
