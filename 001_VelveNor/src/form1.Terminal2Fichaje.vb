' Handles one badge read from terminal 2 for the user whose id is x, choosing the work by the menu
' state string num_menu_term_2 held in a form field. A plain read checks for an open incident and
' then either asks to finish it or records a check-in or check-out with lateness. The incident
' states start, finish or auto-time incidents, and the access state checks the door, the daily and
' monthly limits, the schedule and an optional password. Results go to MySQL through dbCon and
' dbCon2, to the reader's display, the status bar and the tray balloon, and into fields that later
' calls read.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Data.OleDb

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the form's thread and returns nothing, so every outcome is left in form fields,
    ''' database rows and the UI. x is the user id. It is concatenated straight into several SQL
    ''' strings and passed as codusuario, so it must be the numeric id of a usuarios row. The access
    ''' path refuses a pass with the pair b2enprocesoa = False and b2enprocesoa3 = True followed by
    ''' Exit Sub. The other paths return without touching those two flags.
    ''' </summary>
    Private Sub anotar_fichaje2(ByVal x As Integer)
        ' cadena1 and cadena2 are the two display lines, sent together to KBIOMAXctl2.WriteDisplay
        ' after each passes through KimLib01.StringLen20. cadena2 starts empty and is set only in
        ' the incident prompts. The password prompt in the access path therefore sends cadena1
        ' followed by an empty string.
        Dim cadena1 As String = ""
        Dim cadena2 As String = ""
        Dim fecha As String
        ' fecha is today's date as text, used for the fecha columns and the daily pass count. In a
        ' .NET custom date format the slash stands for the current culture's date separator, so
        ' the stored text follows the machine's regional settings.
        fecha = Format(Now.Date, "yyyy/MM/dd")
        ' hora is the current time of day held as a Date whose date part is the default date,
        ' reached by converting the TimeSpan text under Option Strict Off. CStr of such a Date
        ' gives only the time, and that is what the hora columns receive. Comparing hora with the
        ' schedule strings converts those strings to time-only Dates too, so 09:30 compares
        ' correctly against "08:00".
        Dim hora As Date = Now.TimeOfDay.ToString
        ' While tipo2 holds "Comprobando" the call does nothing at all: no log line, no database
        ' work and no change of state. The access path sets tipo2 to "Fichaje" when it grants a
        ' pass.
        If tipo2 = "Comprobando" Then

        Else
            ' Closing and reopening gives each branch an open connection, whatever an earlier call
            ' or helper left behind. The Is Nothing test guards only the Close, and Open is called
            ' either way, so dbCon must already hold a connection object when this method runs.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If

            dbCon.Open()
            Dim n_usuarios As String
            Dim hes As String
            Dim hora1 As String
            Dim hora2 As String
            Dim hora3 As String
            Dim hora4 As String
            Dim dflab As String
            Dim error1 As Byte
            Dim linea As String
            Dim linea1 As String
            Dim buscar_numero_aces_dia As Integer
            Dim buscar_numero_aces As Integer
            Dim tireinci As Date
            Dim obt_dat_inci As MySqlCommand
            Dim DbRdrinci As IDataReader
            Dim DbRdrsel As IDataReader
            Dim r_inser_usu_temp As IDataReader
            Dim retra_adv As Date
            Dim restraso As Date
            Dim fecha_calendario As Date
            Dim n_dia_calen As String
            Dim dia_aser2 As String
            Dim n_mes_texto As String
            Dim m As String
            Dim r As String
            Dim l As String
            Dim cmd_mes As MySqlCommand
            Dim lec_mes As IDataReader
            Dim cmd_sel_cod_tra_hor As MySqlCommand
            Dim lec_cod_tra As IDataReader
            Dim dbrdr As IDataReader

            ' Each call is logged with the user id and the menu state before branching, so the
            ' notification log shows which path a read took.
            insertar_notificacion("Anotar fichaje 2: Usuario: " & x & " - " & num_menu_term_2, "0")

            ' num_menu_term_2 drives the branch. "0,0,2" starts or ends an incident, and "0,0,2,1"
            ' finishes the incident found earlier. "0,0b,2" records an incident that ends after a
            ' fixed time, "0,1,2" and "0,1,2,2,si" check access, and any other value is a plain
            ' read that may record a check. Most branches leave a new value behind for the next
            ' step, such as "0,0,2,1,1" or "0,0,2,1".
            Select Case num_menu_term_2
                Case "0,0,2"
                    Dim cmd_anotar_inci As New MySqlCommand
                    cmd_anotar_inci.Connection = dbCon
                    ' Lists this user's open incidents in ascending id order. x is an Integer, so
                    ' the concatenation inserts its digits: user 42 gives codusuario = 42.
                    cmd_anotar_inci.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    cmd_anotar_inci.CommandType = CommandType.Text
                    ' A failing query is logged and ends the call. The state string and the
                    ' incident fields keep their earlier values.
                    Try
                        r_inser_usu_temp = cmd_anotar_inci.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try

                    ' Clearing the three fields first matters. A user with no open incident ends
                    ' the loop with estadoinc2 empty, which sends the code to the insert branch
                    ' below instead of finishing an incident left over from an earlier read.
                    idi_ult_inci_term2 = ""
                    inci_act_term2 = ""
                    estadoinc2 = ""

                    ' Each row overwrites the previous one, so what remains is the last row the
                    ' reader returns, the newest open one by id. A row with a null or
                    ' unconvertible field throws inside the Try and is skipped. This can leave the
                    ' three fields taken from different rows.
                    While r_inser_usu_temp.Read
                        Try
                            idi_ult_inci_term2 = r_inser_usu_temp.Item("id")
                            inci_act_term2 = r_inser_usu_temp.Item("incidencia")
                            estadoinc2 = r_inser_usu_temp.Item("estado")
                        Catch ex As Exception

                        End Try
                    End While
                    r_inser_usu_temp.Close()
                    r_inser_usu_temp = Nothing

                    ' There are three outcomes: an open incident whose code differs from the one
                    ' chosen on the terminal, an open incident with the same code, or none.
                    ' Example: with incident 3 open and inci_term2 = 3, the row is closed at once.
                    ' With inci_term2 = 5 the user is asked to finish incident 3 first. With
                    ' nothing open, incident 5 is started.
                    If estadoinc2 = "Iniciada" Then
                        If inci_act_term2 <> inci_term2 Then

                            ' The prompt names the open incident, not the chosen one, and goes to
                            ' the reader as two lines. Moving to "0,0,2,1" makes the next call
                            ' close idi_ult_inci_term2 without querying again, so that field must
                            ' stay unchanged until then.
                            linea = "Incidencia N. " & inci_act_term2
                            cadena1 = KimLib01.StringLen20(linea)
                            linea1 = "Iniciada, Finalizar?"
                            cadena2 = KimLib01.StringLen20(linea1)
                            error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                            num_menu_term_2 = "0,0,2,1"
                        Else
                            Dim cmd_anotar_inci2 As New MySqlCommand
                            ' Closes the open row by its id and writes the current time as
                            ' hora_final. fecha and hora_inicio keep the values written when the
                            ' incident was opened.
                            cmd_anotar_inci2.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                            cmd_anotar_inci2.Parameters.AddWithValue("@hora_final", CStr(hora))
                            ' If(..., "") gives AddWithValue an empty string when the field is
                            ' Nothing, because the field may never have been set before this
                            ' point.
                            cmd_anotar_inci2.Parameters.AddWithValue("@id", If(idi_ult_inci_term2, ""))
                            cmd_anotar_inci2.CommandType = CommandType.Text
                            cmd_anotar_inci2.Connection = dbCon
                            cmd_anotar_inci2.ExecuteNonQuery()
                            ' estinciden_term2 feeds the status text. The status bar and the
                            ' balloon show the same message, built from the chosen code, the state
                            ' word, the user's name and the current time.
                            estinciden_term2 = "Fin"
                            ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                            NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                            NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                            ' Setting no_globos to "1" suppresses only the tray balloon; the
                            ' status bar is updated regardless. 1000 is the balloon timeout in
                            ' milliseconds.
                            If My.Settings.no_globos <> "1" Then
                                NotifyIcon1.ShowBalloonTip(1000)
                            End If
                            ' "0,0,2,1,1" marks the incident step as done. Closing an incident and
                            ' starting a fresh one both end in this state.
                            num_menu_term_2 = "0,0,2,1,1"
                        End If
                    Else

                        Dim cmd_anotar_inci2 As New MySqlCommand
                        ' Starts a new incident without a hora_final. It stays "Iniciada" until a
                        ' later read finishes it with the update in this case or the next.
                        cmd_anotar_inci2.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')"
                        cmd_anotar_inci2.Parameters.AddWithValue("@codusuario", CStr(x))
                        ' usuario stores the display name from nom_usu_term2, while codusuario
                        ' stores x as text. Other tables in this method use the same split between
                        ' name and id.
                        cmd_anotar_inci2.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
                        cmd_anotar_inci2.Parameters.AddWithValue("@fecha", fecha)
                        cmd_anotar_inci2.Parameters.AddWithValue("@hora_inicio", CStr(hora))
                        cmd_anotar_inci2.Parameters.AddWithValue("@incidencia", If(inci_term2, ""))
                        cmd_anotar_inci2.CommandType = CommandType.Text
                        cmd_anotar_inci2.Connection = dbCon
                        cmd_anotar_inci2.ExecuteNonQuery()
                        ' The status reads "Inicio" for a started incident and "Fin" for a
                        ' finished one. The automatic case below puts the minutes in this field
                        ' instead.
                        estinciden_term2 = "Inicio"
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        num_menu_term_2 = "0,0,2,1,1"
                    End If
                ' Finishing step. It closes the incident whose id was saved by the "0,0,2" branch
                ' or by the plain-read branch, without reading the table again. If
                ' idi_ult_inci_term2 was never set, an empty id is passed to the update.
                Case "0,0,2,1"
                    Dim cmd_insert_incidencia As New MySqlCommand
                    cmd_insert_incidencia.CommandText = "update incidencias set hora_final= @hora_final, estado = 'Finalizada' Where ID = @id"
                    cmd_insert_incidencia.Parameters.AddWithValue("@hora_final", CStr(hora))
                    cmd_insert_incidencia.Parameters.AddWithValue("@id", If(idi_ult_inci_term2, ""))
                    cmd_insert_incidencia.CommandType = CommandType.Text
                    cmd_insert_incidencia.Connection = dbCon
                    cmd_insert_incidencia.ExecuteNonQuery()
                    ' The same status and balloon steps follow as in the same-code finish above.
                    ' This case then returns the reader to the welcome screen.
                    estinciden_term2 = "Fin"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    num_menu_term_2 = "0,0,2,1,1"

                    ' Only this case ends by calling ShowWelcome2 with the user's name.
                    ShowWelcome2(nom_usu_term2)
                Case "0,0b,2"
                    ' The incident is recorded as already finished: it starts now and ends now
                    ' plus the minutes from sacar_tiempo_inci_temp. Example: a read at 14:05 with
                    ' 30 minutes gives an end of 14:35. hora_inicio and hora_final hold only the
                    ' time, while the List_inc_temp row gets CStr(tireinci), which also carries
                    ' the date.
                    tiemp_inci_term2 = sacar_tiempo_inci_temp(inci_term2)
                    dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                    ' tireinci keeps the full date and time. Example: a read at 23:50 with 30
                    ' minutes gives 00:20 on the next day. The incidencias row then holds
                    ' hora_final 00:20 under today's fecha, while List_inc_temp gets the next
                    ' day's date with the time.
                    tireinci = Now.AddMinutes(tiemp_inci_term2)

                    ' The incident goes straight in as "Finalizada" with both times set, and its
                    ' code gets an "A" in front, so code 5 is stored as "A5". Incidents started by
                    ' hand store the code as it is.
                    Dim cmd_anotar_inci_sal As New MySqlCommand
                    cmd_anotar_inci_sal.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@hora_final,@incidencia,'Finalizada')"
                    cmd_anotar_inci_sal.Parameters.AddWithValue("@codusuario", CStr(x))
                    cmd_anotar_inci_sal.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
                    cmd_anotar_inci_sal.Parameters.AddWithValue("@fecha", fecha)
                    cmd_anotar_inci_sal.Parameters.AddWithValue("@hora_inicio", CStr(hora))
                    ' TimeOfDay drops the date, and CDate turns the text back into a time-only
                    ' Date. CStr then yields just the time, in the same form as hora.
                    cmd_anotar_inci_sal.Parameters.AddWithValue("@hora_final", CStr(CDate(tireinci.TimeOfDay.ToString)))
                    cmd_anotar_inci_sal.Parameters.AddWithValue("@incidencia", "A" & inci_term2)
                    cmd_anotar_inci_sal.CommandType = CommandType.Text
                    cmd_anotar_inci_sal.Connection = dbCon
                    cmd_anotar_inci_sal.ExecuteNonQuery()

                    Dim cmd_anotar_inci_sale_temp As New MySqlCommand
                    ' A second row goes to List_inc_temp with the incident code, the user's name
                    ' in N_emple and the end time with its date. The name, not the id, identifies
                    ' the user there.
                    cmd_anotar_inci_sale_temp.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@n_inci,@n_emple,@hora)"
                    cmd_anotar_inci_sale_temp.Parameters.AddWithValue("@n_inci", If(inci_term2, ""))
                    cmd_anotar_inci_sale_temp.Parameters.AddWithValue("@n_emple", If(nom_usu_term2, ""))
                    cmd_anotar_inci_sale_temp.Parameters.AddWithValue("@hora", CStr(tireinci))
                    cmd_anotar_inci_sale_temp.CommandType = CommandType.Text
                    cmd_anotar_inci_sale_temp.Connection = dbCon
                    cmd_anotar_inci_sale_temp.ExecuteNonQuery()

                    ' The status text carries the minutes, for example "Incidencia Automatica 30
                    ' min".
                    estinciden_term2 = "Incidencia Automatica " & tiemp_inci_term2 & " min"
                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term2 & " Estado " & estinciden_term2 & " " & nom_usu_term2 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then
                        NotifyIcon1.ShowBalloonTip(1000)
                    End If
                    ' This case leaves "0,0b,2,1,1", a state of its own, distinct from the manual
                    ' incident's "0,0,2,1,1".
                    num_menu_term_2 = "0,0b,2,1,1"

                ' Access check. The state is set to "0,1,2,no" first, so a refusal before the band
                ' test leaves it there. Only the band test can raise it to "0,1,2,si". A refusal
                ' does not change tipo2.
                Case "0,1,2", "0,1,2,2,si"
                    'GARRINO TERMINAL, INCIDENCIAS
                    num_menu_term_2 = "0,1,2,no"

                    ' The door number picks an enable flag siacczN and a schedule code hacczN for
                    ' doors "1" to "15". A disabled door refuses the pass at once. A door value
                    ' outside that range skips the test and keeps whatever acchorario2 held
                    ' before.
                    Select Case puerta2
                        Case "1"
                            ' Example: puerta2 = "3" with siaccz3 = 1 copies haccz3 into
                            ' acchorario2. With siaccz3 set to any other value, the pass is
                            ' refused before any count or schedule is read.
                            If siaccz1 = 1 Then
                                acchorario2 = haccz1

                            Else
                                ' The door cases all use this refusal pair, and so do the limit
                                ' and schedule checks further down.
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "2"
                            If siaccz2 = 1 Then
                                acchorario2 = haccz2

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "3"
                            If siaccz3 = 1 Then
                                acchorario2 = haccz3

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "4"
                            If siaccz4 = 1 Then
                                acchorario2 = haccz4

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "5"
                            If siaccz5 = 1 Then
                                acchorario2 = haccz5

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "6"
                            If siaccz6 = 1 Then
                                acchorario2 = haccz6

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "7"
                            If siaccz7 = 1 Then
                                acchorario2 = haccz7

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "8"
                            If siaccz8 = 1 Then
                                acchorario2 = haccz8

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "9"
                            If siaccz9 = 1 Then
                                acchorario2 = haccz9

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "10"
                            If siaccz10 = 1 Then
                                acchorario2 = haccz10

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "11"
                            If siaccz11 = 1 Then
                                acchorario2 = haccz11

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "12"
                            If siaccz12 = 1 Then
                                acchorario2 = haccz12

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "13"
                            If siaccz13 = 1 Then
                                acchorario2 = haccz13

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "14"
                            If siaccz14 = 1 Then
                                acchorario2 = haccz14

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                        Case "15"
                            If siaccz15 = 1 Then
                                acchorario2 = haccz15

                            Else
                                b2enprocesoa = False
                                b2enprocesoa3 = True
                                Exit Sub
                            End If
                    End Select

                    'codigo maximo de accesos al dia--------------------------------------------------------------------------------------
                    buscar_numero_aces_dia = buscar_numero_pases_dia(x, fecha, "")

                    ' A daily limit of 0 or less turns the daily check off. Otherwise today's pass
                    ' count is compared with the limit after Int drops any fraction. With a limit
                    ' of 3 and three passes already counted, the fourth is refused.
                    If max_acc_dia_2 > 0 Then
                        If buscar_numero_aces_dia >= Int(max_acc_dia_2) Then
                            b2enprocesoa = False
                            b2enprocesoa3 = True
                            Exit Sub
                        End If
                    Else
                        'error contador de accesos al dia, compruebe la configuracion del programa '08-03-2015
                    End If
                    'codigo maximo de accesos al mes-------------------------------------------------------------------------------------
                    buscar_numero_aces = buscar_numero_pases_mes(x)

                    ' The monthly limit follows the same rule with buscar_numero_pases_mes: 0 or
                    ' less means no limit, and reaching the limit refuses the pass.
                    If max_acc_mes_2 > 0 Then
                        If buscar_numero_aces >= Int(max_acc_mes_2) Then
                            b2enprocesoa = False
                            b2enprocesoa3 = True
                            Exit Sub
                        End If
                    Else
                        'error contador de accesos al mes, compruebe la configuracion del programa '08-03-2015
                    End If

                    'FICHAJE POR TRAMOS HORARIOS PERSONALIZADOS----------------------------------------------------------------------------
                    'CODIGO DEL DIA PARA EL CALENDARIO DE LABORAVBLE Y FINES DE SEMANA-----------------------------------------------------
                    hora1 = ""
                    ' The four times start empty and dflab starts at "0". If no schedule row is
                    ' read, the working-day test further down refuses the pass instead of
                    ' comparing against old times.
                    hora2 = ""
                    hora3 = ""
                    hora4 = ""
                    dflab = "0"
                    ' Assigning the DayOfWeek value to a String stores its number, so Sunday is
                    ' "0", Monday "1" and Saturday "6". The weekday Select below reaches its
                    ' Sunday columns through Case 0 on this path.
                    n_dia_calen = Now.DayOfWeek

                    'FIN CODIGO DEL DIA PARA EL CALENDARIO DE LABORAVBLE Y FINES DE SEMANA-----------------------------------------------------

                    'CODIGO DEL MES NUMERO------------------------------------------------------------------------------------------------------
                    If My.Settings.Usar_calendario = True Then
                        ' Calendar mode works in three steps. The schedule code picks a CALENDARIO
                        ' row for the month. The cell holding today's day gives a slot code. That
                        ' code leads to a TRAMO_HORARIO row with the times and the working-day
                        ' flag.
                        m = ""
                        n_mes_texto = ""
                        dia_aser2 = ""
                        l = ""
                        ' Now.Month and Now.Day are stored as text without leading zeros, for
                        ' example "3" and "9". That is the form the Select and the cell
                        ' comparisons expect.
                        m = Now.Month
                        dia_aser2 = Now.Day
                        ' The Spanish upper-case month names must match the MES column exactly, or
                        ' no calendar row is found and the pass is refused.
                        Select Case m
                            Case "1"
                                n_mes_texto = "ENERO"
                            Case "2"
                                n_mes_texto = "FEBRERO"
                            Case "3"
                                n_mes_texto = "MARZO"
                            Case "4"
                                n_mes_texto = "ABRIL"
                            Case "5"
                                n_mes_texto = "MAYO"
                            Case "6"
                                n_mes_texto = "JUNIO"
                            Case "7"
                                n_mes_texto = "JULIO"
                            Case "8"
                                n_mes_texto = "AGOSTO"
                            Case "9"
                                n_mes_texto = "SEPTIEMBRE"
                            Case "10"
                                n_mes_texto = "OCTUBRE"
                            Case "11"
                                n_mes_texto = "NOVIEMBRE"
                            Case "12"
                                n_mes_texto = "DICIEMBRE"
                        End Select

                        'CODIGO DEL MES EN TEXTO----------------------------------------------------------------------------------------------------

                        If Not dbCon Is Nothing Then
                            ' Closed and reopened so the calendar read does not depend on the
                            ' connection state left by the pass-count helpers.
                            dbCon.Close()
                        End If

                        dbCon.Open()
                        cmd_mes = New MySqlCommand
                        cmd_mes.Connection = dbCon
                        ' Each CALENDARIO row lays a month out as six weeks of seven cells, L, M,
                        ' X, J, V, S and D, holding day numbers. A parallel cell with an n after
                        ' the letter holds that day's code.
                        cmd_mes.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                        cmd_mes.Parameters.AddWithValue("@codigo", If(acchorario2, ""))
                        cmd_mes.Parameters.AddWithValue("@mes", n_mes_texto)
                        cmd_mes.CommandType = CommandType.Text
                        lec_mes = cmd_mes.ExecuteReader
                        ' Within a row the cells are tried week by week, Monday to Sunday, and the
                        ' first cell equal to today's day wins. If several rows match, the last
                        ' one read sets l. Example: with day "9" in M___2, l takes the value of
                        ' Mn___2.
                        While lec_mes.Read
                            ' The cell object is compared with the text under Option Strict Off,
                            ' so a numeric cell holding 9 matches "9". The plain-read path makes
                            ' the same test after CStr.
                            If lec_mes.Item("L___1") = dia_aser2 Then
                                l = lec_mes.Item("Ln___1")
                            ElseIf lec_mes.Item("M___1") = dia_aser2 Then
                                l = lec_mes.Item("Mn___1")
                            ElseIf lec_mes.Item("X___1") = dia_aser2 Then
                                l = lec_mes.Item("Xn___1")
                            ElseIf lec_mes.Item("J___1") = dia_aser2 Then
                                l = lec_mes.Item("Jn___1")
                            ElseIf lec_mes.Item("V___1") = dia_aser2 Then
                                l = lec_mes.Item("Vn___1")
                            ElseIf lec_mes.Item("S___1") = dia_aser2 Then
                                l = lec_mes.Item("Sn___1")
                            ElseIf lec_mes.Item("D___1") = dia_aser2 Then
                                l = lec_mes.Item("Dn___1")
                                'SEGUNDA SEMANA
                            ElseIf lec_mes.Item("L___2") = dia_aser2 Then
                                l = lec_mes.Item("Ln___2")
                            ElseIf lec_mes.Item("M___2") = dia_aser2 Then
                                l = lec_mes.Item("Mn___2")
                            ElseIf lec_mes.Item("X___2") = dia_aser2 Then
                                l = lec_mes.Item("Xn___2")
                            ElseIf lec_mes.Item("J___2") = dia_aser2 Then
                                l = lec_mes.Item("Jn___2")
                            ElseIf lec_mes.Item("V___2") = dia_aser2 Then
                                l = lec_mes.Item("Vn___2")
                            ElseIf lec_mes.Item("S___2") = dia_aser2 Then
                                l = lec_mes.Item("Sn___2")
                            ElseIf lec_mes.Item("D___2") = dia_aser2 Then
                                l = lec_mes.Item("Dn___2")
                                'TERCERA SEMANA
                            ElseIf lec_mes.Item("L___3") = dia_aser2 Then
                                l = lec_mes.Item("Ln___3")
                            ElseIf lec_mes.Item("M___3") = dia_aser2 Then
                                l = lec_mes.Item("Mn___3")
                            ElseIf lec_mes.Item("X___3") = dia_aser2 Then
                                l = lec_mes.Item("Xn___3")
                            ElseIf lec_mes.Item("J___3") = dia_aser2 Then
                                l = lec_mes.Item("Jn___3")
                            ElseIf lec_mes.Item("V___3") = dia_aser2 Then
                                l = lec_mes.Item("Vn___3")
                            ElseIf lec_mes.Item("S___3") = dia_aser2 Then
                                l = lec_mes.Item("Sn___3")
                            ElseIf lec_mes.Item("D___3") = dia_aser2 Then
                                l = lec_mes.Item("Dn___3")
                                'CUARTA SEMANA
                            ElseIf lec_mes.Item("L___4") = dia_aser2 Then
                                l = lec_mes.Item("Ln___4")
                            ElseIf lec_mes.Item("M___4") = dia_aser2 Then
                                l = lec_mes.Item("Mn___4")
                            ElseIf lec_mes.Item("X___4") = dia_aser2 Then
                                l = lec_mes.Item("Xn___4")
                            ElseIf lec_mes.Item("J___4") = dia_aser2 Then
                                l = lec_mes.Item("Jn___4")
                            ElseIf lec_mes.Item("V___4") = dia_aser2 Then
                                l = lec_mes.Item("Vn___4")
                            ElseIf lec_mes.Item("S___4") = dia_aser2 Then
                                l = lec_mes.Item("Sn___4")
                            ElseIf lec_mes.Item("D___4") = dia_aser2 Then
                                l = lec_mes.Item("Dn___4")
                                'QUINTA SEMANA
                            ElseIf lec_mes.Item("L___5") = dia_aser2 Then
                                l = lec_mes.Item("Ln___5")
                            ElseIf lec_mes.Item("M___5") = dia_aser2 Then
                                l = lec_mes.Item("Mn___5")
                            ElseIf lec_mes.Item("X___5") = dia_aser2 Then
                                l = lec_mes.Item("Xn___5")
                            ElseIf lec_mes.Item("J___5") = dia_aser2 Then
                                l = lec_mes.Item("Jn___5")
                            ElseIf lec_mes.Item("V___5") = dia_aser2 Then
                                l = lec_mes.Item("Vn___5")
                            ElseIf lec_mes.Item("S___5") = dia_aser2 Then
                                l = lec_mes.Item("Sn___5")
                            ElseIf lec_mes.Item("D___5") = dia_aser2 Then
                                l = lec_mes.Item("Dn___5")
                                'SEXTA SEMANA
                            ElseIf lec_mes.Item("L___6") = dia_aser2 Then
                                l = lec_mes.Item("Ln___6")
                            ElseIf lec_mes.Item("M___6") = dia_aser2 Then
                                l = lec_mes.Item("Mn___6")
                            ElseIf lec_mes.Item("X___6") = dia_aser2 Then
                                l = lec_mes.Item("Xn___6")
                            ElseIf lec_mes.Item("J___6") = dia_aser2 Then
                                l = lec_mes.Item("Jn___6")
                            ElseIf lec_mes.Item("V___6") = dia_aser2 Then
                                l = lec_mes.Item("Vn___6")
                            ElseIf lec_mes.Item("S___6") = dia_aser2 Then
                                l = lec_mes.Item("Sn___6")
                            ElseIf lec_mes.Item("D___6") = dia_aser2 Then
                                l = lec_mes.Item("Dn___6")
                            End If
                        End While
                        ' The reader and the connection are closed before the slot query opens
                        ' dbCon again.
                        lec_mes.Close()
                        lec_mes = Nothing
                        dbCon.Close()

                        ' Only the second character of the day code is kept, after trimming. A
                        ' code shorter than two characters leaves l empty.
                        l = Trim(Mid(l, 2, 1))

                        ' Digits pass through unchanged, as do any characters outside "a" to "r".
                        Select Case l
                            Case "a"
                                l = "10"
                            Case "b"
                                l = "11"
                            Case "c"
                                l = "12"
                            Case "d"
                                l = "13"
                            Case "e"
                                l = "14"
                            Case "f"
                                l = "15"
                            Case "g"
                                l = "16"
                            Case "h"
                                l = "17"
                            Case "i"
                                l = "18"
                            Case "j"
                                l = "19"
                            Case "k"
                                l = "20"
                            Case "l"
                                l = "21"
                            Case "m"
                                l = "22"
                            Case "n"
                                l = "23"
                            Case "o"
                                l = "24"
                            Case "p"
                                l = "25"
                            Case "q"
                                l = "26"
                            Case "r"
                                l = "27"
                        End Select

                        ' The second character of the day code is a digit or a letter from "a" to
                        ' "r", which the Select above turns into 10 to 27. Adding 1 gives the
                        ' TRAMO_HORARIO ID. Example: "3" gives ID 4, and "c" gives 12 and then ID
                        ' 13. If no day cell matched, l is empty, no row is found and the pass is
                        ' refused. Any other character, such as an uppercase letter, makes Int throw.
                        If l <> "" Then l = Int(l) + 1
                        'FIN CODIGO DEL MES NUMERO--------------------------------------------------------------------------------------------------
                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()
                        'inter
                        cmd_sel_cod_tra_hor = New MySqlCommand
                        cmd_sel_cod_tra_hor.Connection = dbCon
                        ' The ID goes in as quoted text. With l empty the query asks for ID '',
                        ' and if no row comes back the times stay empty and dflab stays "0".
                        cmd_sel_cod_tra_hor.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & l & "';"
                        cmd_sel_cod_tra_hor.CommandType = CommandType.Text
                        lec_cod_tra = cmd_sel_cod_tra_hor.ExecuteReader
                        While lec_cod_tra.Read
                            ' he1 and hs1 bound the first band and he2 and hs2 the second, as the
                            ' band test below uses them. lABORABLE fills dflab. If several rows
                            ' come back, the last one read wins.
                            hora1 = lec_cod_tra.Item("he1")
                            hora2 = lec_cod_tra.Item("hs1")
                            hora3 = lec_cod_tra.Item("he2")
                            hora4 = lec_cod_tra.Item("hs2")
                            dflab = lec_cod_tra.Item("lABORABLE")
                        End While
                        lec_cod_tra.Close()
                        lec_cod_tra = Nothing
                        dbCon.Close()
                    Else
                        'inter
                        Dim cmd_insert_horario As New MySqlCommand
                        ' Weekly mode. The horarios row whose id is the door's schedule code holds
                        ' times and a working-day flag for each weekday, under the column prefixes
                        ' l, m, x, j, v, s and d. This query runs on dbCon as it was opened at the
                        ' start of the call, with no Close and Open before it.
                        cmd_insert_horario.Connection = dbCon
                        cmd_insert_horario.CommandText = "SELECT * FROM horarios where id = @id"
                        cmd_insert_horario.Parameters.AddWithValue("@id", If(acchorario2, ""))
                        cmd_insert_horario.CommandType = CommandType.Text
                        dbrdr = cmd_insert_horario.ExecuteReader
                        While dbrdr.Read
                            ' r is the weekday number as text. Select Case compares it with the
                            ' Integer labels by converting under Option Strict Off.
                            r = n_dia_calen
                            Select Case r
                                Case 1
                                    hora1 = dbrdr.Item("lhe1")
                                    hora2 = dbrdr.Item("lhs1")
                                    hora3 = dbrdr.Item("lhe2")
                                    hora4 = dbrdr.Item("lhs2")
                                    dflab = dbrdr.Item("ll")
                                Case 2
                                    hora1 = dbrdr.Item("mhe1")
                                    hora2 = dbrdr.Item("mhs1")
                                    hora3 = dbrdr.Item("mhe2")
                                    hora4 = dbrdr.Item("mhs2")
                                    dflab = dbrdr.Item("ml")
                                Case 3
                                    hora1 = dbrdr.Item("xhe1")
                                    hora2 = dbrdr.Item("xhs1")
                                    hora3 = dbrdr.Item("xhe2")
                                    hora4 = dbrdr.Item("xhs2")
                                    dflab = dbrdr.Item("xl")
                                Case 4
                                    hora1 = dbrdr.Item("jhe1")
                                    hora2 = dbrdr.Item("jhs1")
                                    hora3 = dbrdr.Item("jhe2")
                                    hora4 = dbrdr.Item("jhs2")
                                    dflab = dbrdr.Item("jl")
                                Case 5
                                    hora1 = dbrdr.Item("vhe1")
                                    hora2 = dbrdr.Item("vhs1")
                                    hora3 = dbrdr.Item("vhe2")
                                    hora4 = dbrdr.Item("vhs2")
                                    dflab = dbrdr.Item("vl")
                                Case 6
                                    hora1 = dbrdr.Item("she1")
                                    hora2 = dbrdr.Item("shs1")
                                    hora3 = dbrdr.Item("she2")
                                    hora4 = dbrdr.Item("shs2")
                                    dflab = dbrdr.Item("sl")
                                Case 7
                                    ' Case 7 serves Sunday from Weekday in the plain-read path. On
                                    ' this path Sunday arrives as 0 and is handled by the next
                                    ' case.
                                    hora1 = dbrdr.Item("dhe1")
                                    hora2 = dbrdr.Item("dhs1")
                                    hora3 = dbrdr.Item("dhe2")
                                    hora4 = dbrdr.Item("dhs2")
                                    dflab = dbrdr.Item("dl")
                                Case 0
                                    hora1 = dbrdr.Item("dhe1")
                                    hora2 = dbrdr.Item("dhs1")
                                    hora3 = dbrdr.Item("dhe2")
                                    hora4 = dbrdr.Item("dhs2")
                                    dflab = dbrdr.Item("dl")
                            End Select

                        End While
                        ' The reader is closed here, but dbCon stays open after this branch.
                        dbrdr.Close()
                        dbrdr = Nothing
                        'fin inter
                    End If
                    ' A day flag of "0", or no schedule row at all, refuses the pass.
                    If dflab = "0" Then
                        b2enprocesoa = False
                        b2enprocesoa3 = True
                        Exit Sub
                    Else
                        ' accporhora2 is cleared before the band check, and set after the door
                        ' Select when the band matched and any password asked was right.
                        accporhora2 = False
                        'primer tramo empresas
                        If hora > hora1 And hora < hora2 Then
                            num_menu_term_2 = "0,1,2,si"
                        End If
                        'segundo tramo empresas
                        If hora > hora3 And hora < hora4 Then
                            num_menu_term_2 = "0,1,2,si"
                        End If
                    End If

                    'FIN FICHAJE POR TRAMOS HORARIOS PERSONALIZADOS----------------------------------------------------------------------------

                    Select Case puerta2
                        ' Password step. It runs only when the time band matched and the door's
                        ' otpN box reads "1". Doors without that box set go straight to the grant
                        ' test with "0,1,2,si".
                        Case "1"
                            If num_menu_term_2 = "0,1,2,si" And otp1.Text = "1" Then

                                ' The prompt replaces the display. cadena2 is still empty here, so
                                ' only one line of text is sent.
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                ' Setting "0,4" and spinning on DoEvents holds this call until
                                ' another handler changes num_menu_term_2. Reader and UI events
                                ' run inside this loop on the same thread. Leaving the loop with
                                ' "0,1,2,si" grants the pass, and any other value refuses it.
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If

                        ' Doors 2 to 15 repeat the same steps, each with its own otpN box.
                        Case "2"
                            If num_menu_term_2 = "0,1,2,si" And otp2.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "3"
                            If num_menu_term_2 = "0,1,2,si" And otp3.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "4"
                            If num_menu_term_2 = "0,1,2,si" And otp4.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "5"
                            If num_menu_term_2 = "0,1,2,si" And otp5.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "6"
                            If num_menu_term_2 = "0,1,2,si" And otp6.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "7"
                            If num_menu_term_2 = "0,1,2,si" And otp7.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "8"
                            If num_menu_term_2 = "0,1,2,si" And otp8.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "9"
                            If num_menu_term_2 = "0,1,2,si" And otp9.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "10"
                            If num_menu_term_2 = "0,1,2,si" And otp10.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "11"
                            If num_menu_term_2 = "0,1,2,si" And otp11.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "12"
                            If num_menu_term_2 = "0,1,2,si" And otp12.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "13"
                            If num_menu_term_2 = "0,1,2,si" And otp13.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While

                            Else

                            End If
                        Case "14"
                            If num_menu_term_2 = "0,1,2,si" And otp14.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        Case "15"
                            If num_menu_term_2 = "0,1,2,si" And otp15.Text = "1" Then
                                linea = "Introduzca Password:"
                                cadena1 = KimLib01.StringLen20(linea)
                                error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                                num_menu_term_2 = "0,4"
                                While num_menu_term_2 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            Else

                            End If
                        ' Door values outside 1 to 15 have no password step, and the grant rests
                        ' on the band test alone.
                        Case Else

                    End Select
                    ' Example: a band match at a door without a password grants at once. At a door
                    ' with a password, the result depends on the value the wait ended with.
                    If num_menu_term_2 = "0,1,2,si" Then accporhora2 = True
                    If accporhora2 = False Then
                        b2enprocesoa = False
                        b2enprocesoa3 = True
                        Exit Sub
                    Else
                        ' A grant sets tipo2 to "Fichaje" and leaves b2enprocesoa and
                        ' b2enprocesoa3 as they were. No fichajes row is written on this path.
                        tipo2 = "Fichaje"
                    End If

                ' Plain read. An open incident takes priority, and a check-in or check-out is
                ' recorded only when there is none.
                Case Else
                    'GARRINO TERMINAL, COMPROBACION LECTOR
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()

                    obt_dat_inci = New MySqlCommand
                    obt_dat_inci.Connection = dbCon
                    ' This is the same query as in the incident branch, ordered by id so the
                    ' newest open row is read last.
                    obt_dat_inci.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                    obt_dat_inci.CommandType = CommandType.Text

                    Try
                        DbRdrinci = obt_dat_inci.ExecuteReader
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try
                    ' The default is "Finalizada", so a user without open incident rows goes straight
                    ' on to a check-in or check-out.
                    estadoinc2 = "Finalizada"
                    ' As in the incident branch, the last row read supplies the id, code and
                    ' state, and a row that fails to convert is skipped.
                    While DbRdrinci.Read
                        Try
                            idi_ult_inci_term2 = DbRdrinci.Item("id")
                            inci_act_term2 = DbRdrinci.Item("incidencia")
                            estadoinc2 = DbRdrinci.Item("estado")
                        Catch ex As Exception

                        End Try

                    End While
                    DbRdrinci.Close()
                    DbRdrinci = Nothing
                    dbCon.Close()
                    ' With an open incident no check is recorded. The reader asks to finish it,
                    ' and "0,0,2,1" makes the next call close idi_ult_inci_term2. seg_fich2 is set
                    ' to "1" only on this path.
                    If estadoinc2 = "Iniciada" Then
                        linea = "Incidencia N. " & inci_act_term2
                        cadena1 = KimLib01.StringLen20(linea)
                        linea1 = "Iniciada, Finalizar?"
                        cadena2 = KimLib01.StringLen20(linea1)
                        error1 = KBIOMAXctl2.WriteDisplay(cadena1 & cadena2)
                        num_menu_term_2 = "0,0,2,1"
                        seg_fich2 = "1"
                    Else

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()


                        Dim selhoras As New MySqlCommand
                        selhoras.Connection = dbCon
                        ' The user's row supplies the schedule code and the df flag that sets the
                        ' direction of this check.
                        selhoras.CommandText = "SELECT * FROM usuarios where id = " & x
                        selhoras.CommandType = CommandType.Text
                        Try
                            DbRdrsel = selhoras.ExecuteReader
                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            Exit Sub
                        End Try
                        While DbRdrsel.Read


                            ' nhorariora_usu_term2 is a form field, so it keeps its earlier value
                            ' when no user row is read.
                            nhorariora_usu_term2 = DbRdrsel.Item("horario")
                            hes = DbRdrsel.Item("df")
                            ' A df of "d" records a Salida and "f" an Entrada. The flag is flipped
                            ' after the insert, so passes alternate. Any other df leaves
                            ' n_usuarios unset and Estado2 at its previous value, so ES is stored
                            ' empty and no flip happens.
                            If hes = "d" Then
                                n_usuarios = "Salida"
                                Estado2 = "Salida"
                            Else

                            End If
                            If hes = "f" Then
                                n_usuarios = "Entrada"
                                Estado2 = "Entrada"
                            Else

                            End If
                        End While
                        DbRdrsel.Close()
                        DbRdrsel = Nothing
                        dbCon.Close()
                        'FICHAJE POR TRAMOS HORARIOS PERSONALIZADOS----------------------------------------------------------------------------
                        'CODIGO DEL DIA PARA EL CALENDARIO DE LABORAVBLE Y FINES DE SEMANA
                        fecha_calendario = Now.Date
                        ' Weekday with Monday first gives 1 for Monday through 7 for Sunday. The
                        ' Sunday columns are therefore reached through Case 7 on this path, not
                        ' Case 0.
                        n_dia_calen = Weekday(fecha_calendario, FirstDayOfWeek.Monday)
                        'FIN CODIGO DEL DIA PARA EL CALENDARIO DE LABORAVBLE Y FINES DE SEMANA
                        If My.Settings.Usar_calendario = True Then
                            'CODIGO DEL MES EN TEXTO------------------------------------
                            m = ""
                            ' Calendar mode works as in the access path, but the calendar code
                            ' comes from the user's horario instead of the door.
                            n_mes_texto = ""
                            dia_aser2 = ""
                            l = ""
                            m = Now.Month
                            dia_aser2 = Now.Day
                            Select Case m
                                Case "1"
                                    n_mes_texto = "ENERO"
                                Case "2"
                                    n_mes_texto = "FEBRERO"
                                Case "3"
                                    n_mes_texto = "MARZO"
                                Case "4"
                                    n_mes_texto = "ABRIL"
                                Case "5"
                                    n_mes_texto = "MAYO"
                                Case "6"
                                    n_mes_texto = "JUNIO"
                                Case "7"
                                    n_mes_texto = "JULIO"
                                Case "8"
                                    n_mes_texto = "AGOSTO"
                                Case "9"
                                    n_mes_texto = "SEPTIEMBRE"
                                Case "10"
                                    n_mes_texto = "OCTUBRE"
                                Case "11"
                                    n_mes_texto = "NOVIEMBRE"
                                Case "12"
                                    n_mes_texto = "DICIEMBRE"
                            End Select

                            'FIN CODIGO DEL MES EN TEXTO-----------------------------------

                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If

                            dbCon.Open()
                            'inter
                            cmd_mes = New MySqlCommand
                            cmd_mes.Connection = dbCon
                            cmd_mes.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @codigo) AND (MES = @mes);"
                            cmd_mes.Parameters.AddWithValue("@codigo", If(nhorariora_usu_term2, ""))
                            cmd_mes.Parameters.AddWithValue("@mes", n_mes_texto)
                            cmd_mes.CommandType = CommandType.Text
                            lec_mes = cmd_mes.ExecuteReader
                            While lec_mes.Read
                                ' CStr turns each cell into text before it is compared with
                                ' today's day.
                                If CStr(lec_mes.Item("L___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Ln___1")
                                ElseIf CStr(lec_mes.Item("M___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Mn___1")
                                ElseIf CStr(lec_mes.Item("X___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Xn___1")
                                ElseIf CStr(lec_mes.Item("J___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Jn___1")
                                ElseIf CStr(lec_mes.Item("V___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Vn___1")
                                ElseIf CStr(lec_mes.Item("S___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Sn___1")
                                ElseIf CStr(lec_mes.Item("D___1")) = dia_aser2 Then
                                    l = lec_mes.Item("Dn___1")
                                    'SEGUNDA SEMANA
                                ElseIf CStr(lec_mes.Item("L___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Ln___2")
                                ElseIf CStr(lec_mes.Item("M___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Mn___2")
                                ElseIf CStr(lec_mes.Item("X___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Xn___2")
                                ElseIf CStr(lec_mes.Item("J___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Jn___2")
                                ElseIf CStr(lec_mes.Item("V___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Vn___2")
                                ElseIf CStr(lec_mes.Item("S___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Sn___2")
                                ElseIf CStr(lec_mes.Item("D___2")) = dia_aser2 Then
                                    l = lec_mes.Item("Dn___2")
                                    'TERCERA SEMANA
                                ElseIf CStr(lec_mes.Item("L___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Ln___3")
                                ElseIf CStr(lec_mes.Item("M___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Mn___3")
                                ElseIf CStr(lec_mes.Item("X___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Xn___3")
                                ElseIf CStr(lec_mes.Item("J___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Jn___3")
                                ElseIf CStr(lec_mes.Item("V___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Vn___3")
                                ElseIf CStr(lec_mes.Item("S___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Sn___3")
                                ElseIf CStr(lec_mes.Item("D___3")) = dia_aser2 Then
                                    l = lec_mes.Item("Dn___3")
                                    'CUARTA SEMANA
                                ElseIf CStr(lec_mes.Item("L___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Ln___4")
                                ElseIf CStr(lec_mes.Item("M___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Mn___4")
                                ElseIf CStr(lec_mes.Item("X___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Xn___4")
                                ElseIf CStr(lec_mes.Item("J___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Jn___4")
                                ElseIf CStr(lec_mes.Item("V___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Vn___4")
                                ElseIf CStr(lec_mes.Item("S___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Sn___4")
                                ElseIf CStr(lec_mes.Item("D___4")) = dia_aser2 Then
                                    l = lec_mes.Item("Dn___4")
                                    'QUINTA SEMANA
                                ElseIf CStr(lec_mes.Item("L___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Ln___5")
                                ElseIf CStr(lec_mes.Item("M___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Mn___5")
                                ElseIf CStr(lec_mes.Item("X___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Xn___5")
                                ElseIf CStr(lec_mes.Item("J___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Jn___5")
                                ElseIf CStr(lec_mes.Item("V___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Vn___5")
                                ElseIf CStr(lec_mes.Item("S___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Sn___5")
                                ElseIf CStr(lec_mes.Item("D___5")) = dia_aser2 Then
                                    l = lec_mes.Item("Dn___5")
                                    'SEXTA SEMANA
                                ElseIf CStr(lec_mes.Item("L___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Ln___6")
                                ElseIf CStr(lec_mes.Item("M___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Mn___6")
                                ElseIf CStr(lec_mes.Item("X___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Xn___6")
                                ElseIf CStr(lec_mes.Item("J___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Jn___6")
                                ElseIf CStr(lec_mes.Item("V___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Vn___6")
                                ElseIf CStr(lec_mes.Item("S___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Sn___6")
                                ElseIf CStr(lec_mes.Item("D___6")) = dia_aser2 Then
                                    l = lec_mes.Item("Dn___6")
                                End If
                            End While
                            lec_mes.Close()
                            lec_mes = Nothing
                            dbCon.Close()

                            ' This uses the same reduction to one character and the same letter
                            ' table as the access path.
                            l = Trim(Mid(l, 2, 1))

                            Select Case l
                                Case "a"
                                    l = "10"
                                Case "b"
                                    l = "11"
                                Case "c"
                                    l = "12"
                                Case "d"
                                    l = "13"
                                Case "e"
                                    l = "14"
                                Case "f"
                                    l = "15"
                                Case "g"
                                    l = "16"
                                Case "h"
                                    l = "17"
                                Case "i"
                                    l = "18"
                                Case "j"
                                    l = "19"
                                Case "k"
                                    l = "20"
                                Case "l"
                                    l = "21"
                                Case "m"
                                    l = "22"
                                Case "n"
                                    l = "23"
                                Case "o"
                                    l = "24"
                                Case "p"
                                    l = "25"
                                Case "q"
                                    l = "26"
                                Case "r"
                                    l = "27"
                            End Select

                            ' This uses the same mapping as the access path: a digit, or "a" to
                            ' "r" for 10 to 27, plus 1. Example: "c" gives ID 13. A day with no
                            ' matching cell leaves l empty: no slot, and no lateness is stored.
                            If l <> "" Then l = Int(l) + 1
                            'CODIGO DEL MES NUMERO-----------------------------
                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If

                            dbCon.Open()
                            'inter
                            cmd_sel_cod_tra_hor = New MySqlCommand
                            cmd_sel_cod_tra_hor.Connection = dbCon
                            ' If no slot row comes back, the times stay Nothing, and the lateness
                            ' Select below detects that through hora2.
                            cmd_sel_cod_tra_hor.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = '" & l & "';"
                            cmd_sel_cod_tra_hor.CommandType = CommandType.Text
                            lec_cod_tra = cmd_sel_cod_tra_hor.ExecuteReader
                            While lec_cod_tra.Read
                                hora1 = lec_cod_tra.Item("he1")
                                hora2 = lec_cod_tra.Item("hs1")
                                hora3 = lec_cod_tra.Item("he2")
                                hora4 = lec_cod_tra.Item("hs2")
                                dflab = lec_cod_tra.Item("lABORABLE")
                            End While
                            'FIN CODIGO DEL MES NUMERO------------------------
                            lec_cod_tra.Close()
                            lec_cod_tra = Nothing
                            dbCon.Close()
                        Else
                            ' Weekly mode, reading the user's horarios row, with dbCon reopened
                            ' before the query.
                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If

                            dbCon.Open()
                            'inter
                            Dim cmd_insert_horario As New MySqlCommand
                            cmd_insert_horario.Connection = dbCon
                            cmd_insert_horario.CommandText = "SELECT * FROM horarios where id = @id"
                            cmd_insert_horario.Parameters.AddWithValue("@id", If(nhorariora_usu_term2, ""))
                            cmd_insert_horario.CommandType = CommandType.Text
                            dbrdr = cmd_insert_horario.ExecuteReader
                            While dbrdr.Read
                                r = n_dia_calen
                                Select Case r
                                    Case 1
                                        hora1 = dbrdr.Item("lhe1")
                                        hora2 = dbrdr.Item("lhs1")
                                        hora3 = dbrdr.Item("lhe2")
                                        hora4 = dbrdr.Item("lhs2")
                                        dflab = dbrdr.Item("ll")
                                    Case 2
                                        hora1 = dbrdr.Item("mhe1")
                                        hora2 = dbrdr.Item("mhs1")
                                        hora3 = dbrdr.Item("mhe2")
                                        hora4 = dbrdr.Item("mhs2")
                                        dflab = dbrdr.Item("ml")
                                    Case 3
                                        hora1 = dbrdr.Item("xhe1")
                                        hora2 = dbrdr.Item("xhs1")
                                        hora3 = dbrdr.Item("xhe2")
                                        hora4 = dbrdr.Item("xhs2")
                                        dflab = dbrdr.Item("xl")
                                    Case 4
                                        hora1 = dbrdr.Item("jhe1")
                                        hora2 = dbrdr.Item("jhs1")
                                        hora3 = dbrdr.Item("jhe2")
                                        hora4 = dbrdr.Item("jhs2")
                                        dflab = dbrdr.Item("jl")
                                    Case 5
                                        hora1 = dbrdr.Item("vhe1")
                                        hora2 = dbrdr.Item("vhs1")
                                        hora3 = dbrdr.Item("vhe2")
                                        hora4 = dbrdr.Item("vhs2")
                                        dflab = dbrdr.Item("vl")
                                    Case 6
                                        hora1 = dbrdr.Item("she1")
                                        hora2 = dbrdr.Item("shs1")
                                        hora3 = dbrdr.Item("she2")
                                        hora4 = dbrdr.Item("shs2")
                                        dflab = dbrdr.Item("sl")
                                    Case 7
                                        hora1 = dbrdr.Item("dhe1")
                                        hora2 = dbrdr.Item("dhs1")
                                        hora3 = dbrdr.Item("dhe2")
                                        hora4 = dbrdr.Item("dhs2")
                                        dflab = dbrdr.Item("dl")
                                    ' Weekday never returns 0, so this case is not reached on this
                                    ' path.
                                    Case 0
                                        hora1 = dbrdr.Item("dhe1")
                                        hora2 = dbrdr.Item("dhs1")
                                        hora3 = dbrdr.Item("dhe2")
                                        hora4 = dbrdr.Item("dhs2")
                                        dflab = dbrdr.Item("dl")
                                End Select

                            End While
                            dbrdr.Close()
                            dbrdr = Nothing
                            dbCon.Close()
                            'fin inter
                        End If
                        ' retraso and anticipo are fields, not locals. A time that falls in no
                        ' branch below, such as an Entrada after hs2, or a day with no slot (the
                        ' hours then stay unset), stores both as 00:00, and the display shows the
                        ' current date and time.
                        retraso = "00:00"
                        anticipo = "00:00"
                        ' tiempo_fichaje_term2 is the text shown for the check. It stays the
                        ' current date and time unless a branch below replaces it while
                        ' mostrar_llt_sp is "1".
                        tiempo_fichaje_term2 = Now.ToString
                        ' hora2 is still Nothing when no schedule row was read, because this path
                        ' never clears the hours. The If then selects Case Else and the zero
                        ' values stand. Otherwise Estado2, set from df above, picks the direction.
                        Select Case If(hora2 Is Nothing, "", Estado2)
                            Case "Entrada"
                                ' An Entrada before the end of the first band is judged against
                                ' hora1; later ones are judged against the second band. In every
                                ' branch below, sTiempo gets its two times in earlier-then-later
                                ' order.
                                If hora < hora2 Then
                                    If hora > hora1 Then
                                        ' Example: hora1 08:00 and a read at 08:12 take this
                                        ' branch. sTiempo(08:00, 08:12) is stored as retraso, and
                                        ' anticipo stays 00:00.
                                        retra_adv = hora1
                                        restraso = sTiempo(retra_adv, hora)
                                        retraso = restraso
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term2 = "Llega Tarde " & restraso
                                        Else
                                            tiempo_fichaje_term2 = Now.ToString
                                        End If

                                    Else
                                        ' At or before hora1, the gap to hora1 goes to anticipo
                                        ' and retraso stays 00:00. A read at 07:50 gives
                                        ' sTiempo(07:50, 08:00).
                                        retra_adv = hora1
                                        restraso = sTiempo(hora, retra_adv)
                                        retraso = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term2 = "Llega Pronto " & restraso
                                        Else
                                            tiempo_fichaje_term2 = Now.ToString
                                        End If
                                        anticipo = restraso
                                    End If
                                Else
                                    ' From hora2 on, an Entrada before hora4 is measured against
                                    ' hora3. One at or after hora4 keeps both values at 00:00.
                                    If hora < hora4 Then
                                        If hora > hora3 Then
                                            retra_adv = hora3
                                            restraso = sTiempo(retra_adv, hora)
                                            retraso = restraso
                                            anticipo = "00:00"
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term2 = "Llega Tarde " & restraso
                                            Else
                                                tiempo_fichaje_term2 = Now.ToString
                                            End If
                                        Else
                                            ' Times between the bands land here. Example: with
                                            ' bands 08:00 to 14:00 and 16:00 to 19:00, an Entrada
                                            ' at 15:30 gives anticipo sTiempo(15:30, 16:00).
                                            retra_adv = hora3
                                            restraso = sTiempo(hora, retra_adv)
                                            retraso = "00:00"
                                            anticipo = restraso
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term2 = "Llega Pronto " & restraso
                                            Else
                                                tiempo_fichaje_term2 = Now.ToString
                                            End If
                                        End If
                                    Else

                                    End If
                                End If
                            ' A Salida before hora3 is measured against hora2, the end of the
                            ' first band; from hora3 on it is measured against hora4. Leaving
                            ' early is stored in retraso and leaving late in anticipo.
                            Case "Salida"
                                If hora < hora3 Then
                                    If hora < hora2 Then
                                        ' Example: hora2 14:00 and a Salida at 13:40 give retraso
                                        ' sTiempo(13:40, 14:00), shown as "Sale Pronto" when the
                                        ' setting allows.
                                        retra_adv = hora2
                                        restraso = sTiempo(hora, retra_adv)
                                        retraso = restraso
                                        anticipo = "00:00"
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term2 = "Sale Pronto " & restraso
                                        Else
                                            tiempo_fichaje_term2 = Now.ToString
                                        End If
                                    Else
                                        ' Between hora2 and hora3, the time after the first band's
                                        ' end is stored in anticipo. A Salida at 14:20 gives
                                        ' sTiempo(14:00, 14:20).
                                        retra_adv = hora2
                                        restraso = sTiempo(retra_adv, hora)
                                        retraso = "00:00"
                                        anticipo = restraso
                                        If My.Settings.mostrar_llt_sp = "1" Then
                                            tiempo_fichaje_term2 = "Sale Tarde " & restraso
                                        Else
                                            tiempo_fichaje_term2 = Now.ToString
                                        End If
                                    End If
                                Else
                                    ' A Salida exactly at hora3 matches neither inner branch and
                                    ' keeps both values at 00:00.
                                    If hora > hora3 Then
                                        If hora < hora4 Then
                                            retra_adv = hora4
                                            restraso = sTiempo(hora, retra_adv)
                                            retraso = restraso
                                            anticipo = "00:00"
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term2 = "Sale Pronto " & restraso
                                            Else
                                                tiempo_fichaje_term2 = Now.ToString
                                            End If
                                        Else
                                            ' Example: hora4 19:00 and a Salida at 19:25 give
                                            ' anticipo sTiempo(19:00, 19:25), shown as "Sale
                                            ' Tarde".
                                            retra_adv = hora4
                                            restraso = sTiempo(retra_adv, hora)
                                            retraso = "00:00"
                                            anticipo = restraso
                                            If My.Settings.mostrar_llt_sp = "1" Then
                                                tiempo_fichaje_term2 = "Sale Tarde " & restraso
                                            Else
                                                tiempo_fichaje_term2 = Now.ToString
                                            End If
                                        End If
                                    Else

                                    End If
                                End If
                            Case Else

                        End Select
                        'FICHAJE POR TRAMOS HORARIOS PERSONALIZADOS----------------------------------------------------------------------------

                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If

                        dbCon.Open()
                        Dim cmd_insert_fich2 As New MySqlCommand
                        ' Each check written here is stored with tipo 'A'. fecha and hora come
                        ' from the values taken at the start of the call, not from the moment of
                        ' the insert.
                        cmd_insert_fich2.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES,tipo) values(@codusuario,@usuario,@fecha,@hora,@retraso,@anticipo,@es,'A')"
                        cmd_insert_fich2.Parameters.AddWithValue("@codusuario", CStr(x))
                        cmd_insert_fich2.Parameters.AddWithValue("@usuario", If(nom_usu_term2, ""))
                        cmd_insert_fich2.Parameters.AddWithValue("@fecha", fecha)
                        cmd_insert_fich2.Parameters.AddWithValue("@hora", CStr(hora))
                        cmd_insert_fich2.Parameters.AddWithValue("@retraso", CStr(retraso))
                        cmd_insert_fich2.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                        ' ES gets "Entrada" or "Salida" from df, or an empty string for any other
                        ' df value or a missing user row.
                        cmd_insert_fich2.Parameters.AddWithValue("@es", If(n_usuarios, ""))


                        cmd_insert_fich2.CommandType = CommandType.Text
                        cmd_insert_fich2.Connection = dbCon
                        ' If the insert or the DF flip throws, the error is logged, both
                        ' connections are closed and the method returns without updating the
                        ' status label.
                        Try
                            ' The DF flip runs only after the insert succeeds, inside the same
                            ' Try. A failed insert leaves df as it was, so the next read records
                            ' the same direction again.
                            cmd_insert_fich2.ExecuteNonQuery()
                            ' DF is updated through the second connection, dbCon2, which is closed
                            ' and reopened first, while dbCon stays open for its own Close after
                            ' the Try.
                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If

                            dbCon2.Open()

                            ' hes still holds the df read before the insert, so a "d" user becomes
                            ' "f" and the reverse. Estado2 and n_usuarios are set again to the
                            ' direction just recorded.
                            If hes = "d" Then
                                n_usuarios = "Salida"
                                Dim cmd_d_f_usuarios As New MySqlCommand
                                cmd_d_f_usuarios.CommandText = "update usuarios set DF= 'f' Where ID = '" & x & "'"
                                cmd_d_f_usuarios.CommandType = CommandType.Text
                                cmd_d_f_usuarios.Connection = dbCon2
                                cmd_d_f_usuarios.ExecuteNonQuery()
                                Estado2 = "Salida"
                            Else

                            End If
                            If hes = "f" Then
                                n_usuarios = "Entrada"
                                Dim cmd_d_f_usuarios As New MySqlCommand
                                cmd_d_f_usuarios.CommandText = "update usuarios set DF= 'd' Where ID = '" & x & "'"
                                cmd_d_f_usuarios.CommandType = CommandType.Text
                                cmd_d_f_usuarios.Connection = dbCon2
                                cmd_d_f_usuarios.ExecuteNonQuery()
                                Estado2 = "Entrada"
                            Else

                            End If


                            dbCon2.Close()

                        Catch ex As Exception
                            insertar_notificacion("Error " & ex.ToString, "0")
                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            dbCon.Close()
                            Exit Sub
                        End Try

                        ' On success dbCon is closed only here, after dbCon2 has been closed
                        ' inside the Try.
                        dbCon.Close()

                        ' Estado2 here is the direction of the check just stored. The status bar
                        ' and the balloon both repeat it with the user's name.
                        ToolStripStatusLabel1.Text = "Ultimo registro " & Estado2 & " " & nom_usu_term2 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                        NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado2 & " " & nom_usu_term2 & " a las " & Now.ToString
                        If My.Settings.no_globos <> "1" Then
                            NotifyIcon1.ShowBalloonTip(1000)
                        End If
                        'INICIO: 01-08-2016
                        ult_id2 = x
                        ' ult_id2 and ult_hora2 hold who checked last and when. They are set only
                        ' after a stored check, not after an incident prompt or an error.
                        ult_hora2 = Now
                    End If
            End Select

        End If
    End Sub
End Class
