' Drives the form's periodic displays and opens its modal dialogs. One timer tick blinks a panel
' and, when the time-display setting is "1", writes a name line and a date-and-time line to each
' of fifteen terminals. Each terminal is written on its own tick countdown, and only when it is
' not marked disconnected. A second tick copies the latest access-record values into labels, plus
' an optional photo. The remaining methods open modal dialogs, loading a grid from MySQL through
' the shared dbCon connection first where one is needed.
Imports KimLib01
Imports MySql.Data.SqlTypes
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data
Imports Interop
Imports System.Security
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once per Timer22 interval and builds a single date/time string shared by all terminals.
    ''' Each terminal's block then either advances its own counter or, once that counter passes the
    ''' configured wait, writes the two display lines and restarts the count. Terminal blocks run in
    ''' order T1 to T15 within one tick, so a slow WriteDisplay call delays every later terminal.
    ''' </summary>
    Private Sub Timer22_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer22.Tick

        ' While Timer_revision_timers is enabled, tu_22 turns green here and red at the end of the
        ' tick. Refresh forces a repaint now, because the handler holds the UI thread and the
        ' green would otherwise never be drawn before it turns red.
        If Timer_revision_timers.Enabled = True Then
            tu_22.BackColor = Color.DarkGreen
            Me.Refresh()
        End If

        ' Flips Panel12's visibility on every tick, so the panel blinks with a period of two ticks
        ' whatever the display setting is.
        If Panel12.Visible = True Then
            Panel12.Visible = False
        Else
            Panel12.Visible = True


        End If


        Dim hora As String
        Dim minuto As String
        Dim dia As String
        Dim mes As String
        Dim año As String
        Dim nombredia As String
        ' Hour, minute, day and month are stored as text and padded to two digits when their
        ' length is 1. For example, 9:05 gives "9" and "5", which become "09" and "05", while 14
        ' stays "14". The year is not padded.
        hora = Now.Hour
        minuto = Now.Minute

        If Len(hora) = 1 Then
            hora = "0" & hora
        End If

        If Len(minuto) = 1 Then
            minuto = "0" & minuto
        End If

        dia = Now.Day
        mes = Now.Month
        año = Now.Year

        If Len(dia) = 1 Then
            dia = "0" & dia
        End If

        If Len(mes) = 1 Then
            mes = "0" & mes
        End If

        ' Maps the weekday to the three-letter label that starts the date line. The full line has
        ' the form "DDD dd/mm/yyyy hh:mm", which is 20 characters with a four-digit year.
        Select Case Now.DayOfWeek

            Case DayOfWeek.Sunday
                nombredia = "DOM"
            Case DayOfWeek.Monday
                nombredia = "LUN"
            Case DayOfWeek.Tuesday
                nombredia = "MAR"
            Case DayOfWeek.Wednesday
                nombredia = "MIE"
            Case DayOfWeek.Thursday
                nombredia = "JUE"
            Case DayOfWeek.Friday
                nombredia = "VIE"
            Case DayOfWeek.Saturday
                nombredia = "SAB"
            Case 7
                nombredia = "DOM"
        End Select

        ' The setting is compared as text, so any value other than exactly "1" skips all terminal
        ' writes. In that case the per-terminal counters do not advance, and only the panel blink
        ' and the marker colours run.
        If My.Settings.mostrar_hora = "1" Then

            ' When desconex_t1 is True, w1 is neither incremented nor reset, so the count resumes
            ' from its stored value once the terminal is reconnected.
            If desconex_t1 = False Then
                ' w1 counts ticks since this terminal's last write and is reset on every branch
                ' below. With tiempo_display_t1 = 5, w1 climbs from 0 to 6 over six ticks and the
                ' seventh tick writes, so one write happens every setting + 2 ticks. Every
                ' terminal uses the T1 setting, which must be numeric text for Int to convert it.
                If w1 > Int(My.Settings.tiempo_display_t1) Then
                    ' A write happens only when num_menu_term_1 is "0". Any other value still
                    ' resets w1, so the terminal waits a full cycle before the next attempt rather
                    ' than retrying on the following tick.
                    If num_menu_term_1 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T1-" & desc1.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)

                        ' Only the T1 branch closes ult_Acceso_2 before writing. The other
                        ' fourteen terminal blocks have no matching step.
                        ult_Acceso_2.Close()

                        ' Any exception from WriteDisplay is discarded, and acc_dll keeps its
                        ' previous value in that case. w1 is still reset below, so a failed write
                        ' waits for the next full cycle.
                        Try
                            acc_dll = KBIOMAXctl1.WriteDisplay(Linea1 + Linea2)
                        Catch k_Errordll_mex1_1 As Exception
                        End Try
                        w1 = 0
                    Else
                        w1 = 0
                    End If
                    w1 = 0
                Else
                    w1 = w1 + 1
                End If
            Else
            End If


            ' T2 through T15 repeat the T1 pattern with their own desconex_tN, wN,
            ' num_menu_term_N, descN, KBIOMAXctlN and acc_dllN. Changing the display format means
            ' editing every block.
            If desconex_t2 = False Then
                If w2 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_2 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T2-" & desc2.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try

                            acc_dll2 = KBIOMAXctl2.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex2_1 As Exception
                        End Try
                        w2 = 0

                    Else
                        w2 = 0

                    End If
                    w2 = 0
                Else
                    w2 = w2 + 1

                End If
            Else
            End If


            If desconex_t3 = False Then
                If w3 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_3 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T3-" & desc3.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)

                        Try

                            acc_dll3 = KBIOMAXctl3.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex3_1 As Exception

                        End Try
                        w3 = 0

                    Else
                        w3 = 0
                    End If
                    w3 = 0
                Else
                    w3 = w3 + 1

                End If
            Else
            End If


            If desconex_t4 = False Then
                If w4 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_4 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T4-" & desc4.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)

                        Try

                            acc_dll4 = KBIOMAXctl4.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex4_1 As Exception
                        End Try
                        w4 = 0

                    Else
                        w4 = 0
                    End If
                    w4 = 0
                Else
                    w4 = w4 + 1

                End If
            Else
            End If

            If desconex_t5 = False Then
                If w5 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_5 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T5-" & desc5.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try

                            acc_dll5 = KBIOMAXctl5.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex5_1 As Exception
                        End Try
                        w5 = 0

                    Else
                        w5 = 0

                    End If
                    w5 = 0
                Else
                    w5 = w5 + 1

                End If
            Else
            End If

            If desconex_t6 = False Then
                If w6 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_6 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T6-" & desc6.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try

                            acc_dll6 = KBIOMAXctl6.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex6_1 As Exception
                        End Try
                        w6 = 0

                    Else
                        w6 = 0
                    End If
                    w6 = 0
                Else
                    w6 = w6 + 1
                End If
            Else
            End If

            If desconex_t7 = False Then
                If w7 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_7 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T7-" & desc7.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try

                            acc_dll7 = KBIOMAXctl7.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex7_1 As Exception
                        End Try
                        w7 = 0

                    Else
                        w7 = 0
                    End If
                    w7 = 0
                Else
                    w7 = w7 + 1

                End If
            Else

            End If

            If desconex_t8 = False Then
                If w8 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_8 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T8-" & desc8.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)

                        Try

                            acc_dll8 = KBIOMAXctl8.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex8_1 As Exception
                        End Try
                        w8 = 0

                    Else
                        w8 = 0
                    End If
                    w8 = 0
                Else
                    w8 = w8 + 1
                End If
            Else
            End If

            If desconex_t9 = False Then
                If w9 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_9 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T9-" & desc9.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try
                            acc_dll9 = KBIOMAXctl9.WriteDisplay(Linea1 + Linea2)

                        Catch k_Errordll_mex9_1 As Exception
                        End Try
                        w9 = 0

                    Else
                        w9 = 0
                    End If
                    w9 = 0
                Else
                    w9 = w9 + 1

                End If
            Else
            End If

            If desconex_t10 = False Then
                If w10 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_10 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T10-" & desc10.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try

                            acc_dll10 = KBIOMAXctl10.WriteDisplay(Linea1 + Linea2)

                        Catch ex386 As Exception

                        End Try
                        w10 = 0

                    Else
                        w10 = 0
                    End If
                    w10 = 0
                Else
                    w10 = w10 + 1

                End If
            Else
            End If

            If desconex_t11 = False Then
                If w11 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_11 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T11-" & desc11.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try
                            acc_dll11 = KBIOMAXctl11.WriteDisplay(Linea1 + Linea2)

                        Catch ex387 As Exception
                        End Try
                        w11 = 0

                    Else
                        w11 = 0
                    End If
                    w11 = 0
                Else
                    w11 = w11 + 1

                End If
            Else
            End If

            If desconex_t12 = False Then
                If w12 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_12 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T12-" & desc12.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try
                            acc_dll12 = KBIOMAXctl12.WriteDisplay(Linea1 + Linea2)

                        Catch ex388 As Exception
                        End Try
                        w12 = 0

                    Else
                        w12 = 0
                    End If
                    w12 = 0
                Else
                    w12 = w12 + 1

                End If
            Else
            End If

            If desconex_t13 = False Then
                If w13 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_13 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T13-" & desc13.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try
                            acc_dll13 = KBIOMAXctl13.WriteDisplay(Linea1 + Linea2)

                        Catch ex389 As Exception
                        End Try
                        w13 = 0

                    Else
                        w13 = 0
                    End If

                    w13 = 0
                Else
                    w13 = w13 + 1

                End If
            Else
            End If

            If desconex_t14 = False Then
                If w14 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_14 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T14-" & desc14.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try
                            acc_dll14 = KBIOMAXctl14.WriteDisplay(Linea1 + Linea2)

                        Catch ex390 As Exception
                        End Try
                        w14 = 0

                    Else
                        w14 = 0
                    End If
                    w14 = 0
                Else
                    w14 = w14 + 1

                End If
            Else
            End If

            If desconex_t15 = False Then
                If w15 > Int(My.Settings.tiempo_display_t1) Then
                    If num_menu_term_15 = "0" Then
                        Dim nombre_terminal As String
                        Dim Linea1 As String
                        Dim Linea2 As String
                        Dim fecha_hora As String

                        nombre_terminal = "T15-" & desc15.Text
                        Linea1 = StringLen20(nombre_terminal)
                        fecha_hora = nombredia & " " & dia & "/" & mes & "/" & año & " " & hora & ":" & minuto
                        Linea2 = StringLen20(fecha_hora)
                        Try
                            acc_dll15 = KBIOMAXctl15.WriteDisplay(Linea1 + Linea2)

                        Catch ex391 As Exception
                        End Try
                        w15 = 0

                    Else
                        w15 = 0
                    End If
                    w15 = 0
                Else
                    w15 = w15 + 1

                End If
            Else
            End If

        Else

        End If


        ' Closes the timing marker that was opened at the top of the tick. The red colour means
        ' the handler has finished this run.
        If Timer_revision_timers.Enabled = True Then
            tu_22.BackColor = Color.Red
            Me.Refresh()
        End If

    End Sub
    ''' <summary>
    ''' Opens the temporary-access-code list as a modal dialog. This method does not refresh any
    ''' grid before showing it.
    ''' </summary>
    Public Sub cargar_codigos_Acceso_temporales()
        Listado_de_codigos_De_acceso_temporal.ShowDialog()
    End Sub

    ''' <summary>
    ''' This handler and the one below differ only in the value stored in m before the same msgseg
    ''' dialog is shown modally.
    ''' </summary>
    Private Sub CodigosDeAccesosTemporalesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m = 21
        msgseg.ShowDialog()
    End Sub

    Private Sub TiposDeCodigosDeAccesoTemporalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        m = 22
        msgseg.ShowDialog()
    End Sub

    ''' <summary>
    ''' The grid is reloaded before ShowDialog, so the dialog opens with the current table contents.
    ''' ShowDialog then blocks here until the dialog closes.
    ''' </summary>
    Public Sub cargar_tipos_codigos_Acceso_temporales()

        showgrid_tipos_codigos_De_acceso()
        Tipos_de_codigos_de_acceso_temporal.ShowDialog()
    End Sub
    ''' <summary>
    ''' Loads every row of Tipos_codigos_de_acceso_temporales into DataGrid4 of the
    ''' Tipos_de_codigos_de_acceso_temporal form. The With block targets that form's default
    ''' instance.
    ''' </summary>
    Public Sub showgrid_tipos_codigos_De_acceso()

        With Tipos_de_codigos_de_acceso_temporal
            Dim da As MySqlDataAdapter
            Dim ds As DataSet
            Dim cmd As MySqlCommand

            ' dbCon is closed first because opening a connection that is already open throws in
            ' ADO.NET. Open sits outside the Try, so a failure to connect propagates to the
            ' caller.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            cmd = New MySqlCommand()
            cmd.Connection = dbCon
            cmd.CommandText = "SELECT * FROM Tipos_codigos_de_acceso_temporales"
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon

            ' The adapter runs cmd when Fill is called. Table 0 of the new DataSet holds the query
            ' result, and its DefaultView becomes the grid's data source.
            da = New MySqlDataAdapter(cmd)

            ds = New DataSet()
            ' A query or binding error is sent to insertar_notificacion with "0" as the second
            ' argument. The grid then keeps whatever data source it had before.
            Try
                da.Fill(ds)
                .DataGrid4.DataSource = ds.Tables(0).DefaultView

            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try

            ' Reached on both the success and the error path, because the Catch swallows the
            ' exception. The connection is therefore left closed for the next caller that opens
            ' it.
            dbCon.Close()
        End With

    End Sub
    ''' <summary>
    ''' Same sequence as showgrid_tipos_codigos_De_acceso, but it reads all of Tipos_de_maquinas
    ''' into DataGrid4 of the Tipos_de_maquinas form.
    ''' </summary>
    Public Sub showgrid_tipos_maquinas()

        With Tipos_de_maquinas
            Dim da As MySqlDataAdapter
            Dim ds As DataSet
            Dim cmd As MySqlCommand

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            cmd = New MySqlCommand()
            cmd.Connection = dbCon
            cmd.CommandText = "SELECT * FROM Tipos_de_maquinas"
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon

            da = New MySqlDataAdapter(cmd)

            ds = New DataSet()
            Try
                da.Fill(ds)
                .DataGrid4.DataSource = ds.Tables(0).DefaultView

            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
            End Try

            dbCon.Close()
        End With

    End Sub

    ''' <summary>
    ''' Loads the machine-type grid before the modal dialog opens, so the dialog shows the rows read
    ''' at click time.
    ''' </summary>
    Private Sub TiposDeMaquinasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        showgrid_tipos_maquinas()
        Tipos_de_maquinas.ShowDialog()
    End Sub
    ''' <summary>
    ''' Both loads complete before ShowDialog, which blocks until the Maquinas dialog closes.
    ''' </summary>
    Private Sub MaquinasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        llenar_tipos_de_maquinas()
        showgrid_maquinas()
        Maquinas.ShowDialog()
    End Sub
    ''' <summary>
    ''' Calls llenar_tipos_de_maquinas before setting up and opening the reservations dialog.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        llenar_tipos_de_maquinas()
        ' Pre-fills the reservation date with today's date in yyyy-MM-dd form and makes Panel1
        ' visible before the dialog is shown.
        Reservas_maquinas.fechareservas.Text = Now.ToString("yyyy-MM-dd")
        Reservas_maquinas.Panel1.Visible = True
        Reservas_maquinas.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles timer28. On each tick it pushes the shared *_mostrar values into their labels, so a
    ''' value set elsewhere appears within one interval. It uses the same green/red Refresh marker
    ''' as Timer22, with tu_28.
    ''' </summary>
    Private Sub timer_ult_reg_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer28.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_28.BackColor = Color.DarkGreen
            Me.Refresh()
        End If

        ' The labels are overwritten on every tick, even when the values have not changed, so text
        ' typed into them does not last.
        usu_e.Text = usu_mostrar
        datos_e.Text = datos_mostrar
        fecha_E.Text = fecha_mostrar
        tipo_e.Text = tipo_mostrar
        t_e.Text = term_mostrar
        Try


            ' The photo is loaded only when the user label is not empty and the no_Foto setting is
            ' not "1". Any exception from Bytes_imagen is swallowed, so foto_e keeps its previous
            ' image and the end marker still runs.
            If usu_e.Text <> "" And My.Settings.no_Foto <> "1" Then
                Bytes_imagen(imagen_mostrar, "imagen", foto_e)
            End If

        Catch ex32 As Exception

        End Try

        ' Marks the end of the timer28 tick by turning tu_28 red while Timer_revision_timers is
        ' enabled.
        If Timer_revision_timers.Enabled = True Then
            tu_28.BackColor = Color.Red
            Me.Refresh()
        End If
    End Sub

End Class
