' Records one event for the user whose id arrives as x, choosing the action from the shared state
' string num_menu_term_8 that earlier calls and other form code set. Depending on that state it
' opens or closes a manual incident, stores a pre-timed automatic incident, decides door access
' from a schedule, pass limits and an optional password, or writes an entry or exit row with
' lateness or earliness measured against the user's schedule. Queries go through the shared
' connection dbCon, and dbCon2 carries the update made while a reader is still open on dbCon.
' Several branches end by setting num_menu_term_8 so that the next call continues the dialogue;
' for example, an open incident found while clocking moves the state so the next call closes that
' incident. Schedules come from CALENDARIO and TRAMO_HORARIO when the Usar_calendario setting is
' on, and otherwise from the weekday columns of horarios.
Imports System.Management
Imports NITGEN.SDK.NBioBSP
Imports NITGEN.SDK
Imports System.Data.Odbc
Imports System.DirectoryServices
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method returns early at several points, so fields it sets before a return stay set.
    ''' dbCon has to exist before the call, because the method closes and reopens it but does not
    ''' create it. Results leave through database rows, shared form fields (num_menu_term_8, tipo8,
    ''' b8enprocesoa, b8enprocesoa3, retraso, anticipo and others), the terminal display, the status
    ''' bar and the tray balloon.
    ''' </summary>
    Private Sub anotar_fichaje8(ByVal x As Integer)

        Dim C8 As String
        Dim E8 As String

        ' cmd5 and rs5 read the user's usuarios row during clocking, and cmd7 flips its DF column
        ' over dbCon2. cmd8 is reused for the incident query and for the horarios read.
        Dim cmd5 As MySqlCommand
        Dim rs5 As IDataReader
        Dim cmd7 As MySqlCommand
        Dim cmd8 As MySqlCommand
        Dim fecha As Date

        Dim sNom As String            ' Primera linea del display
        Dim o As String               ' Segunda linea del display

        ' Set by the calendar or horarios read during clocking. They stay Nothing when no schedule
        ' row is read, and the comparison's selector checks for that through hora2S_c8.
        Dim hora1_c8 As String        'Primera hora de entrada
        Dim hora2_c8 As String        'Segunda hora de salida
        Dim hora1S_C8 As String       'Segunda hora de entrada
        Dim hora2S_c8 As String       'Primera hora de salida
        Dim lab_c8 As String          ' para controlar si es festivo o no
        Dim dataReader4 As IDataReader
        Dim b As Byte
        Dim mens As String
        Dim horaprog As Date          ' Hora programada con la que se compara
        Dim dif As Date               ' Diferencia entre la hora programada y la del fichaje
        ' Counts returned by buscar_numero_pases_dia and buscar_numero_pases_mes, compared with
        ' max_acc_dia_8 and max_acc_mes_8 before door access is granted.
        Dim pasesdia As Integer
        Dim pasesmes As Integer
        Dim cmd9 As MySqlCommand
        Dim dataReader5 As IDataReader
        Dim diasem_acc8 As String     ' Dia de la semana para el horario de acceso
        ' Filled from he1, hs1, he2, hs2 and the working-day flag of the door's schedule, then
        ' used by the door-access window test and the festivo test.
        Dim he1_acc8 As String
        Dim hs1_acc8 As String
        Dim he2_acc8 As String
        Dim hs2_acc8 As String
        Dim lab_acc8 As String

        ' Open throws on a connection that is already open, so the shared dbCon is closed first.
        ' The same close-then-open pair is repeated before later queries because helpers and
        ' earlier branches may leave the connection either open or closed.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim hoy As String
        Dim hora As Date

        ' The slash in a .NET custom date format is the culture's date separator, so the stored
        ' fecha text follows the machine's regional settings. hoy is reused as fecha for incidents
        ' and clock rows, and it is also the day argument to the daily pass counter.
        hoy = Format(Now.Date, "yyyy/MM/dd")
        ' The TimeSpan text is converted back into a Date, so hora holds the current time of day
        ' on the default date that time-only values get. It can then be compared directly with
        ' CDate of stored times such as "09:00", which land on the same date, and CStr(hora) later
        ' yields a time without a date.
        hora = Now.TimeOfDay.ToString

        ' While tipo8 is "Comprobando" the call leaves before touching any table or state field;
        ' reopening the connection just above is its only effect.
        If tipo8 = "Comprobando" Then
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''' Si tiene que entrar incidencia varios niveles ''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim cmd8o As MySqlCommand
        Dim rs8 As IDataReader

        'FASE 1 ;;;;;;;;;;COMPROBAR SI EN PRIMER NIVEL
        Select Case num_menu_term_8
            ' Manual incident request, with inci_term8 holding the incident the user chose. If
            ' that same incident is open, the branch closes it. If a different one is open, it
            ' asks before switching. If none is open, it opens a new one.
            Case "0,0,2"
                'ESCOGE UNA INCIDENCIA COMPRUEBA SI ESTA EN FINALIZADA O INICIADA
                cmd8 = New MySqlCommand
                cmd8.Connection = dbCon
                ' Lists the user's open incidents, ordered by id so that the loop below ends on
                ' the highest id.
                cmd8.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                cmd8.CommandType = CommandType.Text
                Try
                    ' A failed query is reported through insertar_notificacion with the full
                    ' exception text and ends the call, leaving num_menu_term_8 as it was.
                    rs8 = cmd8.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' Cleared before reading so that, with no open incident, estadoinc8 is empty. The
                ' Else branch then inserts a new incident instead of acting on values left by an
                ' earlier call or another user.
                idi_ult_inci_term8 = ""
                inci_act_term8 = ""
                estadoinc8 = ""

                ' Only the last row the reader returns is kept. The query reads open incidents
                ' only, ordered by id, so that row is the most recent open incident.
                While rs8.Read
                    ' Assigning a NULL column to a String throws, and the Catch swallows it for
                    ' that row. The row then keeps whichever of the three fields were assigned
                    ' before the failing column, and later rows still overwrite them.
                    Try
                        idi_ult_inci_term8 = rs8("id")
                        inci_act_term8 = rs8("incidencia")
                        estadoinc8 = rs8("estado")
                    Catch ex As Exception
                    End Try
                End While
                ' The reader must be closed before the same connection runs the update or insert
                ' below, since the MySQL connector refuses another command while a reader is open
                ' on it.
                rs8.Close()
                rs8 = Nothing

                ' The query filters on 'Iniciada' and the field was cleared first, so estadoinc8
                ' is either "Iniciada" or empty here.
                If estadoinc8 = "Iniciada" Then
                    '5 reg.- COMPRUEBA SI LA INCIDENCIA INICIADA ES LA MISMA A LA QUE QUIERO REGISTRAR
                    If inci_act_term8 <> inci_term8 Then
                        mens = "Incidencia N. " & inci_act_term8
                        sNom = KimLib01.StringLen20(mens)
                        mens = "Iniciada, Finalizar?"
                        o = KimLib01.StringLen20(mens)
                        b = KBIOMAXctl8.WriteDisplay(sNom & o)

                        num_menu_term_8 = "0,0,2,1"
                    Else
                        ' Choosing the incident that is already open closes it: hora_final gets
                        ' the current time text and estado becomes 'Finalizada'. For example,
                        ' choosing 7 while 7 is open closes 7.
                        cmd8o = New MySqlCommand        'SI YA TIENE INICIADA UNA INCIDENCIA ANOTAMOS, ESTADO INCIDENCIA FINAL 
                        cmd8o.CommandText = "update incidencias set hora_final= @hora, estado = 'Finalizada' Where ID = @id"
                        cmd8o.Parameters.AddWithValue("@hora", CStr(hora))
                        ' If(a, "") replaces Nothing with an empty string, so AddWithValue
                        ' receives a value instead of Nothing.
                        cmd8o.Parameters.AddWithValue("@id", If(idi_ult_inci_term8, ""))
                        cmd8o.CommandType = CommandType.Text
                        cmd8o.Connection = dbCon
                        cmd8o.ExecuteNonQuery()

                        estinciden_term8 = "Fin"

                        ' In this branch inci_term8 equals the incident just closed, so the status
                        ' text names the right incident.
                        ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                        NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                        NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                        ' Setting no_globos to "1" suppresses the balloon, while the status bar
                        ' text is updated either way. 1000 is the timeout in milliseconds passed
                        ' to ShowBalloonTip.
                        If My.Settings.no_globos <> "1" Then

                            NotifyIcon1.ShowBalloonTip(1000)
                        End If

                        ' After closing, the state becomes "0,0,2,1,1". No case here matches it,
                        ' so a further call in that state goes to the clocking branch.
                        num_menu_term_8 = "0,0,2,1,1"
                    End If
                Else
                    '6 reg.- SI ESTA FINALIZADA, REGISTRAMOS LA QUE QUIERO EN ESTADO INICIADA
                    cmd8o = New MySqlCommand
                    ' No open incident, so a new row is opened with only hora_inicio set. x is
                    ' written into the SQL text and the other values go as parameters. The row
                    ' stays 'Iniciada' until a later call finishes it.
                    cmd8o.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values('" & x & "',@usu,@fecha,@hora,@inci,'Iniciada')"
                    cmd8o.Parameters.AddWithValue("@usu", If(nom_usu_term8, ""))
                    cmd8o.Parameters.AddWithValue("@fecha", hoy)
                    cmd8o.Parameters.AddWithValue("@hora", CStr(hora))
                    cmd8o.Parameters.AddWithValue("@inci", If(inci_term8, ""))
                    cmd8o.CommandType = CommandType.Text
                    cmd8o.Connection = dbCon
                    cmd8o.ExecuteNonQuery()

                    estinciden_term8 = "Inicio"

                    ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                    NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                    NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                    If My.Settings.no_globos <> "1" Then

                        NotifyIcon1.ShowBalloonTip(1000)
                    End If

                    num_menu_term_8 = "0,0,2,1,1"
                End If

            ' Runs after the prompt set by the "0,0,2" branch or by clocking. It relies on
            ' idi_ult_inci_term8 from that earlier call and does not query again, so the id must
            ' not change in between.
            Case "0,0,2,1"
                '7 reg.- BASTA CON PONERLE LA HORA FINAL Y CAMBIAR EL ESTADO DE LA INCIDENCIA INICIADA A FINALIZADA
                cmd8o = New MySqlCommand
                cmd8o.CommandText = "update incidencias set hora_final= @hora, estado = 'Finalizada' Where ID = @id"
                cmd8o.Parameters.AddWithValue("@hora", CStr(hora))
                cmd8o.Parameters.AddWithValue("@id", If(idi_ult_inci_term8, ""))
                cmd8o.CommandType = CommandType.Text
                cmd8o.Connection = dbCon
                cmd8o.ExecuteNonQuery()

                estinciden_term8 = "Fin"

                ' The status text names inci_term8, the incident chosen, while the row closed is
                ' the one whose id is idi_ult_inci_term8.
                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                If My.Settings.no_globos <> "1" Then

                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                num_menu_term_8 = "0,0,2,1,1"
                ' ShowWelcome8 is called with the user's name in this branch alone, after the
                ' incident is closed.
                ShowWelcome8(nom_usu_term8)

            ' Automatic incidents are stored already finished, with hora_final set to now plus the
            ' configured minutes. Example: 15 minutes at 10:00 gives 10:15, and at 23:50 gives
            ' 00:05 of the next day. Like hora_inicio, hora_final gets the time only, while the
            ' List_inc_temp row gets CStr(fm), which includes the date.
            Case "0,0b,2"
                ' The returned tiemp_inci_term8 is used as a number of minutes for AddMinutes and
                ' appears in the status text.
                tiemp_inci_term8 = sacar_tiempo_inci_temp(inci_term8)        'SACAR TIEMPO DE INSIDENCIA AUTOMATICAS TEMPORALES
                dbCon.Open() ' sacar_tiempo_inci_temp closes it after its read
                Dim fm As Date
                fm = Now.AddMinutes(tiemp_inci_term8)

                cmd8o = New MySqlCommand
                ' The row is inserted already 'Finalizada', with the incident stored as "A"
                ' followed by inci_term8, while List_inc_temp below gets inci_term8 without the
                ' prefix. fecha is today's date even when hora_final falls after midnight.
                cmd8o.CommandText = "INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,hora_final,incidencia,estado) values('" & x & "',@usu,@fecha,@hora,@horafin,@inci,'Finalizada')"
                cmd8o.Parameters.AddWithValue("@usu", If(nom_usu_term8, ""))
                cmd8o.Parameters.AddWithValue("@fecha", hoy)
                cmd8o.Parameters.AddWithValue("@hora", CStr(hora))
                cmd8o.Parameters.AddWithValue("@horafin", CStr(CDate(fm.TimeOfDay.ToString)))
                cmd8o.Parameters.AddWithValue("@inci", "A" & inci_term8)
                cmd8o.CommandType = CommandType.Text
                cmd8o.Connection = dbCon
                cmd8o.ExecuteNonQuery()

                'AÑADIR INCIDENCIA TEMPORAL EN LA TABLA List_inc_temp
                cmd8o = New MySqlCommand
                ' N_emple receives nom_usu_term8, the user's name text, not x.
                cmd8o.CommandText = "INSERT INTO List_inc_temp(N_inci,N_emple,hora) values(@inci,@usu,@hora)"
                cmd8o.Parameters.AddWithValue("@inci", If(inci_term8, ""))
                cmd8o.Parameters.AddWithValue("@usu", If(nom_usu_term8, ""))
                cmd8o.Parameters.AddWithValue("@hora", CStr(fm))
                cmd8o.CommandType = CommandType.Text
                cmd8o.Connection = dbCon
                cmd8o.ExecuteNonQuery()

                ' With 15 minutes configured, the status and balloon read "... Estado Incidencia
                ' Automatica 15 min ...".
                estinciden_term8 = "Incidencia Automatica " & tiemp_inci_term8 & " min"

                ToolStripStatusLabel1.Text = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Incidencia"
                NotifyIcon1.BalloonTipText = "Ultima incidencia Nº " & inci_term8 & " Estado " & estinciden_term8 & " " & nom_usu_term8 & " a las " & Now.ToString
                If My.Settings.no_globos <> "1" Then

                    NotifyIcon1.ShowBalloonTip(1000)
                End If
                ' The state is set to "0,0b,2,1,1". No case matches it, so the next call in that
                ' state goes to clocking.
                num_menu_term_8 = "0,0b,2,1,1"

            ' Door access. Both listed states enter here. A refusal sets b8enprocesoa to False and
            ' b8enprocesoa3 to True, which every refusal in this case does. A grant sets tipo8 to
            ' "Fichaje".
            Case "0,1,2", "0,1,2,2,si"
                ' Control de acceso por horario de la puerta
                num_menu_term_8 = "0,1,2,no"
                ' puerta8 selects which of the fifteen door settings apply. siacczN equal to 1
                ' enables that door's schedule hacczN, and any other value refuses at once. A
                ' puerta8 outside "1" to "15" matches no case, so acchorario8 keeps its previous
                ' value and the checks continue.
                Select Case puerta8
                    Case "1"
                        If siaccz1 = 1 Then
                            acchorario8 = haccz1
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "2"
                        If siaccz2 = 1 Then
                            acchorario8 = haccz2
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "3"
                        If siaccz3 = 1 Then
                            acchorario8 = haccz3
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "4"
                        If siaccz4 = 1 Then
                            acchorario8 = haccz4
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "5"
                        If siaccz5 = 1 Then
                            acchorario8 = haccz5
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "6"
                        If siaccz6 = 1 Then
                            acchorario8 = haccz6
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "7"
                        If siaccz7 = 1 Then
                            acchorario8 = haccz7
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "8"
                        If siaccz8 = 1 Then
                            acchorario8 = haccz8
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "9"
                        If siaccz9 = 1 Then
                            acchorario8 = haccz9
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "10"
                        If siaccz10 = 1 Then
                            acchorario8 = haccz10
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "11"
                        If siaccz11 = 1 Then
                            acchorario8 = haccz11
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "12"
                        If siaccz12 = 1 Then
                            acchorario8 = haccz12
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "13"
                        If siaccz13 = 1 Then
                            acchorario8 = haccz13
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "14"
                        If siaccz14 = 1 Then
                            acchorario8 = haccz14
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                    Case "15"
                        If siaccz15 = 1 Then
                            acchorario8 = haccz15
                        Else
                            b8enprocesoa = False
                            b8enprocesoa3 = True
                            Exit Sub
                        End If
                End Select

                ' Limite de pases por dia y por mes
                pasesdia = buscar_numero_pases_dia(CStr(x), hoy, "")
                If max_acc_dia_8 > 0 Then
                    If pasesdia >= Int(max_acc_dia_8) Then
                        b8enprocesoa = False
                        b8enprocesoa3 = True
                        Exit Sub
                    End If
                End If
                ' The daily test runs first, so a user over the daily limit is refused before the
                ' monthly count is queried. The monthly count is still taken when the monthly
                ' limit is off.
                pasesmes = buscar_numero_pases_mes(CStr(x))
                If max_acc_mes_8 > 0 Then
                    If pasesmes >= Int(max_acc_mes_8) Then
                        b8enprocesoa = False
                        b8enprocesoa3 = True
                        Exit Sub
                    End If
                End If

                ' CStr of a DayOfWeek value gives its number, from Sunday 0 to Saturday 6. The
                ' Select in the horarios path compares that text numerically, so Sunday reaches
                ' the Is = 0 case.
                diasem_acc8 = CStr(Now.DayOfWeek)
                ' Defaults for when no schedule row is found: empty times and a working-day flag
                ' of "0", which the festivo test treats as a refusal.
                he1_acc8 = ""
                hs1_acc8 = ""
                he2_acc8 = ""
                hs2_acc8 = ""
                lab_acc8 = "0"

                ' The calendar path reads acchorario8 as a CALENDARIO code. The other path reads
                ' it as a horarios id.
                If My.Settings.Usar_calendario = True Then
                    Dim cmd_13 As MySqlCommand
                    Dim rs_13 As IDataReader
                    Dim Tmes_acc8 As String
                    Dim mescal_acc8 As String
                    Dim numed_acc8 As String
                    Dim reg_acc8 As String

                    Tmes_acc8 = ""
                    mescal_acc8 = ""
                    numed_acc8 = ""
                    reg_acc8 = ""

                    ' Now.Month and Now.Day become text without leading zeros, such as "3" and
                    ' "9". The month number is then turned into the uppercase Spanish name stored
                    ' in CALENDARIO.MES.
                    Tmes_acc8 = Now.Month
                    numed_acc8 = Now.Day
                    Select Case Tmes_acc8
                        Case "1"
                            mescal_acc8 = "ENERO"
                        Case "2"
                            mescal_acc8 = "FEBRERO"
                        Case "3"
                            mescal_acc8 = "MARZO"
                        Case "4"
                            mescal_acc8 = "ABRIL"
                        Case "5"
                            mescal_acc8 = "MAYO"
                        Case "6"
                            mescal_acc8 = "JUNIO"
                        Case "7"
                            mescal_acc8 = "JULIO"
                        Case "8"
                            mescal_acc8 = "AGOSTO"
                        Case "9"
                            mescal_acc8 = "SEPTIEMBRE"
                        Case "10"
                            mescal_acc8 = "OCTUBRE"
                        Case "11"
                            mescal_acc8 = "NOVIEMBRE"
                        Case "12"
                            mescal_acc8 = "DICIEMBRE"
                    End Select
                    ' Con el día y la tabla de calendario del horario de acceso obtenemos el registro de dicho día
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    cmd_13 = New MySqlCommand
                    cmd_13.Connection = dbCon
                    ' One row per calendar code and month is expected. If several match, the last
                    ' one that contains today's day number decides.
                    cmd_13.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @cal) AND (MES = @mes);"
                    cmd_13.Parameters.AddWithValue("@cal", If(acchorario8, ""))
                    cmd_13.Parameters.AddWithValue("@mes", mescal_acc8)
                    cmd_13.CommandType = CommandType.Text
                    rs_13 = cmd_13.ExecuteReader
                    While rs_13.Read
                        ' The row holds day-number cells L___1 to D___6, laid out as the letters L
                        ' to D by columns numbered 1 to 6, each paired with a code cell Ln___1 to
                        ' Dn___6. The day text is compared with the cells in order, and the first
                        ' equal cell gives the code. For example, if J___2 holds 9, then on the
                        ' 9th reg_acc8 becomes Jn___2.
                        Select Case numed_acc8
                            Case Is = rs_13("L___1")
                                reg_acc8 = rs_13("Ln___1")
                            Case Is = rs_13("M___1")
                                reg_acc8 = rs_13("Mn___1")
                            Case Is = rs_13("X___1")
                                reg_acc8 = rs_13("Xn___1")
                            Case Is = rs_13("J___1")
                                reg_acc8 = rs_13("Jn___1")
                            Case Is = rs_13("V___1")
                                reg_acc8 = rs_13("Vn___1")
                            Case Is = rs_13("S___1")
                                reg_acc8 = rs_13("Sn___1")
                            Case Is = rs_13("D___1")
                                reg_acc8 = rs_13("Dn___1")
                            Case Is = rs_13("L___2")
                                reg_acc8 = rs_13("Ln___2")
                            Case Is = rs_13("M___2")
                                reg_acc8 = rs_13("Mn___2")
                            Case Is = rs_13("X___2")
                                reg_acc8 = rs_13("Xn___2")
                            Case Is = rs_13("J___2")
                                reg_acc8 = rs_13("Jn___2")
                            Case Is = rs_13("V___2")
                                reg_acc8 = rs_13("Vn___2")
                            Case Is = rs_13("S___2")
                                reg_acc8 = rs_13("Sn___2")
                            Case Is = rs_13("D___2")
                                reg_acc8 = rs_13("Dn___2")
                            Case Is = rs_13("L___3")
                                reg_acc8 = rs_13("Ln___3")
                            Case Is = rs_13("M___3")
                                reg_acc8 = rs_13("Mn___3")
                            Case Is = rs_13("X___3")
                                reg_acc8 = rs_13("Xn___3")
                            Case Is = rs_13("J___3")
                                reg_acc8 = rs_13("Jn___3")
                            Case Is = rs_13("V___3")
                                reg_acc8 = rs_13("Vn___3")
                            Case Is = rs_13("S___3")
                                reg_acc8 = rs_13("Sn___3")
                            Case Is = rs_13("D___3")
                                reg_acc8 = rs_13("Dn___3")
                            Case Is = rs_13("L___4")
                                reg_acc8 = rs_13("Ln___4")
                            Case Is = rs_13("M___4")
                                reg_acc8 = rs_13("Mn___4")
                            Case Is = rs_13("X___4")
                                reg_acc8 = rs_13("Xn___4")
                            Case Is = rs_13("J___4")
                                reg_acc8 = rs_13("Jn___4")
                            Case Is = rs_13("V___4")
                                reg_acc8 = rs_13("Vn___4")
                            Case Is = rs_13("S___4")
                                reg_acc8 = rs_13("Sn___4")
                            Case Is = rs_13("D___4")
                                reg_acc8 = rs_13("Dn___4")
                            Case Is = rs_13("L___5")
                                reg_acc8 = rs_13("Ln___5")
                            Case Is = rs_13("M___5")
                                reg_acc8 = rs_13("Mn___5")
                            Case Is = rs_13("X___5")
                                reg_acc8 = rs_13("Xn___5")
                            Case Is = rs_13("J___5")
                                reg_acc8 = rs_13("Jn___5")
                            Case Is = rs_13("V___5")
                                reg_acc8 = rs_13("Vn___5")
                            Case Is = rs_13("S___5")
                                reg_acc8 = rs_13("Sn___5")
                            Case Is = rs_13("D___5")
                                reg_acc8 = rs_13("Dn___5")
                            Case Is = rs_13("L___6")
                                reg_acc8 = rs_13("Ln___6")
                            Case Is = rs_13("M___6")
                                reg_acc8 = rs_13("Mn___6")
                            Case Is = rs_13("X___6")
                                reg_acc8 = rs_13("Xn___6")
                            Case Is = rs_13("J___6")
                                reg_acc8 = rs_13("Jn___6")
                            Case Is = rs_13("V___6")
                                reg_acc8 = rs_13("Vn___6")
                            Case Is = rs_13("S___6")
                                reg_acc8 = rs_13("Sn___6")
                            Case Is = rs_13("D___6")
                                reg_acc8 = rs_13("Dn___6")
                        End Select
                    End While
                    rs_13.Close()
                    rs_13 = Nothing
                    dbCon.Close()
                    ' The second character of the day code selects the TRAMO_HORARIO row. A digit
                    ' stays as it is, and a..r stand for 10..27. The +1 below skips the empty
                    ' first row, so a code whose second character is "c" reads ID 13 and one with
                    ' "5" reads ID 6. If no calendar cell matched today, reg_acc8 is empty, no row
                    ' is read and access is refused. Any character other than a digit or a..r
                    ' reaches Int unconverted, and Int throws.
                    reg_acc8 = Trim(Mid(reg_acc8, 2, 1))
                    Select Case reg_acc8
                        Case "a"
                            reg_acc8 = "10"
                        Case "b"
                            reg_acc8 = "11"
                        Case "c"
                            reg_acc8 = "12"
                        Case "d"
                            reg_acc8 = "13"
                        Case "e"
                            reg_acc8 = "14"
                        Case "f"
                            reg_acc8 = "15"
                        Case "g"
                            reg_acc8 = "16"
                        Case "h"
                            reg_acc8 = "17"
                        Case "i"
                            reg_acc8 = "18"
                        Case "j"
                            reg_acc8 = "19"
                        Case "k"
                            reg_acc8 = "20"
                        Case "l"
                            reg_acc8 = "21"
                        Case "m"
                            reg_acc8 = "22"
                        Case "n"
                            reg_acc8 = "23"
                        Case "o"
                            reg_acc8 = "24"
                        Case "p"
                            reg_acc8 = "25"
                        Case "q"
                            reg_acc8 = "26"
                        Case "r"
                            reg_acc8 = "27"
                    End Select
                    If reg_acc8 <> "" Then reg_acc8 = Int(reg_acc8) + 1 ' porque el primer registro vacio 

                    'Ahora buscamos los horarios en Tramo_horario
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    cmd_13 = New MySqlCommand
                    cmd_13.Connection = dbCon
                    cmd_13.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                    cmd_13.Parameters.AddWithValue("@id", reg_acc8)
                    cmd_13.CommandType = CommandType.Text
                    rs_13 = cmd_13.ExecuteReader
                    While rs_13.Read
                        ' lABORABLE is the flag the festivo test reads, and he1/hs1 and he2/hs2
                        ' bound the two access windows.
                        he1_acc8 = rs_13("he1")
                        hs1_acc8 = rs_13("hs1")
                        he2_acc8 = rs_13("he2")
                        hs2_acc8 = rs_13("hs2")
                        lab_acc8 = rs_13("lABORABLE")
                    End While
                    rs_13.Close()
                    rs_13 = Nothing
                    dbCon.Close()
                Else
                    ' Sin calendario buscamos en HORARIOS el horario de acceso del día de la semana
                    cmd9 = New MySqlCommand
                    cmd9.Connection = dbCon
                    cmd9.CommandText = "SELECT * FROM horarios where id = @id"
                    cmd9.Parameters.AddWithValue("@id", If(acchorario8, ""))
                    cmd9.CommandType = CommandType.Text
                    dataReader5 = cmd9.ExecuteReader
                    While dataReader5.Read
                        Select Case diasem_acc8
                            Case Is = 1                                 ' Lunes
                                he1_acc8 = dataReader5("lhe1")
                                hs1_acc8 = dataReader5("lhs1")
                                he2_acc8 = dataReader5("lhe2")
                                hs2_acc8 = dataReader5("lhs2")
                                lab_acc8 = dataReader5("ll")
                            Case Is = 2                                 ' Martes
                                he1_acc8 = dataReader5("mhe1")
                                hs1_acc8 = dataReader5("mhs1")
                                he2_acc8 = dataReader5("mhe2")
                                hs2_acc8 = dataReader5("mhs2")
                                lab_acc8 = dataReader5("ml")
                            Case Is = 3                                 ' Miercoles
                                he1_acc8 = dataReader5("xhe1")
                                hs1_acc8 = dataReader5("xhs1")
                                he2_acc8 = dataReader5("xhe2")
                                hs2_acc8 = dataReader5("xhs2")
                                lab_acc8 = dataReader5("xl")
                            Case Is = 4                                 ' Jueves
                                he1_acc8 = dataReader5("jhe1")
                                hs1_acc8 = dataReader5("jhs1")
                                he2_acc8 = dataReader5("jhe2")
                                hs2_acc8 = dataReader5("jhs2")
                                lab_acc8 = dataReader5("jl")
                            Case Is = 5                                 ' Viernes
                                he1_acc8 = dataReader5("vhe1")
                                hs1_acc8 = dataReader5("vhs1")
                                he2_acc8 = dataReader5("vhe2")
                                hs2_acc8 = dataReader5("vhs2")
                                lab_acc8 = dataReader5("vl")
                            Case Is = 6                                 ' Sabado
                                he1_acc8 = dataReader5("she1")
                                hs1_acc8 = dataReader5("shs1")
                                he2_acc8 = dataReader5("she2")
                                hs2_acc8 = dataReader5("shs2")
                                lab_acc8 = dataReader5("sl")
                            Case Is = 7, Is = 0                         ' Domingo
                                he1_acc8 = dataReader5("dhe1")
                                hs1_acc8 = dataReader5("dhs1")
                                he2_acc8 = dataReader5("dhe2")
                                hs2_acc8 = dataReader5("dhs2")
                                lab_acc8 = dataReader5("dl")
                        End Select
                    End While
                    dataReader5.Close()
                    dataReader5 = Nothing
                End If

                ' Si es festivo no se permite el acceso
                If lab_acc8 = "0" Then
                    b8enprocesoa = False
                    b8enprocesoa3 = True
                Else
                    ' accporhora8 is set at the end when a window matched and any password asked
                    ' was right.
                    accporhora8 = False

                    ' Each window is tested on its own with strict bounds, so a pass exactly at
                    ' he1 or hs1 falls outside. Example: with he1 09:00, hs1 14:00, he2 16:00 and
                    ' hs2 20:00, passes at 10:30 and 17:00 match, and a pass at 15:00 does not.
                    If (hora > CDate(he1_acc8)) And (hora < CDate(hs1_acc8)) Then
                        num_menu_term_8 = "0,1,2,si"
                    End If
                    If (hora > CDate(he2_acc8)) And (hora < CDate(hs2_acc8)) Then
                        num_menu_term_8 = "0,1,2,si"
                    End If

                    ' When a window matched, a door whose otpN text is "1" also asks for a
                    ' password. The prompt goes to the display before the wait below.
                    Select Case puerta8
                        Case "1"
                            If num_menu_term_8 = "0,1,2,si" And otp1.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                ' The wait pumps Windows messages until some other handler changes
                                ' num_menu_term_8 away from "0,4", and the loop has no timeout.
                                ' Other events, including further reads from this terminal, can
                                ' run inside DoEvents while this call is held here.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "2"
                            If num_menu_term_8 = "0,1,2,si" And otp2.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "3"
                            If num_menu_term_8 = "0,1,2,si" And otp3.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "4"
                            If num_menu_term_8 = "0,1,2,si" And otp4.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "5"
                            If num_menu_term_8 = "0,1,2,si" And otp5.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "6"
                            If num_menu_term_8 = "0,1,2,si" And otp6.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "7"
                            If num_menu_term_8 = "0,1,2,si" And otp7.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "8"
                            If num_menu_term_8 = "0,1,2,si" And otp8.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "9"
                            If num_menu_term_8 = "0,1,2,si" And otp9.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "10"
                            If num_menu_term_8 = "0,1,2,si" And otp10.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "11"
                            If num_menu_term_8 = "0,1,2,si" And otp11.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "12"
                            If num_menu_term_8 = "0,1,2,si" And otp12.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "13"
                            If num_menu_term_8 = "0,1,2,si" And otp13.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "14"
                            If num_menu_term_8 = "0,1,2,si" And otp14.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                        Case "15"
                            If num_menu_term_8 = "0,1,2,si" And otp15.Text = "1" Then
                                mens = "Introduzca Password:"
                                sNom = KimLib01.StringLen20(mens)
                                b = KBIOMAXctl8.WriteDisplay(sNom & o)

                                num_menu_term_8 = "0,4"                         ' Para indicar que está escribiendo la contraseña de acceso.
                                While num_menu_term_8 = "0,4"
                                    System.Windows.Forms.Application.DoEvents()
                                End While
                            End If
                    End Select

                    ' Access is granted when the state ends as "0,1,2,si". That happens directly
                    ' after a window match with no password, or when whatever ended the wait left
                    ' that value.
                    If num_menu_term_8 = "0,1,2,si" Then accporhora8 = True
                    If Not accporhora8 Then
                        b8enprocesoa = False
                        b8enprocesoa3 = True
                    Else
                        ' A grant sets tipo8 to "Fichaje" and writes no row in this branch.
                        tipo8 = "Fichaje"
                    End If
                End If

            ' Clocking. Every state not listed above reaches here, including the "...,1,1" states
            ' that the incident branches leave behind.
            Case Else
                '14 reg.- FICHAJE DE ENTRADA O SALIDA

                'VUELVE A MIRAR EL PRIMER NIVEL SI SIGUE EN LA MISMA INCIDENCIA
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                ' Before clocking, the user's open incidents are read again so that an incident
                ' left running is dealt with first.
                cmd8 = New MySqlCommand
                cmd8.Connection = dbCon
                cmd8.CommandText = "SELECT * FROM incidencias where codusuario = " & x & " AND estado = 'Iniciada' ORDER BY id"
                cmd8.CommandType = CommandType.Text
                Try
                    rs8 = cmd8.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' Preset to "Finalizada" so a user without open incident rows goes on to the clock-in.
                ' Unlike the "0,0,2" case, idi_ult_inci_term8 and inci_act_term8 are not cleared
                ' here, so with no rows they keep earlier values. They are read here only when an
                ' open incident was found.
                estadoinc8 = "Finalizada"
                While rs8.Read
                    Try
                        idi_ult_inci_term8 = rs8("id")
                        inci_act_term8 = rs8("incidencia")
                        estadoinc8 = rs8("estado")
                    Catch ex As Exception
                    End Try
                End While
                rs8.Close()
                rs8 = Nothing
                dbCon.Close()
                '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                If estadoinc8 = "Iniciada" Then
                    mens = "Incidencia N. " & inci_act_term8
                    sNom = KimLib01.StringLen20(mens)
                    mens = "Iniciada, Finalizar?"
                    o = KimLib01.StringLen20(mens)
                    b = KBIOMAXctl8.WriteDisplay(sNom & o)

                    num_menu_term_8 = "0,0,2,1"
                    seg_fich8 = "1"
                    Exit Sub
                End If
                '************************#############******************************
                ' Busca el estado de entrada o salida del del usuario.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                ' The user's usuarios row supplies the schedule code (horario) and the DF flag,
                ' which this code flips between 'd' and 'f' when it reads one of them.
                cmd5 = New MySqlCommand
                cmd5.Connection = dbCon
                cmd5.CommandText = "SELECT * FROM usuarios where id = " & x
                cmd5.CommandType = CommandType.Text
                Try
                    rs5 = cmd5.ExecuteReader
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' ***************************2****************************************
                While rs5.Read
                    ' nhorariora_usu_term8 serves as the CALENDARIO code in the calendar path and
                    ' as the horarios id otherwise.
                    nhorariora_usu_term8 = rs5("horario")                 ' Del mismo usuario
                    ' The update goes through dbCon2 because dbCon still has rs5 open. dbCon2 is
                    ' opened for each row read and closed after the flip.
                    If dbCon2 IsNot Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()
                    E8 = rs5("df")

                    ' Example: DF 'd' makes this clock a Salida and writes 'f', so the next clock
                    ' is an Entrada. Any other DF value leaves C8 unset and Estado8 at its earlier
                    ' value, and the row is then stored with an empty ES.
                    If E8 = "d" Then
                        C8 = "Salida"
                        cmd7 = New MySqlCommand
                        cmd7.CommandText = "update usuarios set DF= 'f' Where ID = '" & x & "'"
                        cmd7.CommandType = CommandType.Text
                        cmd7.Connection = dbCon2
                        cmd7.ExecuteNonQuery()
                        Estado8 = "Salida"
                    End If

                    ' The block above does not change E8, so at most one of the two updates runs
                    ' for a row.
                    If E8 = "f" Then
                        C8 = "Entrada"
                        cmd7 = New MySqlCommand
                        cmd7.CommandText = "update usuarios set DF= 'd' Where ID = '" & x & "'"
                        cmd7.CommandType = CommandType.Text
                        cmd7.Connection = dbCon2
                        cmd7.ExecuteNonQuery()
                        Estado8 = "Entrada"
                    End If
                    dbCon2.Close()
                End While ' Fin del 2
                rs5.Close()
                rs5 = Nothing
                dbCon.Close()

                'Ahora comprobamos el calendario
                ' Primero calculamos con que hora comparar de entrada y salida, si es festivo o no
                ' Extraemos el día de la semana
                fecha = Now.Date
                Dim numerodiat As String
                ' The Monday-first weekday number, as text, is used by the horarios path below.
                ' The door-access branch uses DayOfWeek numbering instead.
                numerodiat = Weekday(fecha, (Microsoft.VisualBasic.FirstDayOfWeek.Monday))

                'Si USAR_CALENDARIO = 1, entonces obtenemos el día del mes.
                'A partir de ahí buscamos la tabla Calendario para ver si es laborable o festivo.
                'Una vez sabemos eso, buscamos el horario que tiene para ese día en TRAMO_HORARIO

                If My.Settings.Usar_calendario = True Then
                    Dim cmd_12 As MySqlCommand
                    Dim rs_12 As IDataReader
                    Dim Tmes As String
                    Dim mescal_c8 As String
                    Dim numed_C8 As String
                    Dim reg8 As String

                    Tmes = ""
                    mescal_c8 = ""
                    numed_C8 = ""
                    reg8 = ""

                    Tmes = Now.Month
                    numed_C8 = Now.Day
                    Select Case Tmes
                        Case "1"
                            mescal_c8 = "ENERO"
                        Case "2"
                            mescal_c8 = "FEBRERO"
                        Case "3"
                            mescal_c8 = "MARZO"
                        Case "4"
                            mescal_c8 = "ABRIL"
                        Case "5"
                            mescal_c8 = "MAYO"
                        Case "6"
                            mescal_c8 = "JUNIO"
                        Case "7"
                            mescal_c8 = "JULIO"
                        Case "8"
                            mescal_c8 = "AGOSTO"
                        Case "9"
                            mescal_c8 = "SEPTIEMBRE"
                        Case "10"
                            mescal_c8 = "OCTUBRE"
                        Case "11"
                            mescal_c8 = "NOVIEMBRE"
                        Case "12"
                            mescal_c8 = "DICIEMBRE"
                    End Select
                    ' Ahora, con el día y la tabla de calendario obtenemos el registro de dicho día
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    cmd_12 = New MySqlCommand
                    cmd_12.Connection = dbCon
                    cmd_12.CommandText = "SELECT * FROM CALENDARIO where (CODIGO_CALENDARIO = @cal) AND (MES = @mes);"
                    cmd_12.Parameters.AddWithValue("@cal", If(nhorariora_usu_term8, ""))
                    cmd_12.Parameters.AddWithValue("@mes", mescal_c8)
                    cmd_12.CommandType = CommandType.Text
                    rs_12 = cmd_12.ExecuteReader
                    While rs_12.Read
                        Select Case numed_C8
                            Case Is = rs_12("L___1")
                                reg8 = rs_12("Ln___1")
                            Case Is = rs_12("M___1")
                                reg8 = rs_12("Mn___1")
                            Case Is = rs_12("X___1")
                                reg8 = rs_12("Xn___1")
                            Case Is = rs_12("J___1")
                                reg8 = rs_12("Jn___1")
                            Case Is = rs_12("V___1")
                                reg8 = rs_12("Vn___1")
                            Case Is = rs_12("S___1")
                                reg8 = rs_12("Sn___1")
                            Case Is = rs_12("D___1")
                                reg8 = rs_12("Dn___1")
                            Case Is = rs_12("L___2")
                                reg8 = rs_12("Ln___2")
                            Case Is = rs_12("M___2")
                                reg8 = rs_12("Mn___2")
                            Case Is = rs_12("X___2")
                                reg8 = rs_12("Xn___2")
                            Case Is = rs_12("J___2")
                                reg8 = rs_12("Jn___2")
                            Case Is = rs_12("V___2")
                                reg8 = rs_12("Vn___2")
                            Case Is = rs_12("S___2")
                                reg8 = rs_12("Sn___2")
                            Case Is = rs_12("D___2")
                                reg8 = rs_12("Dn___2")
                            Case Is = rs_12("L___3")
                                reg8 = rs_12("Ln___3")
                            Case Is = rs_12("M___3")
                                reg8 = rs_12("Mn___3")
                            Case Is = rs_12("X___3")
                                reg8 = rs_12("Xn___3")
                            Case Is = rs_12("J___3")
                                reg8 = rs_12("Jn___3")
                            Case Is = rs_12("V___3")
                                reg8 = rs_12("Vn___3")
                            Case Is = rs_12("S___3")
                                reg8 = rs_12("Sn___3")
                            Case Is = rs_12("D___3")
                                reg8 = rs_12("Dn___3")
                            Case Is = rs_12("L___4")
                                reg8 = rs_12("Ln___4")
                            Case Is = rs_12("M___4")
                                reg8 = rs_12("Mn___4")
                            Case Is = rs_12("X___4")
                                reg8 = rs_12("Xn___4")
                            Case Is = rs_12("J___4")
                                reg8 = rs_12("Jn___4")
                            Case Is = rs_12("V___4")
                                reg8 = rs_12("Vn___4")
                            Case Is = rs_12("S___4")
                                reg8 = rs_12("Sn___4")
                            Case Is = rs_12("D___4")
                                reg8 = rs_12("Dn___4")
                            Case Is = rs_12("L___5")
                                reg8 = rs_12("Ln___5")
                            Case Is = rs_12("M___5")
                                reg8 = rs_12("Mn___5")
                            Case Is = rs_12("X___5")
                                reg8 = rs_12("Xn___5")
                            Case Is = rs_12("J___5")
                                reg8 = rs_12("Jn___5")
                            Case Is = rs_12("V___5")
                                reg8 = rs_12("Vn___5")
                            Case Is = rs_12("S___5")
                                reg8 = rs_12("Sn___5")
                            Case Is = rs_12("D___5")
                                reg8 = rs_12("Dn___5")
                            Case Is = rs_12("L___6")
                                reg8 = rs_12("Ln___6")
                            Case Is = rs_12("M___6")
                                reg8 = rs_12("Mn___6")
                            Case Is = rs_12("X___6")
                                reg8 = rs_12("Xn___6")
                            Case Is = rs_12("J___6")
                                reg8 = rs_12("Jn___6")
                            Case Is = rs_12("V___6")
                                reg8 = rs_12("Vn___6")
                            Case Is = rs_12("S___6")
                                reg8 = rs_12("Sn___6")
                            Case Is = rs_12("D___6")
                                reg8 = rs_12("Dn___6")
                        End Select
                    End While
                    rs_12.Close()
                    rs_12 = Nothing
                    dbCon.Close()
                    ' Decoded the same way as for door access: digit or a..r gives 0..27, then +1
                    ' gives the TRAMO_HORARIO ID. An unmapped character makes Int throw; with no
                    ' cell for today there is no slot, and no lateness is stored.
                    reg8 = Trim(Mid(reg8, 2, 1))
                    Select Case reg8
                        Case "a"
                            reg8 = "10"
                        Case "b"
                            reg8 = "11"
                        Case "c"
                            reg8 = "12"
                        Case "d"
                            reg8 = "13"
                        Case "e"
                            reg8 = "14"
                        Case "f"
                            reg8 = "15"
                        Case "g"
                            reg8 = "16"
                        Case "h"
                            reg8 = "17"
                        Case "i"
                            reg8 = "18"
                        Case "j"
                            reg8 = "19"
                        Case "k"
                            reg8 = "20"
                        Case "l"
                            reg8 = "21"
                        Case "m"
                            reg8 = "22"
                        Case "n"
                            reg8 = "23"
                        Case "o"
                            reg8 = "24"
                        Case "p"
                            reg8 = "25"
                        Case "q"
                            reg8 = "26"
                        Case "r"
                            reg8 = "27"
                    End Select
                    If reg8 <> "" Then reg8 = Int(reg8) + 1 ' porque el primer registro vacio 

                    'Ahora buscamos los horarios en Tramo_horario
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    cmd_12 = New MySqlCommand
                    cmd_12.Connection = dbCon
                    cmd_12.CommandText = "SELECT * FROM TRAMO_HORARIO where ID = @id;"
                    cmd_12.Parameters.AddWithValue("@id", reg8)
                    cmd_12.CommandType = CommandType.Text
                    rs_12 = cmd_12.ExecuteReader
                    While rs_12.Read
                        ' The slot columns feed the comparison below as he1 to hora1_c8, hs1 to
                        ' hora2S_c8, he2 to hora1S_C8 and hs2 to hora2_c8.
                        hora1_c8 = rs_12("he1")
                        hora2S_c8 = rs_12("hs1")
                        hora1S_C8 = rs_12("he2")
                        hora2_c8 = rs_12("hs2")
                        lab_c8 = rs_12("lABORABLE")
                    End While
                    rs_12.Close()
                    rs_12 = Nothing
                    dbCon.Close()
                Else

                    ' Si USAR_CALENDARIO = 0, entonces buscamos el día de la semana de 'fecha'
                    ' Con ese dato buscamos en HORARIOS el registro que corresponde
                    If Not dbCon Is Nothing Then
                        dbCon.Close()
                    End If
                    dbCon.Open()
                    ' Without the calendar, the user's horarios row is read, and the columns of
                    ' today's weekday fill the four slot times.
                    cmd8 = New MySqlCommand
                    cmd8.Connection = dbCon
                    cmd8.CommandText = "SELECT * FROM horarios where id = @id"
                    cmd8.Parameters.AddWithValue("@id", If(nhorariora_usu_term8, ""))
                    cmd8.CommandType = CommandType.Text
                    dataReader4 = cmd8.ExecuteReader
                    ' ***************************3****************************************
                    While dataReader4.Read
                        ' Weekday with FirstDayOfWeek.Monday numbers Monday 1 to Sunday 7.
                        Select Case numerodiat
                            Case Is = 1                                 ' Lunes
                                hora1_c8 = dataReader4("lhe1")
                                hora2S_c8 = dataReader4("lhs1")
                                hora1S_C8 = dataReader4("lhe2")
                                hora2_c8 = dataReader4("lhs2")
                                lab_c8 = dataReader4("ll")
                            Case Is = 2                                 ' Martes
                                hora1_c8 = dataReader4("mhe1")
                                hora2S_c8 = dataReader4("mhs1")
                                hora1S_C8 = dataReader4("mhe2")
                                hora2_c8 = dataReader4("mhs2")
                                lab_c8 = dataReader4("ml")
                            Case Is = 3                                 ' Miercoles
                                hora1_c8 = dataReader4("xhe1")
                                hora2S_c8 = dataReader4("xhs1")
                                hora1S_C8 = dataReader4("xhe2")
                                hora2_c8 = dataReader4("xhs2")
                                lab_c8 = dataReader4("xl")
                            Case Is = 4                                 ' Jueves
                                hora1_c8 = dataReader4("jhe1")
                                hora2S_c8 = dataReader4("jhs1")
                                hora1S_C8 = dataReader4("jhe2")
                                hora2_c8 = dataReader4("jhs2")
                                lab_c8 = dataReader4("jl")
                            Case Is = 5                                 ' Viernes
                                hora1_c8 = dataReader4("vhe1")
                                hora2S_c8 = dataReader4("vhs1")
                                hora1S_C8 = dataReader4("vhe2")
                                hora2_c8 = dataReader4("vhs2")
                                lab_c8 = dataReader4("vl")
                            Case Is = 6                                 ' Sabado
                                hora1_c8 = dataReader4("she1")
                                hora2S_c8 = dataReader4("shs1")
                                hora1S_C8 = dataReader4("she2")
                                hora2_c8 = dataReader4("shs2")
                                lab_c8 = dataReader4("sl")
                            Case Is = 7                                 ' Domingo
                                hora1_c8 = dataReader4("dhe1")
                                hora2S_c8 = dataReader4("dhs1")
                                hora1S_C8 = dataReader4("dhe2")
                                hora2_c8 = dataReader4("dhs2")
                                lab_c8 = dataReader4("dl")

                        End Select
                    End While
                    dataReader4.Close()
                    dataReader4 = Nothing
                    dbCon.Close()
                End If
                '*******************************#############****************************
                ' Ahora viene la comparación con las horas programadas para calcular retraso o anticipo.
                ' With no slot for today, or no branch matching, both are stored as 00:00 and
                ' the display shows the current date and time.
                retraso = CDate("00:00")
                anticipo = CDate("00:00")
                tiempo_fichaje_term8 = Now.ToString
                ' When no slot was read, hora2S_c8 is Nothing and the selector becomes "", so
                ' neither Entrada nor Salida runs and no CDate is applied to missing times.
                ' Otherwise Estado8, set by the DF flip, picks the branch.
                Select Case If(hora2S_c8 Is Nothing, "", Estado8)
                    Case "Entrada"
                        ' An Entrada before hs1 is measured against the first start, he1: after it
                        ' counts as late, and at or before it counts as early. With he1 09:00 and
                        ' hs1 14:00, 09:12 stores retraso as the gap from 09:00 to 09:12, and
                        ' 08:50 stores anticipo as the gap from 08:50 to 09:00.
                        If hora < CDate(hora2S_c8) Then
                            If hora > CDate(hora1_c8) Then
                                horaprog = CDate(hora1_c8)
                                ' In each sTiempo call of this comparison, the branch conditions
                                ' guarantee that the first argument is the earlier time. Keep that
                                ' order when adding cases.
                                dif = sTiempo(horaprog, hora)
                                retraso = dif
                                anticipo = CDate("00:00")
                                ' With mostrar_llt_sp set to "1" the display text names the gap;
                                ' otherwise it stays the current date and time.
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term8 = "Llega Tarde " & dif
                                Else
                                    tiempo_fichaje_term8 = Now.ToString
                                End If
                            Else
                                horaprog = CDate(hora1_c8)
                                dif = sTiempo(hora, horaprog)
                                retraso = CDate("00:00")
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term8 = "Llega Pronto " & dif
                                Else
                                    tiempo_fichaje_term8 = Now.ToString
                                End If
                                anticipo = dif
                            End If
                        Else
                            ' An entry at or after hs2 matches neither branch: retraso and anticipo
                            ' are stored as 00:00, and tiempo_fichaje_term8 shows the date and time.
                            If hora < CDate(hora2_c8) Then
                                ' An Entrada at or after hs1 is measured against the second start,
                                ' he2. With hs1 14:00, he2 16:00 and hs2 20:00, 16:20 is late by
                                ' the gap from 16:00, and 15:45 is early by the gap to 16:00.
                                If hora > CDate(hora1S_C8) Then
                                    horaprog = CDate(hora1S_C8)
                                    dif = sTiempo(horaprog, hora)
                                    retraso = dif
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term8 = "Llega Tarde " & dif
                                    Else
                                        tiempo_fichaje_term8 = Now.ToString
                                    End If
                                Else
                                    horaprog = CDate(hora1S_C8)
                                    dif = sTiempo(hora, horaprog)
                                    retraso = CDate("00:00")
                                    anticipo = dif
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term8 = "Llega Pronto " & dif
                                    Else
                                        tiempo_fichaje_term8 = Now.ToString
                                    End If
                                End If
                            End If
                        End If
                    ' A Salida is split at he2: before it, the exit is compared with hs1, and from
                    ' it on, with hs2. An early exit goes into retraso and a late one into
                    ' anticipo, the same fields that entries use for late and early.
                    Case "Salida"
                        If hora < CDate(hora1S_C8) Then
                            ' Example with hs1 14:00 and he2 16:00: 13:40 is early by the gap to
                            ' 14:00 ("Sale Pronto"), and 14:25, between hs1 and he2, is late by
                            ' the gap from 14:00 ("Sale Tarde").
                            If hora < CDate(hora2S_c8) Then
                                horaprog = CDate(hora2S_c8)
                                dif = sTiempo(hora, horaprog)
                                retraso = dif
                                anticipo = CDate("00:00")
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term8 = "Sale Pronto " & dif
                                Else
                                    tiempo_fichaje_term8 = Now.ToString
                                End If
                            Else
                                horaprog = CDate(hora2S_c8)
                                dif = sTiempo(horaprog, hora)
                                retraso = CDate("00:00")
                                anticipo = dif
                                If My.Settings.mostrar_llt_sp = "1" Then
                                    tiempo_fichaje_term8 = "Sale Tarde " & dif
                                Else
                                    tiempo_fichaje_term8 = Now.ToString
                                End If
                            End If
                        Else
                            ' A clock exactly at he2 fails this strict test. As with late entries,
                            ' retraso and anticipo are then stored as 00:00.
                            If hora > CDate(hora1S_C8) Then
                                ' Example with he2 16:00 and hs2 20:00: 19:30 is early by the gap
                                ' to 20:00, and 20:15 is late by the gap from 20:00.
                                If hora < CDate(hora2_c8) Then
                                    horaprog = CDate(hora2_c8)
                                    dif = sTiempo(hora, horaprog)
                                    retraso = dif
                                    anticipo = CDate("00:00")
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term8 = "Sale Pronto " & dif
                                    Else
                                        tiempo_fichaje_term8 = Now.ToString
                                    End If
                                Else
                                    horaprog = CDate(hora2_c8)
                                    dif = sTiempo(horaprog, hora)
                                    retraso = CDate("00:00")
                                    anticipo = dif
                                    If My.Settings.mostrar_llt_sp = "1" Then
                                        tiempo_fichaje_term8 = "Sale Tarde " & dif
                                    Else
                                        tiempo_fichaje_term8 = Now.ToString
                                    End If
                                End If
                            End If
                        End If
                End Select

                ' Se anota el fichaje
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                cmd8o = New MySqlCommand
                ' One row per clock. fecha is the hoy text and hora the time text. retraso and
                ' anticipo are CStr of Date values, where the 00:00 default gives the culture's
                ' midnight time text. ES is "Entrada", "Salida" or empty.
                cmd8o.CommandText = "INSERT INTO fichajes(codusuario,usuario, fecha,hora,retraso,anticipo,ES) values('" & x & "',@usu,@fecha,@hora,@retraso,@anticipo,@es)"
                cmd8o.Parameters.AddWithValue("@usu", If(nom_usu_term8, ""))
                cmd8o.Parameters.AddWithValue("@fecha", hoy)
                cmd8o.Parameters.AddWithValue("@hora", CStr(hora))
                cmd8o.Parameters.AddWithValue("@retraso", CStr(retraso))
                cmd8o.Parameters.AddWithValue("@anticipo", CStr(anticipo))
                cmd8o.Parameters.AddWithValue("@es", If(C8, ""))
                cmd8o.CommandType = CommandType.Text
                cmd8o.Connection = dbCon
                cmd8o.ExecuteNonQuery()
                dbCon.Close()

                ' The status bar and balloon report Estado8, which keeps its earlier value when DF
                ' was neither 'd' nor 'f'.
                ToolStripStatusLabel1.Text = "Ultimo registro " & Estado8 & " " & nom_usu_term8 & " a las " & Now.ToString
                NotifyIcon1.BalloonTipTitle = "GarriNo - Fichaje"
                NotifyIcon1.BalloonTipText = "Ultimo registro " & Estado8 & " " & nom_usu_term8 & " a las " & Now.ToString
                If My.Settings.no_globos <> "1" Then

                    NotifyIcon1.ShowBalloonTip(1000)
                End If

        End Select

    End Sub

End Class
