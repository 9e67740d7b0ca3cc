' Handles one identification of a user at terminal 10 in a single routine, anotar_fichaje10, which
' branches on the menu-state string num_menu_term_10. In the incident states it opens, closes or
' auto-times incident rows and moves the state on, so the next call knows what was done. In the
' general state it toggles the user's df value between "d" and "f", looks up today's schedule
' slot, and stores a fichajes row with lateness or earliness. In the card state it checks the door
' zone, the daily and monthly pass limits, the working day, the time windows and an optional
' password. Form-level fields carry state between calls and to other handlers: idi_ult_inci_term10
' links a confirmation prompt to the later close, num_menu_term_10 is both read and rewritten
' here, and the b10enprocesoa pair is set on each card refusal. Database work goes through dbCon,
' which is closed and reopened before most steps, and through dbCon2 for updates made while a
' reader on dbCon is still open.
Imports VelveNor.form1
Imports System.IO.Directory
Imports Interop.NBioBSPCOMLib
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Imports VelveNor.cls_bio_net
Imports System.Net.Sockets
Imports KNet
Imports System.Web.HttpUtility
Imports System.Drawing.Imaging
Imports System.Data.OleDb

Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles one identification of user id x at terminal 10. The work done depends only on the
    ''' current num_menu_term_10 value, and most paths leave a new value in it for the next call. x
    ''' is passed through CStr for parameters but is concatenated directly into the incidencias and
    ''' usuarios SELECT texts.
    ''' </summary>
    Private Sub anotar_fichaje10(ByVal x As Integer)

        ' Closing first and then opening means every call starts with a freshly opened dbCon,
        ' whatever state an earlier call or helper left it in. The same close-then-open pair is
        ' repeated before most queries below for the same reason.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        ' The "0,0,2" and "0,0,2,1" branches use this connection directly without reopening it.
        dbCon.Open()

        Dim fichaje_est As String
        Dim hora_e1_term10 As String
        Dim hora_s1_term10 As String
        Dim hora_e2_term10 As String
        Dim hora_s2_term10 As String
        Dim laborable_term10 As String
        Dim DF1_w As String
        Dim fecha, hora As String
        Dim fecha_hora As Date
        Dim rows As Integer
        Dim acumulados10 As Integer
        Dim resp_display10 As Byte
        Dim hora_ref10 As Date
        Dim dif10 As Date

        ' fecha is today's date as "yyyy/MM/dd" text and is stored as is in incidencias and
        ' fichajes. fecha_hora parses the time-of-day text back, so it holds only a time with no
        ' date. That is the same form CDate gives for the schedule hours he1, hs1, he2 and hs2,
        ' which lets the Date.Compare calls below compare them directly.
        fecha = Format(Now.Date(), "yyyy/MM/dd")
        hora = Now.TimeOfDay.ToString
        fecha_hora = CDate(hora)
        Dim horaits As DateTime


        ' While tipo10 is "Comprobando", nothing is read or written, and the call returns straight
        ' after opening dbCon.
        If tipo10 = "Comprobando" Then Exit Sub

        ' Incident state. inci_term10 holds the incident code chosen on the terminal. This branch
        ' decides whether to close the user's open incident or to start the chosen one.
        If num_menu_term_10 = "0,0,2" Then 'verificando identificacion intro tecla ok
            '/////////////////// consultamos ultima inci 
            Dim cmd5 As New MySqlCommand
            cmd5.Connection = dbCon
            ' Rows are ordered by id and each read overwrites the fields, so the values kept are
            ' those of the open incident with the highest id. If the user has none, the fields
            ' keep the empty strings set below.
            cmd5.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
            cmd5.CommandType = CommandType.Text
            Dim myReader5 As IDataReader

            Try
                myReader5 = cmd5.ExecuteReader()
            Catch ex As Exception
                ' A failing query posts the exception text through insertar_notificacion and
                ' returns without changing num_menu_term_10, so the terminal stays in the same
                ' state.
                insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try
            ' Clearing these first makes an empty result read as no open incident, which sends
            ' control to the INSERT branch. The fields are form-level, so idi_ult_inci_term10
            ' survives for the "0,0,2,1" call that closes the incident.
            idi_ult_inci_term10 = ""
            inci_act_term10 = ""
            estadoinc10 = ""
            Do While myReader5.Read()
                ' An error on any field of a row is swallowed, so that row may leave only some of
                ' the three fields updated.
                Try
                    idi_ult_inci_term10 = myReader5("id")
                    inci_act_term10 = myReader5("incidencia")
                    estadoinc10 = myReader5("estado")
                Catch ex As Exception

                End Try
            Loop
            ' The reader is closed before any command runs on dbCon, since the update or insert
            ' below uses the same connection.
            myReader5.Close()
            myReader5 = Nothing

            ' There are three outcomes. An open incident with a different code asks for
            ' confirmation and defers the close to the next call, in state "0,0,2,1". An open
            ' incident with the same code is closed now. No open incident starts the chosen code
            ' as a new Iniciada row.
            If estadoinc10 = "Iniciada" Then
                If inci_act_term10 <> inci_term10 Then
                    Dim txt1, txt2 As String
                    txt1 = StringLen20("Incidencia N. " + inci_act_term10)
                    txt2 = StringLen20("Iniciada, Finalizar?")
                    ' The two StringLen20 results are sent to the terminal display in one
                    ' WriteDisplay call. resp_display10 keeps the returned byte and is not checked
                    ' here.
                    resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                    ' The next call, in state "0,0,2,1", closes the incident whose id is now in
                    ' idi_ult_inci_term10; it does not start inci_term10.
                    num_menu_term_10 = "0,0,2,1"

                Else
                    Dim cmd6 As New MySqlCommand
                    ' Only hora_final and estado change. hora_final is the time-only text of
                    ' fecha_hora, matching how hora_inicio was stored. If(..., "") turns a Nothing
                    ' id into an empty string, so the parameter is never null.
                    cmd6.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    cmd6.Parameters.AddWithValue("@hora_final", CStr(fecha_hora))
                    cmd6.Parameters.AddWithValue("@id", If(idi_ult_inci_term10, ""))

                    cmd6.CommandType = CommandType.Text
                    cmd6.Connection = dbCon
                    cmd6.ExecuteNonQuery()
                    ' estinciden_term10 becomes "Fin" and is the word shown in the status bar and
                    ' balloon texts built below.
                    estinciden_term10 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
                    ' The balloon is shown for one second unless the no_globos setting is "1"; the
                    ' status bar text is set in either case. The same check follows every status
                    ' update in the routine.
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' "0,0,2,1,1" marks the incident step as done.
                    num_menu_term_10 = "0,0,2,1,1"
                End If
            Else
                ' A new incident row starts as 'Iniciada', with fecha and hora_inicio from this
                ' call and no hora_final. The open-incident SELECT finds it on the user's next
                ' identification.
                Dim cmd4 As New MySqlCommand
                cmd4.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                cmd4.Parameters.AddWithValue("@codusuario", CStr(x))
                cmd4.Parameters.AddWithValue("@usuario", If(nom_usu_term10, ""))
                cmd4.Parameters.AddWithValue("@fecha", fecha)
                ' hora_inicio is the time-only text of fecha_hora, so the day of the incident is
                ' known only from fecha.
                cmd4.Parameters.AddWithValue("@hora_inicio", CStr(fecha_hora))
                cmd4.Parameters.AddWithValue("@incidencia", If(inci_term10, ""))

                cmd4.CommandType = CommandType.Text
                cmd4.Connection = dbCon
                cmd4.ExecuteNonQuery()
                estinciden_term10 = "Inicio"
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
                If My.Settings.no_globos <> "1" Then
                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_10 = "0,0,2,1,1"

            End If

        ElseIf num_menu_term_10 = "0,0,2,1" Then 'verificando identificacion
            ' Reached on the call after the confirmation prompt. The incident whose id was stored
            ' by the earlier SELECT is closed with the current time, and no row for inci_term10 is
            ' inserted.
            Dim cmd4 As New MySqlCommand
            cmd4.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
            cmd4.Parameters.AddWithValue("@hora_final", CStr(fecha_hora))
            cmd4.Parameters.AddWithValue("@id", If(idi_ult_inci_term10, ""))

            cmd4.CommandType = CommandType.Text
            cmd4.Connection = dbCon
            cmd4.ExecuteNonQuery()
            estinciden_term10 = "Fin"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If
            num_menu_term_10 = "0,0,2,1,1"
            ' After the close, the welcome screen for the user is shown through ShowWelcome10.
            ShowWelcome10(nom_usu_term10)
        ElseIf num_menu_term_10 = "0,0b,2" Then
            ' sacar_tiempo_inci_temp returns the duration for the incident code. It is used both
            ' as minutes for AddMinutes and as text in the status message.
            tiemp_inci_term10 = sacar_tiempo_inci_temp(inci_term10)
            dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
            ' horaits carries the full date and time. hora_final gets its time only, like
            ' hora_inicio, while List_inc_temp.hora is stored with the date included.
            horaits = Now.AddMinutes(tiemp_inci_term10)
            ' Example: code "5" with 15 minutes at 10:00 stores hora_inicio 10:00, hora_final
            ' 10:15 and incidencia "A5". At 23:50 the end becomes 00:05 while fecha keeps today's
            ' date, because hora_final is stored as time only.
            Dim cmd6 As New MySqlCommand
            cmd6.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
            cmd6.Parameters.AddWithValue("@codusuario", CStr(x))
            cmd6.Parameters.AddWithValue("@usuario", If(nom_usu_term10, ""))
            cmd6.Parameters.AddWithValue("@fecha", fecha)
            cmd6.Parameters.AddWithValue("@hora_inicio", CStr(fecha_hora))
            cmd6.Parameters.AddWithValue("@hora_final", CStr(CDate(horaits.TimeOfDay.ToString)))
            ' The "A" prefix keeps automatic incidents apart from codes entered through the
            ' "0,0,2" path.
            cmd6.Parameters.AddWithValue("@incidencia", "A" + inci_term10)

            cmd6.CommandType = CommandType.Text
            cmd6.Connection = dbCon
            ' Both inserts of this path run on the connection reopened after
            ' sacar_tiempo_inci_temp.
            cmd6.ExecuteNonQuery()

            ' A fresh command object is used so that the parameters of the first insert are not
            ' carried into the second.
            cmd6 = New MySqlCommand

            ' A second row records the code, the user name (not the id) and the full end date and
            ' time in List_inc_temp. In the 23:50 example above, its hora carries the next day's
            ' date.
            cmd6.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
            cmd6.Parameters.AddWithValue("@n_inci", If(inci_term10, ""))
            cmd6.Parameters.AddWithValue("@n_emple", If(nom_usu_term10, ""))
            cmd6.Parameters.AddWithValue("@hora", CStr(horaits))

            cmd6.CommandType = CommandType.Text
            cmd6.Connection = dbCon
            cmd6.ExecuteNonQuery()

            ' tiemp_inci_term10 is joined as text, so the status reads for example "Incidencia
            ' Automatica 15 min".
            estinciden_term10 = "Incidencia Automatica " + tiemp_inci_term10 + " min"
            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " + inci_term10 + " Estado " + estinciden_term10 + " " + nom_usu_term10 + " a las " + Now.ToString
            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If
            ' The "0,0b,2,1,1" state marks the automatic incident as stored.
            num_menu_term_10 = "0,0b,2,1,1"
        ElseIf num_menu_term_10 <> "0,1,2" And num_menu_term_10 <> "0,1,2,2,si" Then



            ' Reopened before the incident check. The user and schedule queries below each repeat
            ' this step, and dbCon is closed after each reader.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd5 As New MySqlCommand
            cmd5.Connection = dbCon
            cmd5.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
            cmd5.CommandType = CommandType.Text
            Dim myReader5 As IDataReader

            Try
                ' As in the incident branch, a query error is reported and the call returns before
                ' any df value or fichajes row is changed.
                myReader5 = cmd5.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try
            ' A user with no open incident rows is treated as having nothing open and goes straight on
            ' to clock in or out. The "0,0,2" path starts from empty strings instead and inserts a
            ' new incident in that case.
            estadoinc10 = "Finalizada"
            Do While myReader5.Read()
                Try
                    idi_ult_inci_term10 = myReader5("id")

                    inci_act_term10 = myReader5("incidencia")
                    estadoinc10 = myReader5("estado")

                Catch ex As Exception

                End Try
            Loop
            ' dbCon is closed here before branching, so both the prompt path and the clock path
            ' leave no reader open on it.
            myReader5.Close()
            myReader5 = Nothing
            dbCon.Close()
            ' An open incident blocks the clock event and the user is asked to finish it.
            ' num_menu_term_10 moves to "0,0,2,1", so the next call closes the incident stored in
            ' idi_ult_inci_term10, and seg_fich10 is set to "1". No df update or fichajes row is
            ' written on this call.
            If estadoinc10 = "Iniciada" Then
                Dim txt1, txt2 As String
                txt1 = StringLen20("Incidencia N. " + inci_act_term10)
                txt2 = StringLen20("Iniciada, Finalizar?")
                resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                num_menu_term_10 = "0,0,2,1"
                seg_fich10 = "1"
                Exit Sub
            End If
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            ' The usuarios row supplies the user's schedule code and the df value that decides
            ' whether this event is an entry or an exit.
            Dim cmd As New MySqlCommand
            cmd.Connection = dbCon
            cmd.CommandText = "SELECT * FROM usuarios where id = " & x
            cmd.CommandType = CommandType.Text
            Dim myReader As IDataReader

            Try
                myReader = cmd.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try

            ' If no user row matches x, the loop does not run and nothing is toggled. fichaje_est
            ' stays Nothing and is stored as an empty ES, Estado10 keeps the value from an earlier
            ' call, and nhorariora_usu_term10 keeps the code left by that call.
            Do While myReader.Read()

                ' nhorariora_usu_term10 is the code used below, as CODIGO_CALENDARIO or as the
                ' horarios id depending on Usar_calendario.
                nhorariora_usu_term10 = myReader("horario")
                ' The update runs on dbCon2 because dbCon still has myReader open, and a MySQL
                ' connection allows only one open reader at a time.
                If Not dbCon2 Is Nothing Then
                    dbCon2.Close()
                End If
                dbCon2.Open()
                DF1_w = myReader("df")
                ' A df of "d" makes this event a Salida and flips the column to "f". The next If
                ' tests the local copy DF1_w, not the updated row, so a flip made here cannot
                ' trigger the second branch in the same pass.
                If DF1_w = "d" Then
                    fichaje_est = "Salida"
                    Dim cmd3 As New MySqlCommand
                    cmd3.CommandText = "update usuarios set DF= 'f' Where ID = '" & CStr(x) & "'"

                    cmd3.CommandType = CommandType.Text
                    cmd3.Connection = dbCon2
                    cmd3.ExecuteNonQuery()

                    ' Estado10 is a form-level value, read below by the lateness Select and by the
                    ' status text.
                    Estado10 = "Salida"
                Else 'debe fichar entrada
                End If


                ' A df of "f" flips to "d" and records an Entrada. A df value other than "d" or
                ' "f" matches neither branch, so no update is made and fichaje_est stays Nothing.
                If DF1_w = "f" Then
                    fichaje_est = "Entrada"
                    Dim cmd3 As New MySqlCommand
                    cmd3.CommandText = "update usuarios set DF= 'd' Where ID = '" & CStr(x) & "'"

                    cmd3.CommandType = CommandType.Text
                    cmd3.Connection = dbCon2
                    cmd3.ExecuteNonQuery()
                    Estado10 = "Entrada"
                Else 'debeia fichar salida

                End If

                ' dbCon2 is closed after each user row, so its open and close bracket only the df
                ' update.
                dbCon2.Close()
            Loop

            myReader.Close()
            myReader = Nothing
            dbCon.Close()


            ' wk10 selects the horarios columns for today when the calendar is not used.
            Dim diahoy10 As Date = Now.Date
            ' With FirstDayOfWeek.Monday, 1 is Monday and 7 is Sunday, as in the card branch
            ' below.
            Dim wk10 As String = Weekday(diahoy10, FirstDayOfWeek.Monday)

            ' Two schedule sources fill the same four hour fields and laborable_term10. With
            ' Usar_calendario, a per-month CALENDARIO row names a TRAMO_HORARIO slot for today.
            ' Otherwise, the horarios row for the user's code gives fixed hours per weekday.
            If My.Settings.Usar_calendario = True Then
                Dim mes05 As String = ""
                Dim mes10 As String = ""
                Dim tdia10 As String = ""
                Dim tramo10 As String = ""

                ' Month and day are held as strings: tdia10 is compared with the calendar cells,
                ' and mes05 chooses the month name.
                mes05 = Now.Month
                tdia10 = Now.Day

                ' The month number becomes the upper-case Spanish month name, which is the form
                ' the MES column is queried with.
                Select Case mes05
                    Case 1
                        mes10 = "ENERO"
                    Case 2
                        mes10 = "FEBRERO"
                    Case 3
                        mes10 = "MARZO"
                    Case 4
                        mes10 = "ABRIL"
                    Case 5
                        mes10 = "MAYO"
                    Case 6
                        mes10 = "JUNIO"
                    Case 7
                        mes10 = "JULIO"
                    Case 8
                        mes10 = "AGOSTO"
                    Case 9
                        mes10 = "SEPTIEMBRE"
                    Case 10
                        mes10 = "OCTUBRE"
                    Case 11
                        mes10 = "NOVIEMBRE"
                    Case 12
                        mes10 = "DICIEMBRE"

                End Select

                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim myReader1 As IDataReader

                Dim cmd8 As New MySqlCommand
                cmd8.Connection = dbCon
                ' The calendar is looked up by the user's schedule code and the month name, both
                ' passed as parameters.
                cmd8.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                cmd8.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term10, ""))
                cmd8.Parameters.AddWithValue("@mes", mes10)
                cmd8.CommandType = CommandType.Text
                myReader1 = cmd8.ExecuteReader()

                ' Each of the 42 columns L___1 to D___6 is compared with today's day number. The
                ' first match gives tramo10 from the column of the same name with "n" after the
                ' letter. Columns are tested in the order written, so if two cells hold the same
                ' day the earlier column wins. With several rows returned, the last row that has a
                ' match sets the value.
                Do While myReader1.Read()
                    If myReader1("L___1") = tdia10 Then
                        tramo10 = myReader1("Ln___1")
                    ElseIf myReader1("M___1") = tdia10 Then
                        tramo10 = myReader1("Mn___1")
                    ElseIf myReader1("X___1") = tdia10 Then
                        tramo10 = myReader1("Xn___1")
                    ElseIf myReader1("J___1") = tdia10 Then
                        tramo10 = myReader1("Jn___1")
                    ElseIf myReader1("V___1") = tdia10 Then
                        tramo10 = myReader1("Vn___1")
                    ElseIf myReader1("S___1") = tdia10 Then
                        tramo10 = myReader1("Sn___1")
                    ElseIf myReader1("D___1") = tdia10 Then
                        tramo10 = myReader1("Dn___1")
                    ElseIf myReader1("L___2") = tdia10 Then
                        tramo10 = myReader1("Ln___2")
                    ElseIf myReader1("M___2") = tdia10 Then
                        tramo10 = myReader1("Mn___2")
                    ElseIf myReader1("X___2") = tdia10 Then
                        tramo10 = myReader1("Xn___2")
                    ElseIf myReader1("J___2") = tdia10 Then
                        tramo10 = myReader1("Jn___2")
                    ElseIf myReader1("V___2") = tdia10 Then
                        tramo10 = myReader1("Vn___2")
                    ElseIf myReader1("S___2") = tdia10 Then
                        tramo10 = myReader1("Sn___2")
                    ElseIf myReader1("D___2") = tdia10 Then
                        tramo10 = myReader1("Dn___2")
                    ElseIf myReader1("L___3") = tdia10 Then
                        tramo10 = myReader1("Ln___3")
                    ElseIf myReader1("M___3") = tdia10 Then
                        tramo10 = myReader1("Mn___3")
                    ElseIf myReader1("X___3") = tdia10 Then
                        tramo10 = myReader1("Xn___3")
                    ElseIf myReader1("J___3") = tdia10 Then
                        tramo10 = myReader1("Jn___3")
                    ElseIf myReader1("V___3") = tdia10 Then
                        tramo10 = myReader1("Vn___3")
                    ElseIf myReader1("S___3") = tdia10 Then
                        tramo10 = myReader1("Sn___3")
                    ElseIf myReader1("D___3") = tdia10 Then
                        tramo10 = myReader1("Dn___3")
                    ElseIf myReader1("L___4") = tdia10 Then
                        tramo10 = myReader1("Ln___4")
                    ElseIf myReader1("M___4") = tdia10 Then
                        tramo10 = myReader1("Mn___4")
                    ElseIf myReader1("X___4") = tdia10 Then
                        tramo10 = myReader1("Xn___4")
                    ElseIf myReader1("J___4") = tdia10 Then
                        tramo10 = myReader1("Jn___4")
                    ElseIf myReader1("V___4") = tdia10 Then
                        tramo10 = myReader1("Vn___4")
                    ElseIf myReader1("S___4") = tdia10 Then
                        tramo10 = myReader1("Sn___4")
                    ElseIf myReader1("D___4") = tdia10 Then
                        tramo10 = myReader1("Dn___4")
                    ElseIf myReader1("L___5") = tdia10 Then
                        tramo10 = myReader1("Ln___5")
                    ElseIf myReader1("M___5") = tdia10 Then
                        tramo10 = myReader1("Mn___5")
                    ElseIf myReader1("X___5") = tdia10 Then
                        tramo10 = myReader1("Xn___5")
                    ElseIf myReader1("J___5") = tdia10 Then
                        tramo10 = myReader1("Jn___5")
                    ElseIf myReader1("V___5") = tdia10 Then
                        tramo10 = myReader1("Vn___5")
                    ElseIf myReader1("S___5") = tdia10 Then
                        tramo10 = myReader1("Sn___5")
                    ElseIf myReader1("D___5") = tdia10 Then
                        tramo10 = myReader1("Dn___5")
                    ElseIf myReader1("L___6") = tdia10 Then
                        tramo10 = myReader1("Ln___6")
                    ElseIf myReader1("M___6") = tdia10 Then
                        tramo10 = myReader1("Mn___6")
                    ElseIf myReader1("X___6") = tdia10 Then
                        tramo10 = myReader1("Xn___6")
                    ElseIf myReader1("J___6") = tdia10 Then
                        tramo10 = myReader1("Jn___6")
                    ElseIf myReader1("V___6") = tdia10 Then
                        tramo10 = myReader1("Vn___6")
                    ElseIf myReader1("S___6") = tdia10 Then
                        tramo10 = myReader1("Sn___6")
                    ElseIf myReader1("D___6") = tdia10 Then
                        tramo10 = myReader1("Dn___6")
                    End If
                Loop

                myReader1.Close()
                myReader1 = Nothing
                ' dbCon is closed before the slot lookup reopens it.
                dbCon.Close()

                ' Only the second character of the calendar cell is used. Digits stay as they are,
                ' and "a" to "r" become 10 to 27. The result plus one is the TRAMO_HORARIO ID. For
                ' example, a second character "c" gives 12 and looks up ID 13, and "4" looks up ID
                ' 5, so the IDs reached run from 1 to 28. Any other character or an upper-case
                ' letter cannot pass through Int below; with no cell for today there is no slot,
                ' and no lateness is stored.
                tramo10 = Trim(Mid(tramo10, 2, 1))
                If tramo10 = "a" Then
                    tramo10 = "10"
                ElseIf tramo10 = "b" Then
                    tramo10 = "11"
                ElseIf tramo10 = "c" Then
                    tramo10 = "12"
                ElseIf tramo10 = "d" Then
                    tramo10 = "13"
                ElseIf tramo10 = "e" Then
                    tramo10 = "14"
                ElseIf tramo10 = "f" Then
                    tramo10 = "15"
                ElseIf tramo10 = "g" Then
                    tramo10 = "16"
                ElseIf tramo10 = "h" Then
                    tramo10 = "17"
                ElseIf tramo10 = "i" Then
                    tramo10 = "18"
                ElseIf tramo10 = "j" Then
                    tramo10 = "19"
                ElseIf tramo10 = "k" Then
                    tramo10 = "20"
                ElseIf tramo10 = "l" Then
                    tramo10 = "21"
                ElseIf tramo10 = "m" Then
                    tramo10 = "22"
                ElseIf tramo10 = "n" Then
                    tramo10 = "23"
                ElseIf tramo10 = "o" Then
                    tramo10 = "24"
                ElseIf tramo10 = "p" Then
                    tramo10 = "25"
                ElseIf tramo10 = "q" Then
                    tramo10 = "26"
                ElseIf tramo10 = "r" Then
                    tramo10 = "27"

                End If

                If tramo10 <> "" Then tramo10 = Int(tramo10) + 1

                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim myReader2 As IDataReader

                Dim cmd1 As New MySqlCommand
                cmd1.Connection = dbCon
                ' The slot id is built into the SQL text inside quotes. An empty tramo10 gives ID
                ' = '', and the loop below reads no row.
                cmd1.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & tramo10 & "';"
                cmd1.CommandType = CommandType.Text
                myReader2 = cmd1.ExecuteReader()

                ' he1, hs1, he2 and hs2 are the two entry and exit windows of the slot used by the
                ' lateness rules below. laborable_term10 is read from lABORABLE alongside them.
                Do While myReader2.Read()
                    hora_e1_term10 = myReader2("he1")
                    hora_s1_term10 = myReader2("hs1")
                    hora_e2_term10 = myReader2("he2")
                    hora_s2_term10 = myReader2("hs2")
                    laborable_term10 = myReader2("lABORABLE")

                Loop
                ' If no TRAMO_HORARIO row matched, the local hour strings are still Nothing, which
                ' sends the Select below to its empty case.
                myReader2.Close()
                myReader2 = Nothing
                dbCon.Close()

            Else
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim myReader3 As IDataReader

                Dim cmd2 As New MySqlCommand
                cmd2.Connection = dbCon
                ' The horarios row is looked up by the user's schedule code, passed as a
                ' parameter.
                cmd2.CommandText = "SELECT * FROM horarios where id = @id"
                cmd2.Parameters.AddWithValue("@id", If(nhorariora_usu_term10, ""))
                cmd2.CommandType = CommandType.Text
                myReader3 = cmd2.ExecuteReader()

                Do While myReader3.Read()
                    ' wk10 picks one column prefix for today. For example, on a Wednesday it is 3,
                    ' and the x-prefixed columns xhe1 to xhs2 and xl are read.
                    Select Case wk10
                        Case 1

                            hora_e1_term10 = myReader3("lhe1")
                            hora_s1_term10 = myReader3("lhs1")
                            hora_e2_term10 = myReader3("lhe2")
                            hora_s2_term10 = myReader3("lhs2")
                            laborable_term10 = myReader3("ll")
                        Case 2

                            hora_e1_term10 = myReader3("mhe1")
                            hora_s1_term10 = myReader3("mhs1")
                            hora_e2_term10 = myReader3("mhe2")
                            hora_s2_term10 = myReader3("mhs2")
                            laborable_term10 = myReader3("ml")

                        Case 3

                            hora_e1_term10 = myReader3("xhe1")
                            hora_s1_term10 = myReader3("xhs1")
                            hora_e2_term10 = myReader3("xhe2")
                            hora_s2_term10 = myReader3("xhs2")
                            laborable_term10 = myReader3("xl")
                        Case 4

                            hora_e1_term10 = myReader3("jhe1")
                            hora_s1_term10 = myReader3("jhs1")
                            hora_e2_term10 = myReader3("jhe2")
                            hora_s2_term10 = myReader3("jhs2")
                            laborable_term10 = myReader3("jl")
                        Case 5

                            hora_e1_term10 = myReader3("vhe1")
                            hora_s1_term10 = myReader3("vhs1")
                            hora_e2_term10 = myReader3("vhe2")
                            hora_s2_term10 = myReader3("vhs2")
                            laborable_term10 = myReader3("vl")
                        Case 6

                            hora_e1_term10 = myReader3("she1")
                            hora_s1_term10 = myReader3("shs1")
                            hora_e2_term10 = myReader3("she2")
                            hora_s2_term10 = myReader3("shs2")
                            laborable_term10 = myReader3("sl")
                        Case 7

                            hora_e1_term10 = myReader3("dhe1")
                            hora_s1_term10 = myReader3("dhs1")
                            hora_e2_term10 = myReader3("dhe2")
                            hora_s2_term10 = myReader3("dhs2")
                            laborable_term10 = myReader3("dl")
                    End Select
                Loop

                ' Both schedule paths end with dbCon closed, before the fichajes insert reopens
                ' it.
                myReader3.Close()
                myReader3 = Nothing
                dbCon.Close()
            End If

            ' For an Entrada, the first window applies while the time is before hs1, and the
            ' second while it is before hs2. Lateness goes to retraso and earliness to anticipo.
            ' For a Salida the split point is he2, and leaving early goes to retraso while leaving
            ' late goes to anticipo. Outside every case, or with no slot for today (the hours then
            ' stay unset), retraso and anticipo are stored as 00:00 and the display shows the
            ' current date and time. A time exactly equal to he1 or he2 falls into the "Pronto"
            ' branch.
            retraso = CDate("00:00")
            anticipo = CDate("00:00")
            tiempo_fichaje_term10 = Now.ToString
            Select Case If(hora_s1_term10 Is Nothing, "", Estado10)
                Case "Entrada"
                    ' Entrada example with he1 09:00 and hs1 14:00. At 09:07 the time is before
                    ' hs1 and after he1, so retraso is sTiempo of 09:00 and 09:07. At 08:50 it is
                    ' not after he1, so anticipo is sTiempo of 08:50 and 09:00. Each sTiempo call
                    ' in this Select is given the earlier of the two times first.
                    If Date.Compare(fecha_hora, CDate(hora_s1_term10)) < 0 Then
                        If Date.Compare(fecha_hora, CDate(hora_e1_term10)) > 0 Then
                            hora_ref10 = CDate(hora_e1_term10)
                            ' dif10 is the CDate of the text returned by sTiempo. The same value
                            ' is stored as retraso and shown after "Llega Tarde".
                            dif10 = CDate(sTiempo(hora_ref10, fecha_hora))
                            retraso = dif10

                            anticipo = CDate("00:00")
                            ' With mostrar_llt_sp set to "1", the display text names the case and
                            ' the difference; otherwise it is just the current date and time.
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Llega Tarde " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        Else
                            hora_ref10 = CDate(hora_e1_term10)
                            dif10 = CDate(sTiempo(fecha_hora, hora_ref10))

                            retraso = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Llega Pronto " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                            ' In this case the difference goes to anticipo, and retraso has
                            ' already been reset to 00:00.
                            anticipo = dif10

                        End If

                    ElseIf Date.Compare(fecha_hora, CDate(hora_s2_term10)) < 0 Then
                        ' Second window: the time is at or after hs1 and before hs2, so lateness
                        ' is measured against he2 the same way as against he1 above.
                        If Date.Compare(fecha_hora, CDate(hora_e2_term10)) > 0 Then
                            hora_ref10 = CDate(hora_e2_term10)
                            dif10 = CDate(sTiempo(hora_ref10, fecha_hora))
                            retraso = dif10

                            anticipo = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Llega Tarde " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        Else
                            hora_ref10 = CDate(hora_e2_term10)
                            dif10 = CDate(sTiempo(fecha_hora, hora_ref10))

                            retraso = CDate("00:00")
                            anticipo = dif10
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Llega Pronto " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        End If
                    Else
                    End If
                Case "Salida"
                    ' Salida example with hs1 14:00 and he2 15:00. At 13:45 the time is before he2
                    ' and before hs1, so retraso is sTiempo of 13:45 and 14:00, and the display
                    ' says Sale Pronto. At 14:20 it is before he2 but not before hs1, so anticipo
                    ' is sTiempo of 14:00 and 14:20.
                    If Date.Compare(fecha_hora, CDate(hora_e2_term10)) < 0 Then
                        If Date.Compare(fecha_hora, CDate(hora_s1_term10)) < 0 Then
                            hora_ref10 = CDate(hora_s1_term10)
                            dif10 = CDate(sTiempo(fecha_hora, hora_ref10))
                            retraso = dif10

                            anticipo = CDate("00:00")

                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Sale Pronto " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        Else
                            hora_ref10 = CDate(hora_s1_term10)
                            dif10 = CDate(sTiempo(hora_ref10, fecha_hora))

                            retraso = CDate("00:00")

                            anticipo = dif10
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Sale Tarde " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        End If

                    ElseIf Date.Compare(fecha_hora, CDate(hora_e2_term10)) > 0 Then
                        ' After he2 the reference is hs2. Leaving before it counts as retraso, and
                        ' leaving at or after it counts as anticipo.
                        If Date.Compare(fecha_hora, CDate(hora_s2_term10)) < 0 Then
                            hora_ref10 = CDate(hora_s2_term10)
                            dif10 = CDate(sTiempo(fecha_hora, hora_ref10))
                            retraso = dif10

                            anticipo = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Sale Pronto " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        Else
                            hora_ref10 = CDate(hora_s2_term10)
                            dif10 = CDate(sTiempo(hora_ref10, fecha_hora))

                            retraso = CDate("00:00")
                            anticipo = dif10
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term10 = "Sale Tarde " + CStr(dif10)
                            Else
                                tiempo_fichaje_term10 = Now.ToString
                            End If
                        End If

                    Else
                    End If
            End Select

            ' dbCon is reopened for the insert, after the schedule readers closed it.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            ' One fichajes row is written per event, whether or not a schedule case applied. hora,
            ' retraso and anticipo are CStr of Dates that hold only a time, so they are stored as
            ' time text. ES carries Entrada, Salida or an empty string.
            Dim cmd7 As New MySqlCommand
            cmd7.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es)"
            cmd7.Parameters.AddWithValue("@codusuario", CStr(x))
            cmd7.Parameters.AddWithValue("@usuario", If(nom_usu_term10, ""))
            cmd7.Parameters.AddWithValue("@fecha", fecha)
            cmd7.Parameters.AddWithValue("@hora", CStr(fecha_hora))
            cmd7.Parameters.AddWithValue("@retraso", CStr(retraso))
            cmd7.Parameters.AddWithValue("@anticipo", CStr(anticipo))
            cmd7.Parameters.AddWithValue("@es", If(fichaje_est, ""))

            cmd7.CommandType = CommandType.Text
            cmd7.Connection = dbCon
            cmd7.ExecuteNonQuery()

            dbCon.Close()
            ' The status bar and balloon report Estado10, the direction found from the df value
            ' above.
            ToolStripStatusLabel1.Text = "Ultimo registro " + Estado10 + " " + nom_usu_term10 + " a las " + Now.ToString

            NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
            NotifyIcon1.BalloonTipText = "Ultimo registro " + Estado10 + " " + nom_usu_term10 + " a las " + Now.ToString

            If My.Settings.no_globos <> "1" Then
                NotifyIcon1.ShowBalloonTip(1000)
            End If

        Else 'verificacion por tarjeta
            ' Card path. The "no" suffix is the default outcome: only the window checks further
            ' down can change it to "0,1,2,si", and the grant at the end requires exactly that
            ' value.
            num_menu_term_10 = "0,1,2,no"

            ' puerta10 chooses which of the 15 door zones applies. If that zone's siacczN is 1,
            ' the access schedule code comes from hacczN. Otherwise the pass is refused:
            ' b10enprocesoa is set to False, b10enprocesoa3 to True, and the call returns, the
            ' same flag pair set by every refusal in this branch. A puerta10 outside "1" to "15"
            ' skips the check and keeps the earlier acchorario10.
            Select Case puerta10
                Case "1"
                    If siaccz1 = 1 Then
                        acchorario10 = haccz1
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "2"
                    If siaccz2 = 1 Then
                        acchorario10 = haccz2
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "3"
                    If siaccz3 = 1 Then
                        acchorario10 = haccz3
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "4"
                    If siaccz4 = 1 Then
                        acchorario10 = haccz4
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "5"
                    If siaccz5 = 1 Then
                        acchorario10 = haccz5
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "6"
                    If siaccz6 = 1 Then
                        acchorario10 = haccz6
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "7"
                    If siaccz7 = 1 Then
                        acchorario10 = haccz7
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "8"
                    If siaccz8 = 1 Then
                        acchorario10 = haccz8
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "9"
                    If siaccz9 = 1 Then
                        acchorario10 = haccz9
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "10"
                    If siaccz10 = 1 Then
                        acchorario10 = haccz10
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "11"
                    If siaccz11 = 1 Then
                        acchorario10 = haccz11
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "12"
                    If siaccz12 = 1 Then
                        acchorario10 = haccz12
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "13"
                    If siaccz13 = 1 Then
                        acchorario10 = haccz13
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "14"
                    If siaccz14 = 1 Then
                        acchorario10 = haccz14
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
                Case "15"
                    If siaccz15 = 1 Then
                        acchorario10 = haccz15
                    Else
                        b10enprocesoa = False
                        b10enprocesoa3 = True

                        Exit Sub 'fuera de horario de validacion  usuario

                    End If
            End Select

            'verificamos si no supera el numero de pases maximos hoy
            rows = buscar_numero_pases_dia(CStr(x), fecha, "")
            ' A limit of 0 or less switches the daily check off. Otherwise the pass is refused
            ' once the count already reaches the limit. For example, with max_acc_dia_10 at 4 and
            ' four passes recorded today, rows is 4, 4 >= 4 holds, and the card is refused.
            If max_acc_dia_10 > 0 Then
                If rows >= Int(max_acc_dia_10) Then
                    b10enprocesoa = False
                    b10enprocesoa3 = True

                    Exit Sub
                End If

            End If
            'verificamos si no supera el numero de pases maximos este mes
            acumulados10 = buscar_numero_pases_mes(CStr(x))
            ' The monthly check follows the same rule. With max_acc_mes_10 at 20, a user with 19
            ' passes this month is let through and one with 20 is refused; 0 or less disables the
            ' check.
            If max_acc_mes_10 > 0 Then
                If acumulados10 >= Int(max_acc_mes_10) Then
                    b10enprocesoa = False
                    b10enprocesoa3 = True

                    Exit Sub
                End If

            End If

            ' hoy10 is the weekday number as text, 1 for Monday through 7 for Sunday, and picks
            ' the horarios columns when the calendar is not used.
            Dim hoy10 As String = CStr(Weekday(Now, FirstDayOfWeek.Monday))

            ' The four hours start empty and mfi starts at "0". A schedule lookup that reads no
            ' row therefore leaves the day marked as non-working, and the laboral check below
            ' refuses the pass.
            Dim hef1, hes1, hef2, hes2, mfi As String
            hef1 = ""
            hes1 = ""
            hef2 = ""
            hes2 = ""
            mfi = "0"


            If My.Settings.Usar_calendario = True Then
                Dim mes5 As String = ""
                Dim mes11 As String = ""
                Dim tdia11 As String = ""
                Dim tramo11 As String = ""
                ' The card path repeats the calendar steps of the general path with its own
                ' variables, so a change to the slot rules must be made in both places.
                mes5 = Now.Month
                tdia11 = Now.Day


                Select Case mes5
                    Case 1
                        mes11 = "ENERO"
                    Case 2
                        mes11 = "FEBRERO"
                    Case 3
                        mes11 = "MARZO"
                    Case 4
                        mes11 = "ABRIL"
                    Case 5
                        mes11 = "MAYO"
                    Case 6
                        mes11 = "JUNIO"
                    Case 7
                        mes11 = "JULIO"
                    Case 8
                        mes11 = "AGOSTO"
                    Case 9
                        mes11 = "SEPTIEMBRE"
                    Case 10
                        mes11 = "OCTUBRE"
                    Case 11
                        mes11 = "NOVIEMBRE"
                    Case 12
                        mes11 = "DICIEMBRE"

                End Select


                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()

                Dim myReader4 As IDataReader
                Dim cmd4 As New MySqlCommand
                cmd4.Connection = dbCon
                ' This is the same calendar lookup as in the general path, but keyed by the door
                ' zone's access schedule code instead of the user's own horario.
                cmd4.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                cmd4.Parameters.AddWithValue("@codigo", If(acchorario10, ""))
                cmd4.Parameters.AddWithValue("@mes", mes11)
                cmd4.CommandType = CommandType.Text
                myReader4 = cmd4.ExecuteReader()

                ' As above, the first of the 42 day columns that matches today gives the slot
                ' cell, and a later row with a match overrides an earlier one.
                Do While myReader4.Read()
                    If myReader4("L___1") = tdia11 Then
                        tramo11 = myReader4("Ln___1")
                    ElseIf myReader4("M___1") = tdia11 Then
                        tramo11 = myReader4("Mn___1")
                    ElseIf myReader4("X___1") = tdia11 Then
                        tramo11 = myReader4("Xn___1")
                    ElseIf myReader4("J___1") = tdia11 Then
                        tramo11 = myReader4("Jn___1")
                    ElseIf myReader4("V___1") = tdia11 Then
                        tramo11 = myReader4("Vn___1")
                    ElseIf myReader4("S___1") = tdia11 Then
                        tramo11 = myReader4("Sn___1")
                    ElseIf myReader4("D___1") = tdia11 Then
                        tramo11 = myReader4("Dn___1")
                    ElseIf myReader4("L___2") = tdia11 Then
                        tramo11 = myReader4("Ln___2")
                    ElseIf myReader4("M___2") = tdia11 Then
                        tramo11 = myReader4("Mn___2")
                    ElseIf myReader4("X___2") = tdia11 Then
                        tramo11 = myReader4("Xn___2")
                    ElseIf myReader4("J___2") = tdia11 Then
                        tramo11 = myReader4("Jn___2")
                    ElseIf myReader4("V___2") = tdia11 Then
                        tramo11 = myReader4("Vn___2")
                    ElseIf myReader4("S___2") = tdia11 Then
                        tramo11 = myReader4("Sn___2")
                    ElseIf myReader4("D___2") = tdia11 Then
                        tramo11 = myReader4("Dn___2")
                    ElseIf myReader4("L___3") = tdia11 Then
                        tramo11 = myReader4("Ln___3")
                    ElseIf myReader4("M___3") = tdia11 Then
                        tramo11 = myReader4("Mn___3")
                    ElseIf myReader4("X___3") = tdia11 Then
                        tramo11 = myReader4("Xn___3")
                    ElseIf myReader4("J___3") = tdia11 Then
                        tramo11 = myReader4("Jn___3")
                    ElseIf myReader4("V___3") = tdia11 Then
                        tramo11 = myReader4("Vn___3")
                    ElseIf myReader4("S___3") = tdia11 Then
                        tramo11 = myReader4("Sn___3")
                    ElseIf myReader4("D___3") = tdia11 Then
                        tramo11 = myReader4("Dn___3")
                    ElseIf myReader4("L___4") = tdia11 Then
                        tramo11 = myReader4("Ln___4")
                    ElseIf myReader4("M___4") = tdia11 Then
                        tramo11 = myReader4("Mn___4")
                    ElseIf myReader4("X___4") = tdia11 Then
                        tramo11 = myReader4("Xn___4")
                    ElseIf myReader4("J___4") = tdia11 Then
                        tramo11 = myReader4("Jn___4")
                    ElseIf myReader4("V___4") = tdia11 Then
                        tramo11 = myReader4("Vn___4")
                    ElseIf myReader4("S___4") = tdia11 Then
                        tramo11 = myReader4("Sn___4")
                    ElseIf myReader4("D___4") = tdia11 Then
                        tramo11 = myReader4("Dn___4")
                    ElseIf myReader4("L___5") = tdia11 Then
                        tramo11 = myReader4("Ln___5")
                    ElseIf myReader4("M___5") = tdia11 Then
                        tramo11 = myReader4("Mn___5")
                    ElseIf myReader4("X___5") = tdia11 Then
                        tramo11 = myReader4("Xn___5")
                    ElseIf myReader4("J___5") = tdia11 Then
                        tramo11 = myReader4("Jn___5")
                    ElseIf myReader4("V___5") = tdia11 Then
                        tramo11 = myReader4("Vn___5")
                    ElseIf myReader4("S___5") = tdia11 Then
                        tramo11 = myReader4("Sn___5")
                    ElseIf myReader4("D___5") = tdia11 Then
                        tramo11 = myReader4("Dn___5")
                    ElseIf myReader4("L___6") = tdia11 Then
                        tramo11 = myReader4("Ln___6")
                    ElseIf myReader4("M___6") = tdia11 Then
                        tramo11 = myReader4("Mn___6")
                    ElseIf myReader4("X___6") = tdia11 Then
                        tramo11 = myReader4("Xn___6")
                    ElseIf myReader4("J___6") = tdia11 Then
                        tramo11 = myReader4("Jn___6")
                    ElseIf myReader4("V___6") = tdia11 Then
                        tramo11 = myReader4("Vn___6")
                    ElseIf myReader4("S___6") = tdia11 Then
                        tramo11 = myReader4("Sn___6")
                    ElseIf myReader4("D___6") = tdia11 Then
                        tramo11 = myReader4("Dn___6")
                    End If
                Loop

                ' The calendar reader and dbCon are closed before the slot query reopens the
                ' connection.
                myReader4.Close()
                myReader4 = Nothing
                dbCon.Close()

                ' Same mapping as for tramo10: the second character "0" to "9" or "a" to "r" gives
                ' 0 to 27, and the ID looked up is one more. With no cell for today no row is read,
                ' and the pass is refused as a non-working day.
                tramo11 = Trim(Mid(tramo11, 2, 1))
                If tramo11 = "a" Then
                    tramo11 = "10"
                ElseIf tramo11 = "b" Then
                    tramo11 = "11"
                ElseIf tramo11 = "c" Then
                    tramo11 = "12"
                ElseIf tramo11 = "d" Then
                    tramo11 = "13"
                ElseIf tramo11 = "e" Then
                    tramo11 = "14"
                ElseIf tramo11 = "f" Then
                    tramo11 = "15"
                ElseIf tramo11 = "g" Then
                    tramo11 = "16"
                ElseIf tramo11 = "h" Then
                    tramo11 = "17"
                ElseIf tramo11 = "i" Then
                    tramo11 = "18"
                ElseIf tramo11 = "j" Then
                    tramo11 = "19"
                ElseIf tramo11 = "k" Then
                    tramo11 = "20"
                ElseIf tramo11 = "l" Then
                    tramo11 = "21"
                ElseIf tramo11 = "m" Then
                    tramo11 = "22"
                ElseIf tramo11 = "n" Then
                    tramo11 = "23"
                ElseIf tramo11 = "o" Then
                    tramo11 = "24"
                ElseIf tramo11 = "p" Then
                    tramo11 = "25"
                ElseIf tramo11 = "q" Then
                    tramo11 = "26"
                ElseIf tramo11 = "r" Then
                    tramo11 = "27"

                End If

                If tramo11 <> "" Then tramo11 = Int(tramo11) + 1

                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim myReader5 As IDataReader

                Dim cmd5 As New MySqlCommand
                cmd5.Connection = dbCon
                ' The slot id is concatenated into the quoted SQL text, as in the general path.
                cmd5.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & tramo11 & "';"
                cmd5.CommandType = CommandType.Text
                myReader5 = cmd5.ExecuteReader()

                ' mfi takes the lABORABLE value of the slot, and only the exact text "0" is
                ' treated as non-working below.
                Do While myReader5.Read()
                    hef1 = myReader5("he1")
                    hes1 = myReader5("hs1")
                    hef2 = myReader5("he2")
                    hes2 = myReader5("hs2")
                    mfi = myReader5("lABORABLE")
                Loop
                myReader5.Close()
                myReader5 = Nothing
                dbCon.Close()

            Else

                Dim myReader5 As IDataReader

                Dim cmd5 As New MySqlCommand
                cmd5.Connection = dbCon
                ' The horarios row for the access schedule code gives hours per weekday, and hoy10
                ' picks the column prefix the same way wk10 does in the general path.
                cmd5.CommandText = "SELECT * FROM horarios where id = @id"
                cmd5.Parameters.AddWithValue("@id", If(acchorario10, ""))
                cmd5.CommandType = CommandType.Text
                myReader5 = cmd5.ExecuteReader()

                ' hoy10 is text while the Case labels are numbers. VB converts for the comparison,
                ' so "3" matches Case 3.
                Do While myReader5.Read()
                    Select Case hoy10

                        Case 1

                            hef1 = myReader5("lhe1")
                            hes1 = myReader5("lhs1")
                            hef2 = myReader5("lhe2")
                            hes2 = myReader5("lhs2")
                            mfi = myReader5("ll")
                        Case 2

                            hef1 = myReader5("mhe1")
                            hes1 = myReader5("mhs1")
                            hef2 = myReader5("mhe2")
                            hes2 = myReader5("mhs2")
                            mfi = myReader5("ml")
                        Case 3

                            hef1 = myReader5("xhe1")
                            hes1 = myReader5("xhs1")
                            hef2 = myReader5("xhe2")
                            hes2 = myReader5("xhs2")
                            mfi = myReader5("xl")
                        Case 4

                            hef1 = myReader5("jhe1")
                            hes1 = myReader5("jhs1")
                            hef2 = myReader5("jhe2")
                            hes2 = myReader5("jhs2")
                            mfi = myReader5("jl")
                        Case 5

                            hef1 = myReader5("vhe1")
                            hes1 = myReader5("vhs1")
                            hef2 = myReader5("vhe2")
                            hes2 = myReader5("vhs2")
                            mfi = myReader5("vl")
                        Case 6

                            hef1 = myReader5("she1")
                            hes1 = myReader5("shs1")
                            hef2 = myReader5("she2")
                            hes2 = myReader5("shs2")
                            mfi = myReader5("sl")
                        Case 7

                            hef1 = myReader5("dhe1")
                            hes1 = myReader5("dhs1")
                            hef2 = myReader5("dhe2")
                            hes2 = myReader5("dhs2")
                            mfi = myReader5("dl")

                    End Select

                Loop
                myReader5.Close()
                myReader5 = Nothing
            End If

            'miramos si es laboral
            If mfi = "0" Then

                ' A day whose laborable value is "0" refuses every pass, whatever the time.
                b10enprocesoa = False
                b10enprocesoa3 = True

                Exit Sub 'fuera de horario de validacion  usuario

            End If

            ' Reset before the window and password checks so that a grant from an earlier card
            ' read cannot carry over. It is set at the end when a window matched and any password
            ' asked was right.
            accporhora10 = False

            ' Both comparisons are strict, so the exact boundary time is outside. With hef1 08:00
            ' and hes1 15:00, 08:00 itself does not match, while any later time before 15:00 does.
            ' The two windows are checked independently, and each can only set the state, never
            ' clear it.
            If Date.Compare(fecha_hora, CDate(hef1)) > 0 And Date.Compare(fecha_hora, CDate(hes1)) < 0 Then
                'verificamos si esta en hora de fichaje
                num_menu_term_10 = "0,1,2,si"
            End If

            If Date.Compare(fecha_hora, CDate(hef2)) > 0 And Date.Compare(fecha_hora, CDate(hes2)) < 0 Then
                'verificamos si esta en hora de fichaje
                num_menu_term_10 = "0,1,2,si"
            End If

            ' A password is required when a window matched and the door zone's otpN text is "1".
            ' The state is set to "0,4", and the loop keeps the form responsive with DoEvents
            ' until another handler changes num_menu_term_10. The pass goes through only if that
            ' handler leaves the state at "0,1,2,si".
            Select Case puerta10
                Case "1"
                    If num_menu_term_10 = "0,1,2,si" And otp1.Text = "1" Then

                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        ' txt2 is never assigned, and VB joins Nothing as an empty string, so only
                        ' the prompt line is written.
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"
                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop


                    Else

                    End If
                Case "2"
                    If num_menu_term_10 = "0,1,2,si" And otp2.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"


                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop


                    Else

                    End If
                Case "3"
                    If num_menu_term_10 = "0,1,2,si" And otp3.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "4"
                    If num_menu_term_10 = "0,1,2,si" And otp4.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "5"
                    If num_menu_term_10 = "0,1,2,si" And otp5.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "6"
                    If num_menu_term_10 = "0,1,2,si" And otp6.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "7"
                    If num_menu_term_10 = "0,1,2,si" And otp7.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "8"
                    If num_menu_term_10 = "0,1,2,si" And otp8.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "9"
                    If num_menu_term_10 = "0,1,2,si" And otp9.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "10"
                    If num_menu_term_10 = "0,1,2,si" And otp10.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "11"
                    If num_menu_term_10 = "0,1,2,si" And otp11.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "12"
                    If num_menu_term_10 = "0,1,2,si" And otp12.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "13"
                    If num_menu_term_10 = "0,1,2,si" And otp13.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "14"
                    If num_menu_term_10 = "0,1,2,si" And otp14.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
                Case "15"
                    If num_menu_term_10 = "0,1,2,si" And otp15.Text = "1" Then
                        Dim txt1, txt2 As String
                        txt1 = StringLen20("Introduzca Password:")
                        resp_display10 = kbiomaxctl10.WriteDisplay(txt1 + txt2)
                        num_menu_term_10 = "0,4"

                        'esperamos a introducir clave
                        Do While num_menu_term_10 = "0,4"
                            Application.DoEvents()

                        Loop

                    Else

                    End If
            End Select

            ' The grant needs the state to still be "0,1,2,si": a window matched, and either no
            ' password was asked or the password handler restored that value. Any other value,
            ' including the "0,1,2,no" default, refuses the pass with the usual flag pair.
            If num_menu_term_10 = "0,1,2,si" Then accporhora10 = True
            If accporhora10 = False Then

                b10enprocesoa = False
                b10enprocesoa3 = True

                Exit Sub 'fuera de horario de validacion  usuario

            End If
            ' On a grant, tipo10 becomes "Fichaje". This branch writes no fichajes row itself.
            tipo10 = "Fichaje"
        End If


    End Sub

End Class
