' Handles one reading for user id x: it starts and finishes incidents, clocks the user in or out
' with lateness or earliness against the day's schedule, or decides whether a door opens by
' schedule and pass limits. The method reads and writes the shared menu state num_menu_term_1, so
' other handlers and earlier calls drive it through a sequence of steps, for example "0,0,2" and
' then "0,0,2,1" after the device asks to finish an open incident. Data comes from the MySQL
' tables Tipos_Incidencia, incidencias, usuarios, CALENDARIO, TRAMO_HORARIO and horarios. It is
' read through the shared connections dbCon, dbCon2 and dbCon4, each closed and reopened around
' its query. Results go to the incidencias, List_inc_temp and fichajes tables, to the device
' display, to the status bar and to the tray balloon. The access path writes no record: it only
' sets num_menu_term_1, the process flags and tipo, and it may wait in a DoEvents loop until a
' password step changes the menu state.
Imports System.ComponentModel
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Imports Interop.NBioBSPCOMLib
Imports System.Security.Cryptography
Imports KNet
Imports System.Web
Imports System.Data.SqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Runs one step for user id x. With tipo "Comprobando" nothing happens. With tipo "Incidencia"
   ''' the manual incident toggle runs. Any other tipo dispatches on num_menu_term_1 to the device
   ''' incident steps, the automatic incident, the door access check or the clocking path. Each path
   ''' ends with Exit Sub, Return or the end of the method before the next label, so only one of
   ''' them runs per call.
   ''' </summary>
   Private Sub anotar_fichaje(ByVal x As Integer)
        ' comando2 serves both the description lookup of case "0,0,2" and the one in the manual
        ' incident toggle. Only one of them runs per call, so its @id parameter is added once.
        Dim comando2 As MySqlCommand = New MySqlCommand
        ' Filled only on the access path, with today's pass count for x.
        Dim numero_pases_Actuales As Integer
        ' In the "Comprobando" state the call does nothing at all.
        If tipo = "Comprobando" Then

        Else


        ' Gets the description of the chosen incident type. When no row matches it stays Nothing
        ' and is written as an empty string through If(nom_inci, "").
        Dim nom_inci As String
        ' The ES value stored in fichajes: "Salida" when the user's df flag is "d" and "Entrada"
        ' when it is "f". Any other df leaves it Nothing, and it is stored as "".
        Dim hoy0 As String
        ' The user's current direction flag. After a successful insert it is flipped, so the next
        ' clocking of the same user goes the other way.
        Dim df As String
        ' Today's date with no time. It fills the fecha and Fecha_Final columns and is passed to
        ' the daily pass count.
        Dim fe As String = Format(Now.Date, "yyyy/MM/dd") ' esta es la cadena


        ' Keeps only the time of day: the TimeOfDay string is converted back into a Date, so
        ' CStr(hoy) gives a bare time, and the schedule comparisons below compare it against time
        ' values rather than full dates.
        Dim hoy As Date
        hoy = Now.TimeOfDay.ToString

            ' With tipo "Incidencia" the menu dispatch is skipped and execution falls through to
            ' the manual incident toggle after the End If.
            If tipo = "Incidencia" Then

            Else
                ' The connection is closed first because opening one that is already open throws.
                ' The same close-then-open pattern comes before every query below.
                If dbCon IsNot Nothing Then dbCon.Close()
                dbCon.Open()
                ' Logs the user id and the menu state being handled, which helps trace which
                ' branch ran.
                insertar_notificacion("Anotar fichaje: " & x & " " & num_menu_term_1, "0")
                ' In kiosk mode a menu state of "0" or "Codigo_1" is rewritten to "0,1,2" with
                ' door 1, which sends the call down the access path.
                If My.Settings.es_kiosko And num_menu_term_1 = "0" Then
                    num_menu_term_1 = "0,1,2"
                    puerta = "1"
                End If
                If My.Settings.es_kiosko And num_menu_term_1 = "Codigo_1" Then
                    num_menu_term_1 = "0,1,2"
                    puerta = "1"
                End If

                ' The menu state is a comma-separated trail of choices, set by other handlers and
                ' by earlier calls of this method. The Case chosen here decides which flow runs.
                Select Case num_menu_term_1
                    Case "0,0,2"
                        ' Case "0,0,2": an incident code inci_term1 was chosen on the device. Its
                        ' description is read first through the second connection.
                        If dbCon2 IsNot Nothing Then dbCon2.Close()
                        dbCon2.Open()
                        comando2.Connection = dbCon2
                        comando2.CommandText = "SELECT * FROM Tipos_Incidencia where id = @id;"
                        comando2.Parameters.AddWithValue("@id", CStr(inci_term1))
                        comando2.CommandType = CommandType.Text
                        Dim dr As IDataReader
                        ' If the lookup fails, "Error" is added to ListBox1 and the call ends with
                        ' nothing written and num_menu_term_1 unchanged.
                        Try
                            dr = comando2.ExecuteReader()
                        Catch
                            ListBox1.Items.Add("Error")
                            Return
                        End Try



                        ' If several rows matched, the last one read wins.
                        While dr.Read()
                            nom_inci = dr("descripcion")
                        End While

                        dr.Close()
                        dr = Nothing

                        dbCon2.Close()

                        If dbCon IsNot Nothing Then dbCon.Close()
                        dbCon.Open()
                        Dim comando3 As MySqlCommand = New MySqlCommand
                        comando3.Connection = dbCon
                        ' Looks for this user's open incidents. ORDER BY id makes the loop below
                        ' finish on the highest id, so the three fields describe the most recent
                        ' open incident.
                        comando3.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
                        comando3.Parameters.AddWithValue("@codusuario", x)
                        comando3.CommandType = CommandType.Text
                        Dim dr3 As IDataReader
                        ' A failed query is logged through insertar_notificacion and the call ends
                        ' with the menu state unchanged.
                        Try
                            dr3 = comando3.ExecuteReader()
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            Return
                        End Try


                        ' The fields are reset first, so that with no open incident estadoinc
                        ' stays "" and the Else branch inserts a new one. idi_ult_inci_term1 is a
                        ' class field because the confirmation step "0,0,2,1" later closes the
                        ' incident by that id.
                        idi_ult_inci_term1 = ""
                        inci_act_term1 = ""
                        estadoinc = ""
                        While dr3.Read()
                            ' A column read that fails is ignored, so a field may keep a value
                            ' from an earlier row.
                            Try
                                idi_ult_inci_term1 = dr3("id")
                                inci_act_term1 = dr3("incidencia")
                                estadoinc = dr3("estado")

                            Catch ex As Exception

                            End Try
                        End While

                        dr3.Close()
                        dr3 = Nothing

                        If estadoinc = "Iniciada" Then

                            ' A different incident is already open. The display asks whether to
                            ' finish it, nothing is written, and the state moves to "0,0,2,1", so
                            ' the next call closes the open one by its stored id. For example,
                            ' with incident 2 open and code 5 chosen, the screen names incident 2.
                            If inci_act_term1 <> inci_term1 Then

                                Dim lcd2 As String
                                lcd2 = KimLib01.StringLen20("Incidencia N. " + inci_act_term1)
                                Dim lcd As String
                                lcd = KimLib01.StringLen20("Iniciada, Finalizar?")
                                KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                                num_menu_term_1 = "0,0,2,1"
                                Exit Sub

                            End If

                            ' The same code is open again, so this call finishes it. The row found
                            ' above gets the type description, today's date, the current time and
                            ' estado 'Finalizada'.
                            Dim comando As MySqlCommand = New MySqlCommand
                            comando.CommandText = "update incidencias set Nombre_incidencia = @nombre, Fecha_Final = @fecha_final, hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            comando.Parameters.AddWithValue("@nombre", If(nom_inci, ""))
                            comando.Parameters.AddWithValue("@fecha_final", fe)
                            comando.Parameters.AddWithValue("@hora_final", CStr(hoy))
                            comando.Parameters.AddWithValue("@id", If(idi_ult_inci_term1, ""))
                            comando.CommandType = CommandType.Text
                            comando.Connection = dbCon

                            ' Runs on dbCon, which was opened at the start of the call.
                            comando.ExecuteNonQuery()
                            ' estinciden_term1 only feeds the status bar and the balloon text.
                            estinciden_term1 = "Fin"

                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                            ' Balloons are suppressed when no_globos is "1".
                            If My.Settings.no_globos <> "1" Then
                                If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
                            End If

                            ' "0,0,2,1,1" marks the incident step as done. It matches no Case
                            ' here, so a further call in that state would fall to Case Else and
                            ' the clocking path.
                            num_menu_term_1 = "0,0,2,1,1"
                            Exit Sub
                        Else
                            ' No incident is open, so a new row is inserted with estado 'Iniciada'
                            ' and the current date and time as its start. A later call with the
                            ' same code closes it.
                            Dim comando As MySqlCommand = New MySqlCommand
                            comando.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                            comando.Parameters.AddWithValue("@codusuario", CStr(x))
                            comando.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
                            comando.Parameters.AddWithValue("@fecha", fe)
                            comando.Parameters.AddWithValue("@hora_inicio", CStr(hoy))
                            comando.Parameters.AddWithValue("@incidencia", If(inci_term1, ""))
                            comando.CommandType = CommandType.Text
                            comando.Connection = dbCon

                            comando.ExecuteNonQuery()
                            estinciden_term1 = "Inicio"

                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)

                            num_menu_term_1 = "0,0,2,1,1"
                            Exit Sub
                        End If

                    ' Case "0,0,2,1": the user confirmed finishing the open incident shown
                    ' earlier. It is closed by the id saved in idi_ult_inci_term1, and only
                    ' hora_final and estado are set: Fecha_Final and Nombre_incidencia are not
                    ' written here. The status text names inci_term1, the code chosen on the
                    ' device, which can differ from the code of the row closed.
                    Case "0,0,2,1"
                        Dim comando As MySqlCommand = New MySqlCommand
                        comando.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                        comando.Parameters.AddWithValue("@hora_final", CStr(hoy))
                        comando.Parameters.AddWithValue("@id", If(idi_ult_inci_term1, ""))
                        comando.CommandType = CommandType.Text
                        comando.Connection = dbCon

                        comando.ExecuteNonQuery()
                        estinciden_term1 = "Fin"

                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)

                        num_menu_term_1 = "0,0,2,1,1"
                        ' After closing, the welcome screen for the user is shown before leaving.
                        ShowWelcome(nom_usu_term1)
                        Exit Sub

                    ' Case "0,0b,2": an automatic incident. Its length in minutes comes from
                    ' sacar_tiempo_inci_temp, and the row is written already finished, running
                    ' from now to now plus that length.
                    Case "0,0b,2"
                        tiemp_inci_term1 = sacar_tiempo_inci_temp(inci_term1)
                        dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read

                        ' Example: at 10:15 with a 30-minute incident this is today at 10:45. At
                        ' 23:50 with 20 minutes it is 00:10 of the next day, while fecha still
                        ' receives today's date.
                        Dim hou_inci_Final_term1 As Date = Now.AddMinutes(tiemp_inci_term1)

                        Dim comando As MySqlCommand = New MySqlCommand
                        comando.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                        comando.Parameters.AddWithValue("@codusuario", CStr(x))
                        comando.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
                        comando.Parameters.AddWithValue("@fecha", fe)
                        comando.Parameters.AddWithValue("@hora_inicio", CStr(hoy))
                        ' This value comes from Now.AddMinutes: only its time goes in, as into
                        ' hora_inicio.
                        comando.Parameters.AddWithValue("@hora_final", CStr(CDate(hou_inci_Final_term1.TimeOfDay.ToString)))
                        ' The code is stored with an "A" prefix, so code 3 becomes "A3". These
                        ' rows therefore differ from rows keyed by the bare code, such as those
                        ' the manual toggle looks up.
                        comando.Parameters.AddWithValue("@incidencia", "A" & inci_term1)
                        comando.CommandType = CommandType.Text
                        comando.Connection = dbCon
                        comando.ExecuteNonQuery()

                        ' List_inc_temp gets one row per automatic incident. @hora here is the
                        ' full end date and time, unlike hora_final above, which keeps only the
                        ' time.
                        Dim comando4 As MySqlCommand = New MySqlCommand
                        comando4.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                        comando4.Parameters.AddWithValue("@n_inci", If(inci_term1, ""))
                        comando4.Parameters.AddWithValue("@n_emple", If(nom_usu_term1, ""))
                        comando4.Parameters.AddWithValue("@hora", CStr(hou_inci_Final_term1))
                        comando4.CommandType = CommandType.Text
                        comando4.Connection = dbCon
                        comando4.ExecuteNonQuery()

                        ' For example, "Incidencia Automatica 30 min" for a 30-minute length.
                        estinciden_term1 = "Incidencia Automatica " & tiemp_inci_term1 & " min"

                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term1 & " Estado " & estinciden_term1 & " " & nom_usu_term1 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)

                        ' "0,0b,2,1,1" matches no Case, so a further call in that state would fall
                        ' to Case Else.
                        num_menu_term_1 = "0,0b,2,1,1"
                        Exit Sub

                    ' "0,2,1", "0,2,2,2,si" and any state not listed go to the clocking path.
                    ' "0,1,2" and "0,1,2,2,si" go to the door access check.
                    Case "0,2,1"
                        GoTo siguiente
                    Case "0,2,2,2,si"
                        GoTo siguiente

                    Case "0,1,2"
                        GoTo acceso
                    Case "0,1,2,2,si"
                        GoTo acceso
                    Case Else
                        GoTo siguiente
                End Select
            End If

            ' Manual incident toggle, reached only with tipo "Incidencia", since every Case above
            ' leaves by Exit Sub, Return or GoTo. It works on inci and textcompro2 rather than the
            ' device fields, and reads the description of inci first.
            If dbCon2 IsNot Nothing Then dbCon2.Close()
            dbCon2.Open()
            comando2.Connection = dbCon2
            comando2.CommandText = "SELECT * FROM Tipos_Incidencia where id = @id;"
            comando2.Parameters.AddWithValue("@id", CStr(inci))
            comando2.CommandType = CommandType.Text
            Dim dr5 As IDataReader
            ' On failure "Error" is listed and nothing is written.
            Try
                dr5 = comando2.ExecuteReader()
            Catch
                ListBox1.Items.Add("Error")
                Return
            End Try

            While dr5.Read()
                nom_inci = dr5("descripcion")
            End While

            dr5.Close()
            dr5 = Nothing

            dbCon2.Close()

            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim comando7 As MySqlCommand = New MySqlCommand
            comando7.Connection = dbCon
            ' Reads every incident of this user with code inci, whatever its state. There is no
            ' ORDER BY, so the values kept after the loop come from whichever row the server
            ' returns last.
            comando7.CommandText = "SELECT * FROM incidencias where (codusuario = @codusuario) and (incidencia = @incidencia);"
            comando7.Parameters.AddWithValue("@codusuario", CStr(x))
            comando7.Parameters.AddWithValue("@incidencia", CStr(inci))
            comando7.CommandType = CommandType.Text
            Dim dr7 As IDataReader
            Try
                dr7 = comando7.ExecuteReader()
            Catch
                ListBox1.Items.Add("Error " & Err.Description)
                Return
            End Try

            ' hora_ini stays Nothing when no row is read. In Visual Basic a Nothing string
            ' compares equal to "", which the test below uses to detect a first incident for this
            ' code.
            Dim hora_ini As String
            Dim hora_fin As String
            Dim id_inci As Integer
            While dr7.Read()
                hora_ini = ""
                hora_fin = Nothing
                id_inci = dr7("id")
                hora_ini = dr7("Hora_Inicio")
                ' Reading Hora_final into a String throws when the column is NULL. The empty Catch
                ' then leaves hora_fin as Nothing, which the test below treats as still open.
                Try
                    hora_fin = dr7("Hora_final")
                Catch

                End Try
            End While

            dr7.Close()
            dbCon.Close()
            dr7 = Nothing

            ' There are three outcomes. With no earlier row for this code, a new open row is
            ' inserted. When the last row has no end time, it is closed now. When the last row is
            ' already closed, a new one is started that also stores the type name.
            If hora_ini = "" Then
                If dbCon IsNot Nothing Then dbCon.Close()
                dbCon.Open()
                Dim comando8 As MySqlCommand = New MySqlCommand
                ' hora_final is written as '' and estado is not set in this insert, so the next
                ' toggle finds this row open through its empty end time.
                comando8.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia) values(@codusuario,@usuario,@fecha,@hora_inicio,'',@incidencia)"
                comando8.Parameters.AddWithValue("@codusuario", CStr(x))
                comando8.Parameters.AddWithValue("@usuario", textcompro2.Text)
                comando8.Parameters.AddWithValue("@fecha", fe)
                comando8.Parameters.AddWithValue("@hora_inicio", CStr(hoy))
                comando8.Parameters.AddWithValue("@incidencia", CStr(inci))
                comando8.CommandType = CommandType.Text
                comando8.Connection = dbCon
                comando8.ExecuteNonQuery()
                dbCon.Close()
                inciden = "Inicio"

                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci & " - " & nom_inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo PRO 2 - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci & " - " & nom_inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                ' On this path the balloon is shown without checking no_globos.
                NotifyIcon1.ShowBalloonTip(1000)
            ElseIf hora_fin = Nothing Or hora_fin = "" Then
                If dbCon IsNot Nothing Then dbCon.Close()
                dbCon.Open()
                Dim comando9 As MySqlCommand = New MySqlCommand
                ' Closes that row with today's date, the current time and the type name. estado is
                ' not changed here.
                comando9.CommandText = "update incidencias set Nombre_incidencia = @nombre, Fecha_Final = @fecha_final, hora_final= @hora_final Where ID = @id"
                comando9.Parameters.AddWithValue("@nombre", If(nom_inci, ""))
                comando9.Parameters.AddWithValue("@fecha_final", fe)
                comando9.Parameters.AddWithValue("@hora_final", CStr(hoy))
                comando9.Parameters.AddWithValue("@id", CStr(id_inci))
                comando9.CommandType = CommandType.Text
                comando9.Connection = dbCon
                comando9.ExecuteNonQuery()
                dbCon.Close()
                inciden = "Fin"

                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci & " - " & nom_inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo PRO 2 - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci & " - " & nom_inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                NotifyIcon1.ShowBalloonTip(1000)
            Else
                If dbCon IsNot Nothing Then dbCon.Close()
                dbCon.Open()
                Dim comando10 As MySqlCommand = New MySqlCommand
                ' The previous incident with this code is closed, so a new open row is started and
                ' the type name is stored at once.
                comando10.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,nombre_incidencia) values(@codusuario,@usuario,@fecha,@hora_inicio,'',@incidencia,@nombre)"
                comando10.Parameters.AddWithValue("@codusuario", CStr(x))
                comando10.Parameters.AddWithValue("@usuario", textcompro2.Text)
                comando10.Parameters.AddWithValue("@fecha", fe)
                comando10.Parameters.AddWithValue("@hora_inicio", CStr(hoy))
                comando10.Parameters.AddWithValue("@incidencia", CStr(inci))
                comando10.Parameters.AddWithValue("@nombre", If(nom_inci, ""))
                comando10.CommandType = CommandType.Text
                comando10.Connection = dbCon
                comando10.ExecuteNonQuery()
                dbCon.Close()
                inciden = "Inicio"

                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo PRO 2 - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci & " - " & nom_inci & " Estado " & inciden & " " & textcompro2.Text & " a las " & Now.ToString
                NotifyIcon1.ShowBalloonTip(1000)
            End If
            ' The incident toggle writes no clocking record.
            Exit Sub

        ' Clocking path. A user with an open incident ('Iniciada') cannot clock: the display
        ' offers to finish it and the state becomes "0,0,2,1", so the next call closes that
        ' incident instead of clocking.
        siguiente:
            If dbCon4 IsNot Nothing Then dbCon4.Close()
            dbCon4.Open()
            Dim comando3d As MySqlCommand = New MySqlCommand
            comando3d.Connection = dbCon4
            comando3d.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario AND estado = 'Iniciada' ORDER BY id"
            comando3d.Parameters.AddWithValue("@codusuario", x)
            comando3d.CommandType = CommandType.Text
            Dim dr3d As IDataReader
            Try
                dr3d = comando3d.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Return
            End Try

            ' estadoinc starts as "Finalizada", so with no open rows the block below is skipped.
            ' Otherwise the last row read, the highest id, supplies the id and code used in the
            ' prompt.
            estadoinc = "Finalizada"
            While dr3d.Read()
                Try
                    idi_ult_inci_term1 = dr3d("id")
                    inci_act_term1 = dr3d("incidencia")
                    estadoinc = dr3d("estado")

                Catch ex As Exception

                End Try
            End While

            dr3d.Close()
            dr3d = Nothing
            dbCon4.Close()


            If estadoinc = "Iniciada" Then


                Dim lcd2 As String
                lcd2 = KimLib01.StringLen20("Incidencia N. " + inci_act_term1)
                Dim lcd As String
                lcd = KimLib01.StringLen20("Iniciada, Finalizar?")
                KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                num_menu_term_1 = "0,0,2,1"
                ' seg_fich is set to "1" when clocking is held back by an open incident.
                seg_fich = "1"

                Exit Sub
            End If

            If dbCon4 IsNot Nothing Then dbCon4.Close()
            dbCon4.Open()
            Dim comando2d As MySqlCommand = New MySqlCommand
            comando2d.Connection = dbCon4
            ' Reads the user's schedule code and df flag. df "d" makes this clocking an exit and
            ' "f" an entry. Estado is set the same way and drives both the lateness calculation
            ' and the welcome screen.
            comando2d.CommandText = "SELECT * FROM usuarios where id = @id"
            comando2d.Parameters.AddWithValue("@id", x)
            comando2d.CommandType = CommandType.Text
            Dim dr2d As IDataReader
            Try
                dr2d = comando2d.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Return
            End Try


            While dr2d.Read()
                nhorariora_usu_term1 = dr2d("horario")
                df = dr2d("df")
                If df = "d" Then
                    hoy0 = "Salida"
                    Estado = "Salida"
                Else

                End If
                If df = "f" Then
                    hoy0 = "Entrada"
                    Estado = "Entrada"
                Else

                End If
            End While

            dr2d.Close()
            dr2d = Nothing
            dbCon4.Close()

            Dim hoyd As Date
            ' Only the weekday of today's date is used.
            hoyd = Now.Date
            ' Weekday with FirstDayOfWeek.Monday numbers Monday as 1 and Sunday as 7, so Case 1
            ' below reads the Monday columns, and Case 0 is never hit on this path.
            Dim dia_semanad As String = Weekday(hoyd, FirstDayOfWeek.Monday)


            'Buscar tramo horario
            Dim he1d As String
            ' he1/hs1 and he2/hs2 are the start and end of the first and second time windows of
            ' today's slot. They stay Nothing if no slot row is found, and the Select below
            ' detects that through hs1d.
            Dim hs1d As String
            Dim he2d As String
            Dim hs2d As String
            Dim lanorabled As String


            ' With Usar_calendario the day's slot comes from the calendar named by the user's
            ' schedule code. Otherwise it comes from the weekday columns of that schedule's
            ' horarios row.
            If My.Settings.Usar_calendario = True Then

                Dim mesd As String
                ' diad is today's day number as text, for example "7", and is compared with each
                ' calendar cell.
                mesd = Now.Month
                Dim diad As String
                diad = Now.Day
                Dim mes_paso2d As String


                ' CALENDARIO rows are keyed by the upper-case Spanish month name, so Now.Month 3
                ' becomes "MARZO".
                Select Case mesd
                    Case "1"
                        mes_paso2d = "ENERO"
                    Case "2"
                        mes_paso2d = "FEBRERO"
                    Case "3"
                        mes_paso2d = "MARZO"
                    Case "4"
                        mes_paso2d = "ABRIL"
                    Case "5"
                        mes_paso2d = "MAYO"
                    Case "6"
                        mes_paso2d = "JUNIO"
                    Case "7"
                        mes_paso2d = "JULIO"
                    Case "8"
                        mes_paso2d = "AGOSTO"
                    Case "9"
                        mes_paso2d = "SEPTIEMBRE"
                    Case "10"
                        mes_paso2d = "OCTUBRE"
                    Case "11"
                        mes_paso2d = "NOVIEMBRE"
                    Case "12"
                        mes_paso2d = "DICIEMBRE"

                End Select

                Dim tramohorariod As String

                If dbCon4 IsNot Nothing Then dbCon4.Close()
                dbCon4.Open()
                Dim comando3dd As MySqlCommand = New MySqlCommand
                comando3dd.Connection = dbCon4
                comando3dd.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                comando3dd.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term1, ""))
                comando3dd.Parameters.AddWithValue("@mes", If(mes_paso2d, ""))
                comando3dd.CommandType = CommandType.Text
                Dim dr3dd As IDataReader = comando3dd.ExecuteReader()

                ' Each calendar row has 42 cells, named by the letters L, M, X, J, V, S, D and the
                ' numbers 1 to 6. Each ___ column holds the day number shown in a cell and its
                ' n___ partner holds that cell's slot code. The first cell equal to today's day
                ' number gives the code: if X___2 holds 12 and today is the 12th, Xn___2 is taken.
                ' If several rows match, the last row read wins.
                While dr3dd.Read()
                    If dr3dd("L___1") = diad Then
                        tramohorariod = dr3dd("Ln___1")
                    ElseIf dr3dd("M___1") = diad Then
                        tramohorariod = dr3dd("Mn___1")
                    ElseIf dr3dd("X___1") = diad Then
                        tramohorariod = dr3dd("Xn___1")
                    ElseIf dr3dd("J___1") = diad Then
                        tramohorariod = dr3dd("Jn___1")
                    ElseIf dr3dd("V___1") = diad Then
                        tramohorariod = dr3dd("Vn___1")
                    ElseIf dr3dd("S___1") = diad Then
                        tramohorariod = dr3dd("Sn___1")
                    ElseIf dr3dd("D___1") = diad Then
                        tramohorariod = dr3dd("Dn___1")
                    ElseIf dr3dd("L___2") = diad Then
                        tramohorariod = dr3dd("Ln___2")
                    ElseIf dr3dd("M___2") = diad Then
                        tramohorariod = dr3dd("Mn___2")
                    ElseIf dr3dd("X___2") = diad Then
                        tramohorariod = dr3dd("Xn___2")
                    ElseIf dr3dd("J___2") = diad Then
                        tramohorariod = dr3dd("Jn___2")
                    ElseIf dr3dd("V___2") = diad Then
                        tramohorariod = dr3dd("Vn___2")
                    ElseIf dr3dd("S___2") = diad Then
                        tramohorariod = dr3dd("Sn___2")
                    ElseIf dr3dd("D___2") = diad Then
                        tramohorariod = dr3dd("Dn___2")
                    ElseIf dr3dd("L___3") = diad Then
                        tramohorariod = dr3dd("Ln___3")
                    ElseIf dr3dd("M___3") = diad Then
                        tramohorariod = dr3dd("Mn___3")
                    ElseIf dr3dd("X___3") = diad Then
                        tramohorariod = dr3dd("Xn___3")
                    ElseIf dr3dd("J___3") = diad Then
                        tramohorariod = dr3dd("Jn___3")
                    ElseIf dr3dd("V___3") = diad Then
                        tramohorariod = dr3dd("Vn___3")
                    ElseIf dr3dd("S___3") = diad Then
                        tramohorariod = dr3dd("Sn___3")
                    ElseIf dr3dd("D___3") = diad Then
                        tramohorariod = dr3dd("Dn___3")
                    ElseIf dr3dd("L___4") = diad Then
                        tramohorariod = dr3dd("Ln___4")
                    ElseIf dr3dd("M___4") = diad Then
                        tramohorariod = dr3dd("Mn___4")
                    ElseIf dr3dd("X___4") = diad Then
                        tramohorariod = dr3dd("Xn___4")
                    ElseIf dr3dd("J___4") = diad Then
                        tramohorariod = dr3dd("Jn___4")
                    ElseIf dr3dd("V___4") = diad Then
                        tramohorariod = dr3dd("Vn___4")
                    ElseIf dr3dd("S___4") = diad Then
                        tramohorariod = dr3dd("Sn___4")
                    ElseIf dr3dd("D___4") = diad Then
                        tramohorariod = dr3dd("Dn___4")
                    ElseIf dr3dd("L___5") = diad Then
                        tramohorariod = dr3dd("Ln___5")
                    ElseIf dr3dd("M___5") = diad Then
                        tramohorariod = dr3dd("Mn___5")
                    ElseIf dr3dd("X___5") = diad Then
                        tramohorariod = dr3dd("Xn___5")
                    ElseIf dr3dd("J___5") = diad Then
                        tramohorariod = dr3dd("Jn___5")
                    ElseIf dr3dd("V___5") = diad Then
                        tramohorariod = dr3dd("Vn___5")
                    ElseIf dr3dd("S___5") = diad Then
                        tramohorariod = dr3dd("Sn___5")
                    ElseIf dr3dd("D___5") = diad Then
                        tramohorariod = dr3dd("Dn___5")
                    ElseIf dr3dd("L___6") = diad Then
                        tramohorariod = dr3dd("Ln___6")
                    ElseIf dr3dd("M___6") = diad Then
                        tramohorariod = dr3dd("Mn___6")
                    ElseIf dr3dd("X___6") = diad Then
                        tramohorariod = dr3dd("Xn___6")
                    ElseIf dr3dd("J___6") = diad Then
                        tramohorariod = dr3dd("Jn___6")
                    ElseIf dr3dd("V___6") = diad Then
                        tramohorariod = dr3dd("Vn___6")
                    ElseIf dr3dd("S___6") = diad Then
                        tramohorariod = dr3dd("Sn___6")
                    ElseIf dr3dd("D___6") = diad Then
                        tramohorariod = dr3dd("Dn___6")
                    Else

                    End If


                End While
                dr3dd.Close()
                dr3dd = Nothing
                dbCon4.Close()

                ' Decoded as on the access path: the second character, with a to r meaning 10 to
                ' 27, plus one gives the TRAMO_HORARIO ID. For example, "f" gives 15 and then ID
                ' 16.
                tramohorariod = Trim(Mid(tramohorariod, 2, 1))
                If tramohorariod = "a" Then
                    tramohorariod = "10"
                ElseIf tramohorariod = "b" Then
                    tramohorariod = "11"
                ElseIf tramohorariod = "c" Then
                    tramohorariod = "12"
                ElseIf tramohorariod = "d" Then
                    tramohorariod = "13"
                ElseIf tramohorariod = "e" Then
                    tramohorariod = "14"
                ElseIf tramohorariod = "f" Then
                    tramohorariod = "15"
                ElseIf tramohorariod = "g" Then
                    tramohorariod = "16"
                ElseIf tramohorariod = "h" Then
                    tramohorariod = "17"
                ElseIf tramohorariod = "i" Then
                    tramohorariod = "18"
                ElseIf tramohorariod = "j" Then
                    tramohorariod = "19"
                ElseIf tramohorariod = "k" Then
                    tramohorariod = "20"
                ElseIf tramohorariod = "l" Then
                    tramohorariod = "21"
                ElseIf tramohorariod = "m" Then
                    tramohorariod = "22"
                ElseIf tramohorariod = "n" Then
                    tramohorariod = "23"
                ElseIf tramohorariod = "o" Then
                    tramohorariod = "24"
                ElseIf tramohorariod = "p" Then
                    tramohorariod = "25"
                ElseIf tramohorariod = "q" Then
                    tramohorariod = "26"
                ElseIf tramohorariod = "r" Then
                    tramohorariod = "27"

                End If
                ' When no code was found, the increment is skipped and "" is sent as the slot ID.
                If tramohorariod <> "" Then tramohorariod = Int(tramohorariod) + 1



                If dbCon4 IsNot Nothing Then dbCon4.Close()
                dbCon4.Open()
                Dim comando6d As MySqlCommand = New MySqlCommand
                comando6d.Connection = dbCon4
                ' One slot row gives both windows and the working-day flag.
                comando6d.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                comando6d.Parameters.AddWithValue("@id", tramohorariod)
                comando6d.CommandType = CommandType.Text
                Dim dr6d As IDataReader = comando6d.ExecuteReader()
                While dr6d.Read()
                    he1d = dr6d("he1")
                    hs1d = dr6d("hs1")
                    he2d = dr6d("he2")
                    hs2d = dr6d("hs2")
                    lanorabled = dr6d("lABORABLE")


                End While

                dr6d.Close()
                dr6d = Nothing
                dbCon4.Close()

            Else
                'Buscar tramo horario en la tabla horarios
                If dbCon4 IsNot Nothing Then dbCon4.Close()
                dbCon4.Open()
                Dim comando6d As MySqlCommand = New MySqlCommand
                comando6d.Connection = dbCon4
                ' Without the calendar, the horarios row for the user's schedule code holds one
                ' set of columns per weekday, and dia_semanad picks the set.
                comando6d.CommandText = "SELECT * FROM horarios where id = @id"
                comando6d.Parameters.AddWithValue("@id", If(nhorariora_usu_term1, ""))
                comando6d.CommandType = CommandType.Text
                Dim dr6d As IDataReader = comando6d.ExecuteReader()
                While dr6d.Read()

                    Select Case dia_semanad

                        Case 1
                            'lunes
                            he1d = dr6d("lhe1")
                            hs1d = dr6d("lhs1")
                            he2d = dr6d("lhe2")
                            hs2d = dr6d("lhs2")
                            lanorabled = dr6d("ll")

                        Case 2
                            'martes
                            he1d = dr6d("mhe1")
                            hs1d = dr6d("mhs1")
                            he2d = dr6d("mhe2")
                            hs2d = dr6d("mhs2")
                            lanorabled = dr6d("ml")


                        Case 3
                            'miercoles
                            he1d = dr6d("xhe1")
                            hs1d = dr6d("xhs1")
                            he2d = dr6d("xhe2")
                            hs2d = dr6d("xhs2")
                            lanorabled = dr6d("xl")

                        Case 4
                            'jueves
                            he1d = dr6d("jhe1")
                            hs1d = dr6d("jhs1")
                            he2d = dr6d("jhe2")
                            hs2d = dr6d("jhs2")
                            lanorabled = dr6d("jl")

                        Case 5
                            'viernes
                            he1d = dr6d("vhe1")
                            hs1d = dr6d("vhs1")
                            he2d = dr6d("vhe2")
                            hs2d = dr6d("vhs2")
                            lanorabled = dr6d("vl")


                        Case 6
                            'sabado
                            he1d = dr6d("she1")
                            hs1d = dr6d("shs1")
                            he2d = dr6d("she2")
                            hs2d = dr6d("shs2")
                            lanorabled = dr6d("sl")

                        Case 7
                            'domingo
                            he1d = dr6d("dhe1")
                            hs1d = dr6d("dhs1")
                            he2d = dr6d("dhe2")
                            hs2d = dr6d("dhs2")
                            lanorabled = dr6d("dl")

                        Case 0
                            'domingo
                            he1d = dr6d("dhe1")
                            hs1d = dr6d("dhs1")
                            he2d = dr6d("dhe2")
                            hs2d = dr6d("dhs2")
                            lanorabled = dr6d("dl")

                    End Select

                End While
                dr6d.Close()
                dr6d = Nothing
                dbCon4.Close()
            End If

            ' For an Entrada, the first window counts until hs1 and the second until hs2. Inside a
            ' window, arriving after the start is late and arriving at or before it is early.
            ' After hs2, neither branch runs, and retraso and anticipo are both stored as 00:00,
            ' as they are when no slot was found for today (the hours then stay unset).
            ' In both cases the display shows the current date and time.
            retraso = CDate("00:00")
            anticipo = CDate("00:00")
            tiempo_fichaje_term1 = Now().ToString
            Select Case If(hs1d Is Nothing, "", Estado)
                Case "Entrada"

                    ' Example: he1 09:00, hs1 14:00 and an arrival at 09:10. The arrival is inside
                    ' the first window and after its start, so retraso = sTiempo(09:00, 09:10). In
                    ' every sTiempo call here the earlier time is the first argument.
                    If hoy < hs1d Then
                        If hoy > he1d Then
                            'llega tarde


                            Dim hor_comp3d As Date
                            hor_comp3d = CType(he1d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hor_comp3d, hoy)
                            retraso = tiemp_tras_paso3d
                            ' With mostrar_llt_sp set to "1" the shown text states the lateness or
                            ' earliness. Otherwise it is the current date and time.
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Llega Tarde " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If
                            anticipo = CDate("00:00")

                        Else
                            'llega pronto
                            Dim hor_comp3d As Date
                            hor_comp3d = CType(he1d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hoy, hor_comp3d)
                            retraso = CDate("00:00")


                            anticipo = tiemp_tras_paso3d
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Llega Pronto " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If


                        End If

                    ElseIf hoy < hs2d Then
                        ' Example: hs1 14:00, he2 16:00, hs2 20:00 and an arrival at 15:00. The
                        ' arrival is in the second window and not after its start, so it counts as
                        ' early and anticipo = sTiempo(15:00, 16:00).
                        If hoy > he2d Then
                            'llega tarde


                            Dim hor_comp3d As Date
                            hor_comp3d = CType(he2d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hor_comp3d, hoy)
                            retraso = tiemp_tras_paso3d
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Llega Tarde " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If

                            anticipo = CDate("00:00")

                        Else
                            'llega pronto
                            Dim hor_comp3d As Date
                            hor_comp3d = CType(he2d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hoy, hor_comp3d)
                            retraso = CDate("00:00")


                            anticipo = tiemp_tras_paso3d
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Llega Pronto " & tiemp_tras_paso3d

                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If

                        End If

                    Else
                    End If

                ' Salida: before the second window's start, the exit is measured against hs1, and
                ' after it against hs2. Leaving before the end stores the gap in retraso, and
                ' leaving at or after the end stores it in anticipo. An exit at exactly he2
                ' matches neither branch and keeps 00:00.
                Case "Salida"

                    ' Example: hs1 14:00, he2 16:00 and an exit at 13:30. The exit is before he2
                    ' and before hs1, so retraso = sTiempo(13:30, 14:00) and the text reads "Sale
                    ' Pronto".
                    If hoy < he2d Then
                        If hoy < hs1d Then
                            'sale pronto

                            Dim hor_comp3d As Date
                            hor_comp3d = CType(hs1d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hoy, hor_comp3d)
                            retraso = tiemp_tras_paso3d

                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Sale Pronto " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If

                            anticipo = CDate("00:00")

                        Else
                            'sale tarde
                            Dim hor_comp3d As Date
                            hor_comp3d = CType(hs1d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hor_comp3d, hoy)
                            retraso = CDate("00:00")

                            anticipo = tiemp_tras_paso3d
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Sale Tarde " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If

                        End If

                    ElseIf hoy > he2d Then
                        ' Example: he2 16:00, hs2 20:00 and an exit at 20:15. The exit is after
                        ' he2 but not before hs2, so it counts as leaving late and anticipo =
                        ' sTiempo(20:00, 20:15).
                        If hoy < hs2d Then
                            'sale pronto
                            Dim hor_comp3d As Date
                            hor_comp3d = CType(hs2d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hoy, hor_comp3d)
                            retraso = tiemp_tras_paso3d

                            anticipo = CDate("00:00")
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Sale Pronto " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If

                        Else


                            'sale tarde

                            Dim hor_comp3d As Date
                            hor_comp3d = CType(hs2d, Date)
                            Dim tiemp_tras_paso3d As Date = sTiempo(hor_comp3d, hoy)
                            retraso = CDate("00:00")

                            anticipo = tiemp_tras_paso3d
                            If My.Settings.mostrar_llt_sp = "1" Then
                                tiempo_fichaje_term1 = "Sale Tarde " & tiemp_tras_paso3d
                            Else
                                tiempo_fichaje_term1 = Now().ToString
                            End If

                        End If

                    Else

                    End If

            End Select

            ' The welcome dialog comes before the clocking is saved. ShowDialog is modal, so the
            ' insert below waits until the form is closed. Errors in this block are swallowed and
            ' do not stop the clocking.
            If My.Settings.mostrar_bienv = "1" Then
                Try


                    ' With temp "1" the timer interval is Configuracion.tiempo in seconds, so "5"
                    ' gives 5000 ms. A non-numeric value throws, and the outer Catch then skips
                    ' the dialog.
                    If My.Settings.temp = "1" Then
                        bienv.Timer1.Interval = Int(Configuracion.tiempo.Text) * 1000
                        bienv.Timer1.Enabled = True
                    Else
                        bienv.Timer1.Enabled = False
                    End If
                    cargar_Datos_para_bienv(x)

                    ' Any Estado other than "Entrada" shows the exit picture.
                    If Estado = "Entrada" Then
                        bienv.entrada.Visible = True
                        bienv.salida.Visible = False
                    Else
                        bienv.entrada.Visible = False
                        bienv.salida.Visible = True
                    End If

                    bienv.Refresh()
                    bienv.PictureBox2.Refresh()
                    Try
                        bienv.ShowDialog()
                    Catch

                    End Try
                Catch ex As Exception

                End Try


            End If

            ' Saves the clocking with Tipo 'A', the time-only hora, both differences, and the
            ' local and TPV numbers from the form.
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim comando5 As MySqlCommand = New MySqlCommand

            comando5.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES,Tipo,Local,TPV) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es,'A',@local,@tpv)"
            comando5.Parameters.AddWithValue("@codusuario", CStr(x))
            comando5.Parameters.AddWithValue("@usuario", If(nom_usu_term1, ""))
            comando5.Parameters.AddWithValue("@fecha", fe)
            comando5.Parameters.AddWithValue("@hora", CStr(hoy))
            comando5.Parameters.AddWithValue("@retraso", CStr(retraso))
            comando5.Parameters.AddWithValue("@anticipo", CStr(anticipo))
            comando5.Parameters.AddWithValue("@es", If(hoy0, ""))
            comando5.Parameters.AddWithValue("@local", Nlocal.Text)
            comando5.Parameters.AddWithValue("@tpv", ntpv.Text)
            comando5.CommandType = CommandType.Text
            comando5.Connection = dbCon
            ' fichaje_guardado separates the two possible failures in the Try. If the insert
            ' fails, the error is logged and the method exits. If the insert succeeded but the df
            ' update fails, the error is ignored and the status is still shown.
            Dim fichaje_guardado As Boolean = False
            Try
                comando5.ExecuteNonQuery()
                fichaje_guardado = True

                If dbCon2 IsNot Nothing Then dbCon2.Close()
                dbCon2.Open()
                ' df is flipped, d to f and f to d, so the next clocking of this user goes in the
                ' other direction. Example: df "f" records an Entrada now and stores "d", which
                ' makes the next clocking a Salida.
                If df = "d" Then
                    hoy0 = "Salida"
                    Dim comando3 As MySqlCommand = New MySqlCommand

                    comando3.CommandText = "update usuarios set DF= 'f' Where ID = @id"
                    comando3.Parameters.AddWithValue("@id", CStr(x))
                    comando3.CommandType = CommandType.Text
                    comando3.Connection = dbCon2

                    comando3.ExecuteNonQuery()
                    Estado = "Salida"

                Else

                End If
                If df = "f" Then
                    hoy0 = "Entrada"
                    Dim comando3 As MySqlCommand = New MySqlCommand
                    comando3.CommandText = "update usuarios set DF= 'd' Where ID = @id"
                    comando3.Parameters.AddWithValue("@id", CStr(x))
                    comando3.CommandType = CommandType.Text
                    comando3.Connection = dbCon2

                    comando3.ExecuteNonQuery()
                    Estado = "Entrada"
                Else

                End If
                dbCon2.Close()
            Catch ex As Exception
                If Not fichaje_guardado Then
                    insertar_notificacion("Error " & ex.ToString, "0")
                    dbCon.Close()
                    Exit Sub
                End If
            End Try

            dbCon.Close()

            ' Estado holds "Entrada" or "Salida" from the df value read for this clocking.
            ToolStripStatusLabel1.Text = "Ultimo registro " & Estado & " " & nom_usu_term1 & " a las " & Now.ToString
            NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
            NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado & " " & nom_usu_term1 & " a las " & Now.ToString
            If My.Settings.no_globos <> "1" Then NotifyIcon1.ShowBalloonTip(1000)
            ' ult_id1 and ult_hora1 keep the user and the moment of the last saved clocking.
            ult_id1 = x
            ult_hora1 = Now()

            Exit Sub

        acceso:
        ' Access path: decides whether door puerta opens for user x and writes no clocking row.
        ' The state starts as "0,1,2,no" and becomes "0,1,2,si" only if the time falls inside a
        ' window, which the final check reads.
        num_menu_term_1 = "0,1,2,no"
        insertar_notificacion("Anotar Fichaje: " & x & " Puerta: " & puerta, "0")
        ' Each door 1 to 15 has an enabled flag siacczN and a schedule code hacczN. A door whose
        ' flag is not 1 ends the call after setting b2enprocesoa to False and b2enprocesoa3 to
        ' True. A puerta outside 1 to 15 keeps whatever acchorario held before.
        Select Case puerta
            Case "1"

                If siaccz1 = 1 Then
                    acchorario = haccz1
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz1 = " & siaccz1 & " - Ok", "0")
                Else

                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz1 = " & siaccz1 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "2"

                If siaccz2 = 1 Then
                    acchorario = haccz2
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz2 = " & siaccz2 & " - Ok", "0")
                Else

                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz2 = " & siaccz2 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "3"

                If siaccz3 = 1 Then
                    acchorario = haccz3
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz3 = " & siaccz3 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz3 = " & siaccz3 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If

            Case "4"
                If siaccz4 = 1 Then
                    acchorario = haccz4
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz4 = " & siaccz4 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz4 = " & siaccz4 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "5"
                If siaccz5 = 1 Then
                    acchorario = haccz5
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz5 = " & siaccz5 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz5 = " & siaccz5 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "6"
                If siaccz6 = 1 Then
                    acchorario = haccz6
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz6 = " & siaccz6 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz6 = " & siaccz6 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "7"
                If siaccz7 = 1 Then
                    acchorario = haccz7
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz7 = " & siaccz7 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz7 = " & siaccz7 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "8"
                If siaccz8 = 1 Then
                    acchorario = haccz8
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz8 = " & siaccz8 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz8 = " & siaccz8 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "9"
                If siaccz9 = 1 Then
                    acchorario = haccz9
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz9 = " & siaccz9 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz9 = " & siaccz9 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "10"
                If siaccz10 = 1 Then
                    acchorario = haccz10
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz10 = " & siaccz10 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz10 = " & siaccz10 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "11"
                If siaccz11 = 1 Then
                    acchorario = haccz11
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz11 = " & siaccz11 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz11 = " & siaccz11 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "12"
                If siaccz12 = 1 Then
                    acchorario = haccz12
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz12 = " & siaccz12 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz12 = " & siaccz12 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "13"
                If siaccz13 = 1 Then
                    acchorario = haccz13
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz13 = " & siaccz13 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz13 = " & siaccz13 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "14"
                If siaccz14 = 1 Then
                    acchorario = haccz14
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz14 = " & siaccz14 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz14 = " & siaccz14 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case "15"
                If siaccz15 = 1 Then
                    acchorario = haccz15
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz15 = " & siaccz15 & " - Ok", "0")
                Else
                    insertar_notificacion("Anotar Fichaje: " & x & " Puerta: siaccz15 = " & siaccz15 & " - No", "0")
                    b2enprocesoa = False
                    b2enprocesoa3 = True

                    Exit Sub
                End If
            Case Else

        End Select

      
        'leer horario'
        insertar_notificacion("Anotar Fichaje: " & x & " acchorario = " & acchorario, "0")

        ' Today's passes for x are counted with the date fe.
        numero_pases_Actuales = buscar_numero_pases_dia(x, fe, "")
        insertar_notificacion("Anotar Fichaje: " & x & " numero_pases_Actuales_dia = " & numero_pases_Actuales & " maximos acc_dia = " & max_acc_dia_1, "0")

        ' Daily limit: a max_acc_dia_1 of 0 or less means no limit, and reaching the limit denies
        ' access. With a limit of 4 and 4 passes already today, the call ends with enprocesoa
        ' False and enprocesoa3 True. These are not the b2 fields used for a disabled door.
        If max_acc_dia_1 > 0 Then
            If numero_pases_Actuales >= Int(max_acc_dia_1) Then
                enprocesoa = False
                enprocesoa3 = True

                Exit Sub
            End If
        Else

        End If

        Dim numero_pases_Actuales_mes As Integer
        numero_pases_Actuales_mes = buscar_numero_pases_mes(x)

        Dim numero_pases_Actuales_semana As Integer
        ' The weekly count is read inside a Try. If it throws, the count stays 0 and the weekly
        ' limit cannot trigger.
        Try

            numero_pases_Actuales_semana = buscar_numero_pases_semana(x)
        Catch
        End Try

        insertar_notificacion("Anotar Fichaje: " & x & " numero_pases_Actuales_mes = " & numero_pases_Actuales_mes & " maximos acc_mes = " & max_acc_mes_1, "0")

        ' Monthly limit, under the same rule as the daily one: 0 or less means no limit.
        If max_acc_mes_1 > 0 Then
            If numero_pases_Actuales_mes >= Int(max_acc_mes_1) Then
                enprocesoa = False
                enprocesoa3 = True

                Exit Sub
            End If
        Else

        End If


        'leer num pases historial semana
        If max_acc_semana_1 > 0 Then
            If numero_pases_Actuales_semana >= Int(max_acc_semana_1) Then
                enprocesoa = False
                enprocesoa3 = True

                Exit Sub
            End If
        Else

        End If

        '--- ver la hora esta dentro de intervalos de acceso


        Dim dia_semana As String

        ' DayOfWeek numbers Sunday as 0 and Saturday as 6, unlike Weekday on the clocking path.
        ' The horarios Select below therefore uses Case 0 for Sunday, and Case 7 is not reached
        ' here.
        dia_semana = Now().DayOfWeek
        insertar_notificacion("Anotar Fichaje: " & x & " dia de la semana = " & dia_semana, "0")
        insertar_notificacion("Anotar Fichaje: " & x & " usar calendario = " & My.Settings.Usar_calendario, "0")


        Dim he1 As String
        Dim hs1 As String
        Dim he2 As String
        Dim hs2 As String
        Dim lanorable As String
        Dim tramohorario As String
        ' The calendar and horarios lookups match those of the clocking path, but they are keyed
        ' by the door's schedule code acchorario and run on dbCon.
        If My.Settings.Usar_calendario = True Then
            Dim mes As String
            Dim dia As String
            mes = Now.Month
            dia = Now.Day
            insertar_notificacion("Anotar Fichaje: " & x & " Mes = " & mes, "0")
            insertar_notificacion("Anotar Fichaje: " & x & " Dia = " & dia, "0")


            Dim mes_paso As String
            Select Case mes
                Case "1"
                    mes_paso = "ENERO"
                Case "2"
                    mes_paso = "FEBRERO"
                Case "3"
                    mes_paso = "MARZO"
                Case "4"
                    mes_paso = "ABRIL"
                Case "5"
                    mes_paso = "MAYO"
                Case "6"
                    mes_paso = "JUNIO"
                Case "7"
                    mes_paso = "JULIO"
                Case "8"
                    mes_paso = "AGOSTO"
                Case "9"
                    mes_paso = "SEPTIEMBRE"
                Case "10"
                    mes_paso = "OCTUBRE"
                Case "11"
                    mes_paso = "NOVIEMBRE"
                Case "12"
                    mes_paso = "DICIEMBRE"

            End Select

            insertar_notificacion("Anotar Fichaje: " & x & " Descripcion mes = " & mes_paso, "0")
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim comando3e As MySqlCommand = New MySqlCommand
            comando3e.Connection = dbCon
            comando3e.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
            comando3e.Parameters.AddWithValue("@codigo", If(acchorario, ""))
            comando3e.Parameters.AddWithValue("@mes", If(mes_paso, ""))
            comando3e.CommandType = CommandType.Text
            Dim dr3e As IDataReader = comando3e.ExecuteReader()

            ' The same 42-cell scan as on the clocking path: the first cell equal to today's day
            ' number gives the slot code.
            While dr3e.Read()
                If dr3e("L___1") = dia Then
                    tramohorario = dr3e("Ln___1")
                ElseIf dr3e("M___1") = dia Then
                    tramohorario = dr3e("Mn___1")
                ElseIf dr3e("X___1") = dia Then
                    tramohorario = dr3e("Xn___1")
                ElseIf dr3e("J___1") = dia Then
                    tramohorario = dr3e("Jn___1")
                ElseIf dr3e("V___1") = dia Then
                    tramohorario = dr3e("Vn___1")
                ElseIf dr3e("S___1") = dia Then
                    tramohorario = dr3e("Sn___1")
                ElseIf dr3e("D___1") = dia Then
                    tramohorario = dr3e("Dn___1")
                ElseIf dr3e("L___2") = dia Then
                    tramohorario = dr3e("Ln___2")
                ElseIf dr3e("M___2") = dia Then
                    tramohorario = dr3e("Mn___2")
                ElseIf dr3e("X___2") = dia Then
                    tramohorario = dr3e("Xn___2")
                ElseIf dr3e("J___2") = dia Then
                    tramohorario = dr3e("Jn___2")
                ElseIf dr3e("V___2") = dia Then
                    tramohorario = dr3e("Vn___2")
                ElseIf dr3e("S___2") = dia Then
                    tramohorario = dr3e("Sn___2")
                ElseIf dr3e("D___2") = dia Then
                    tramohorario = dr3e("Dn___2")
                ElseIf dr3e("L___3") = dia Then
                    tramohorario = dr3e("Ln___3")
                ElseIf dr3e("M___3") = dia Then
                    tramohorario = dr3e("Mn___3")
                ElseIf dr3e("X___3") = dia Then
                    tramohorario = dr3e("Xn___3")
                ElseIf dr3e("J___3") = dia Then
                    tramohorario = dr3e("Jn___3")
                ElseIf dr3e("V___3") = dia Then
                    tramohorario = dr3e("Vn___3")
                ElseIf dr3e("S___3") = dia Then
                    tramohorario = dr3e("Sn___3")
                ElseIf dr3e("D___3") = dia Then
                    tramohorario = dr3e("Dn___3")
                ElseIf dr3e("L___4") = dia Then
                    tramohorario = dr3e("Ln___4")
                ElseIf dr3e("M___4") = dia Then
                    tramohorario = dr3e("Mn___4")
                ElseIf dr3e("X___4") = dia Then
                    tramohorario = dr3e("Xn___4")
                ElseIf dr3e("J___4") = dia Then
                    tramohorario = dr3e("Jn___4")
                ElseIf dr3e("V___4") = dia Then
                    tramohorario = dr3e("Vn___4")
                ElseIf dr3e("S___4") = dia Then
                    tramohorario = dr3e("Sn___4")
                ElseIf dr3e("D___4") = dia Then
                    tramohorario = dr3e("Dn___4")
                ElseIf dr3e("L___5") = dia Then
                    tramohorario = dr3e("Ln___5")
                ElseIf dr3e("M___5") = dia Then
                    tramohorario = dr3e("Mn___5")
                ElseIf dr3e("X___5") = dia Then
                    tramohorario = dr3e("Xn___5")
                ElseIf dr3e("J___5") = dia Then
                    tramohorario = dr3e("Jn___5")
                ElseIf dr3e("V___5") = dia Then
                    tramohorario = dr3e("Vn___5")
                ElseIf dr3e("S___5") = dia Then
                    tramohorario = dr3e("Sn___5")
                ElseIf dr3e("D___5") = dia Then
                    tramohorario = dr3e("Dn___5")
                ElseIf dr3e("L___6") = dia Then
                    tramohorario = dr3e("Ln___6")
                ElseIf dr3e("M___6") = dia Then
                    tramohorario = dr3e("Mn___6")
                ElseIf dr3e("X___6") = dia Then
                    tramohorario = dr3e("Xn___6")
                ElseIf dr3e("J___6") = dia Then
                    tramohorario = dr3e("Jn___6")
                ElseIf dr3e("V___6") = dia Then
                    tramohorario = dr3e("Vn___6")
                ElseIf dr3e("S___6") = dia Then
                    tramohorario = dr3e("Sn___6")
                ElseIf dr3e("D___6") = dia Then
                    tramohorario = dr3e("Dn___6")
                Else

                End If


            End While
            dr3e.Close()
            dr3e = Nothing
            dbCon.Close()

            insertar_notificacion("Anotar Fichaje: " & x & " Tramo horario Orig= " & tramohorario, "0")
            ' Only the second character of the calendar cell is used as the slot code. Digits pass
            ' through and the letters a to r become 10 to 27. The +1 below then gives the
            ' TRAMO_HORARIO ID. For example, a second character "7" gives ID 8 and "c" gives 12,
            ' then ID 13. If no cell matched today, or its second character is missing or blank (a
            ' day left uncoloured is saved as "H "), this yields "" and no slot ID is formed.
            tramohorario = Trim(Mid(tramohorario, 2, 1))

            If tramohorario = "a" Then
                tramohorario = "10"
            ElseIf tramohorario = "b" Then
                tramohorario = "11"
            ElseIf tramohorario = "c" Then
                tramohorario = "12"
            ElseIf tramohorario = "d" Then
                tramohorario = "13"
            ElseIf tramohorario = "e" Then
                tramohorario = "14"
            ElseIf tramohorario = "f" Then
                tramohorario = "15"
            ElseIf tramohorario = "g" Then
                tramohorario = "16"
            ElseIf tramohorario = "h" Then
                tramohorario = "17"
            ElseIf tramohorario = "i" Then
                tramohorario = "18"
            ElseIf tramohorario = "j" Then
                tramohorario = "19"
            ElseIf tramohorario = "k" Then
                tramohorario = "20"
            ElseIf tramohorario = "l" Then
                tramohorario = "21"
            ElseIf tramohorario = "m" Then
                tramohorario = "22"
            ElseIf tramohorario = "n" Then
                tramohorario = "23"
            ElseIf tramohorario = "o" Then
                tramohorario = "24"
            ElseIf tramohorario = "p" Then
                tramohorario = "25"
            ElseIf tramohorario = "q" Then
                tramohorario = "26"
            ElseIf tramohorario = "r" Then
                tramohorario = "27"

            End If
            If tramohorario <> "" Then tramohorario = Int(tramohorario) + 1
            insertar_notificacion("Anotar Fichaje: " & x & " Tramo horario busqueda= " & tramohorario, "0")

            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim comando6 As MySqlCommand = New MySqlCommand
            comando6.Connection = dbCon
            comando6.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
            comando6.Parameters.AddWithValue("@id", tramohorario)
            comando6.CommandType = CommandType.Text
            Dim dr6 As IDataReader = comando6.ExecuteReader()
            While dr6.Read()
                he1 = dr6("he1")
                hs1 = dr6("hs1")
                he2 = dr6("he2")
                hs2 = dr6("hs2")
                lanorable = dr6("lABORABLE")
            End While

            dr6.Close()
            dr6 = Nothing
            dbCon.Close()

            insertar_notificacion("Anotar Fichaje: " & x & " Tramo horario: zhe1 = " & he1 & ", zhs1 = " & hs1 & ", zhe2 = " & he2 & ", zhs2 = " & hs2 & ", zlab = " & lanorable, "0")
        Else
            'Buscar tramo horario en la tabla horarios
            If dbCon IsNot Nothing Then dbCon.Close()
            dbCon.Open()
            Dim comando6 As MySqlCommand = New MySqlCommand
            comando6.Connection = dbCon
            ' Without the calendar, the door schedule's horarios row supplies the columns for
            ' today's weekday.
            comando6.CommandText = "SELECT * FROM horarios where id = @id"
            comando6.Parameters.AddWithValue("@id", If(acchorario, ""))
            comando6.CommandType = CommandType.Text
            Dim dr6 As IDataReader = comando6.ExecuteReader()
            While dr6.Read()

                Select Case dia_semana

                    Case 1
                        'lunes
                        he1 = dr6("lhe1")
                        hs1 = dr6("lhs1")
                        he2 = dr6("lhe2")
                        hs2 = dr6("lhs2")
                        lanorable = dr6("ll")

                    Case 2
                        'martes
                        he1 = dr6("mhe1")
                        hs1 = dr6("mhs1")
                        he2 = dr6("mhe2")
                        hs2 = dr6("mhs2")
                        lanorable = dr6("ml")


                    Case 3
                        'miercoles
                        he1 = dr6("xhe1")
                        hs1 = dr6("xhs1")
                        he2 = dr6("xhe2")
                        hs2 = dr6("xhs2")
                        lanorable = dr6("xl")

                    Case 4
                        'jueves
                        he1 = dr6("jhe1")
                        hs1 = dr6("jhs1")
                        he2 = dr6("jhe2")
                        hs2 = dr6("jhs2")
                        lanorable = dr6("jl")

                    Case 5
                        'viernes
                        he1 = dr6("vhe1")
                        hs1 = dr6("vhs1")
                        he2 = dr6("vhe2")
                        hs2 = dr6("vhs2")
                        lanorable = dr6("vl")


                    Case 6
                        'sabado
                        he1 = dr6("she1")
                        hs1 = dr6("shs1")
                        he2 = dr6("she2")
                        hs2 = dr6("shs2")
                        lanorable = dr6("sl")

                    Case 7
                        'domingo
                        he1 = dr6("dhe1")
                        hs1 = dr6("dhs1")
                        he2 = dr6("dhe2")
                        hs2 = dr6("dhs2")
                        lanorable = dr6("dl")

                    Case 0
                        'domingo
                        he1 = dr6("dhe1")
                        hs1 = dr6("dhs1")
                        he2 = dr6("dhe2")
                        hs2 = dr6("dhs2")
                        lanorable = dr6("dl")

                End Select

            End While
            dr6.Close()
            dr6 = Nothing
            dbCon.Close()
        End If

        ' A slot whose working-day flag is 0 denies access for the whole day with enprocesoa False
        ' and enprocesoa3 True.
        If lanorable = 0 Then
            insertar_notificacion("Anotar Fichaje: " & x & " No laborable, zlab = " & lanorable, "0")

            enprocesoa = False
            enprocesoa3 = True

            Exit Sub
        End If

        ' Access is allowed only strictly inside a window. With he1 08:00 and hs1 15:00, exactly
        ' 08:00:00 and 15:00:00 are refused, while 08:00:01 is allowed. Either window can set the
        ' state, and neither resets it.
        If hoy > he1 And hoy < hs1 Then
            num_menu_term_1 = "0,1,2,si"
        End If
        If hoy > he2 And hoy < hs2 Then
            num_menu_term_1 = "0,1,2,si"
        End If
        insertar_notificacion("Anotar Fichaje: " & x & "¿ Correcto entre horas ? hora actual = " & hoy & " Resultado: " & num_menu_term_1, "0")
        'Esperar  dentro de rango
        Select Case puerta
            ' When the time check passed and the door also needs a password (otpN.Text is "1"),
            ' the prompt is shown and the state becomes "0,4". The loop keeps pumping window
            ' messages until another handler changes that state, and access is granted only if it
            ' is set back to "0,1,2,si".
            Case "1"
                If num_menu_term_1 = "0,1,2,si" And otp1.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    ' lcd is left Nothing, so only the prompt text reaches the display.
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    ' While this loop runs, the method stays on the stack and other events are
                    ' handled.
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "2"
                If num_menu_term_1 = "0,1,2,si" And otp2.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "3"
                If num_menu_term_1 = "0,1,2,si" And otp3.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "4"
                If num_menu_term_1 = "0,1,2,si" And otp4.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "5"
                If num_menu_term_1 = "0,1,2,si" And otp5.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "6"
                If num_menu_term_1 = "0,1,2,si" And otp6.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "7"
                If num_menu_term_1 = "0,1,2,si" And otp7.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "8"
                If num_menu_term_1 = "0,1,2,si" And otp8.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "9"
                If num_menu_term_1 = "0,1,2,si" And otp9.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "10"
                If num_menu_term_1 = "0,1,2,si" And otp10.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "11"
                If num_menu_term_1 = "0,1,2,si" And otp11.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "12"
                If num_menu_term_1 = "0,1,2,si" And otp12.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "13"
                If num_menu_term_1 = "0,1,2,si" And otp13.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "14"
                If num_menu_term_1 = "0,1,2,si" And otp14.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case "15"
                If num_menu_term_1 = "0,1,2,si" And otp15.Text = "1" Then
                    Dim lcd2 As String
                    lcd2 = KimLib01.StringLen20("Introduzca Password:")
                    Dim lcd As String
                    KBIOMAXctl1.WriteDisplay(lcd2 + lcd)

                    num_menu_term_1 = "0,4"
                    Do While num_menu_term_1 = "0,4"
                        Application.DoEvents()
                    Loop
                Else

                End If
            Case Else

        End Select

        ' Access is granted when the time fell inside a window and any password asked was right.
        accporhora = (num_menu_term_1 = "0,1,2,si")
        ' A refused time window or a password step that left any state other than "0,1,2,si" ends
        ' the call with enprocesoa False and enprocesoa3 True, and tipo is not changed.
        If accporhora = False Then

            enprocesoa = False
            enprocesoa3 = True

            Exit Sub
        End If
        '---Fin
        tipo = "Fichaje"
        End If
  
    End Sub

End Class
