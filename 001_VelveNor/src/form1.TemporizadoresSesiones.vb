' Runs the form's timer-driven housekeeping. Timer7 ticks do four jobs: they restart the
' application once a day at a configured HH:mm, report liveness through sigo_vivo, time out the
' open menu session on each of fifteen terminals, and rewrite a timed-out terminal's display with
' its description and the current date and time. Timer8 polls configuration entry 22, reloads the
' database when that entry reads "1", then resets it to "0". Timer12, Timer14 and Timer15 count
' their own ticks, restore the idle display of terminals 6, 8 and 9 once the count reaches
' tiempo_display_t1, and then disable themselves. While Timer_revision_timers is enabled, each
' tick handler turns its tu_N label DarkGreen on entry and Red on exit, so a handler that never
' returns leaves its label green.
Imports System.Net.Sockets
Imports Microsoft.Win32
Imports NITGEN.SDK.NBioBSP
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices
Imports System.Net.Mail
Imports System.Data.OleDb

Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region "Timers para enviar iniciomarc y fin marcajes"


    ''' <summary>
    ''' Every tick toggles Panel10's visibility, so a blinking panel shows the timer is firing.
    ''' Per-terminal state lives in form fields: num_menu_term_N ("0" means no open session),
    ''' timeout_tN (ticks counted since the session opened) and the session's user, password and
    ''' incident fields.
    ''' </summary>
    Private Sub Timer7_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        'timer para limpiar los numeros de terminal. si exede el tiempo definido.

        Me.Panel10.Visible = Not Me.Panel10.Visible 'para cerciorar me que esta corriendo el timer


        ' Green marks this handler as running. The matching Red at the end of the method only runs
        ' if every step before it completes.
        If Timer_revision_timers.Enabled = True Then
            tu_7.BackColor = Color.DarkGreen
            Refresh()
        End If
        Dim actual1 As String
        Dim act2 As String
        Dim hora, minuto As String
        ' Hour and minute are zero-padded so they compare as text against hora_reinicio. For
        ' example, 9:05 becomes "09" and "05", giving "09:05".
        hora = CStr((System.DateTime.Now.Hour))
        minuto = CStr((System.DateTime.Now.Minute))
        If Len(hora) = 1 Then
            hora = "0" & hora
        End If
        If Len(minuto) = 1 Then
            minuto = "0" & minuto
        End If
        Dim DiaActual As String

        ' Day and month are padded the same way. The resulting dd/mm/yyyy string is the once-a-day
        ' restart marker and also appears in the terminal display text.
        actual1 = CStr((System.DateTime.Now.Day))
        act2 = CStr((System.DateTime.Now.Month))
        Dim anio As String
        anio = CStr((System.DateTime.Now.Year))
        If Len(actual1) = 1 Then
            actual1 = "0" & actual1
        End If
        If Len(act2) = 1 Then
            act2 = "0" & act2
        End If
        ' Restart runs only when the feature setting is "1" and the saved marker is not today's
        ' date. The marker check stops every tick inside the restart minute from restarting again.
        ' VB's And evaluates both operands, which is harmless here.
        If My.Settings.reinicio_automatico = "1" And My.Settings.ultimo_reinicio_Automatico <> actual1 & "/" & act2 & "/" & anio Then
            ' This is an exact text match on HH:mm, so a tick has to fall inside that minute for
            ' the restart to happen on that day.
            If My.Settings.hora_reinicio = (hora & ":" & minuto) Then
                ' Before restarting, the code records a notification and tells the terminals the
                ' application is closing.
                insertar_notificacion("Reinicio Automatico de Aplicación", "0")
                notificar_Cierre_A_terminales()
                ' Today's date is persisted with Save before the external restart is launched. A
                ' new instance, or a later tick, then sees the restart as already done and skips
                ' it.
                My.Settings.ultimo_reinicio_Automatico = actual1 & "/" & act2 & "/" & anio
                My.Settings.Save()
                sigo_vivo()
                Try
                    ' Launches the external executable with its restart argument. Any exception is
                    ' swallowed, so a failed launch does not abort the rest of the tick.
                    Shell("C:\SDBSP2\SDBSP2.exe /restart=2", AppWinStyle.MinimizedFocus)
                Catch
                End Try
            End If
        End If
        ' Liveness is reported on every tick, whether or not a restart happened.
        sigo_vivo()
        ' DayOfWeek runs from Sunday = 0 to Saturday = 6. The result is a three-letter Spanish day
        ' abbreviation that starts the display's second line.
        Select Case Now.DayOfWeek
            Case 0 : DiaActual = "DOM"
            Case 1 : DiaActual = "LUN"
            Case 2 : DiaActual = "MAR"
            Case 3 : DiaActual = "MIE"
            Case 4 : DiaActual = "JUE"
            Case 5 : DiaActual = "VIE"
            Case 6 : DiaActual = "SAB"
            Case 7 : DiaActual = "DOM"

        End Select
        ' Terminal 1 session timeout. The counter advances only while a session is open. For
        ' example, with tiempo_timeout = 10, the tick that finds timeout_t1 = 10 clears the
        ' session, sets the counter to 0, and the increment below then leaves it at 1. Since
        ' num_menu_term_1 is now "0", the counter stays at 1 until a session opens again.
        If num_menu_term_1 <> "0" Then
            ' The limit is measured in ticks of this timer, not in seconds.
            If timeout_t1 >= My.Settings.tiempo_timeout Then
                ' Clearing the menu number, last incident id, user id and password means the next
                ' key input starts a fresh session.
                num_menu_term_1 = "0"
                idi_ult_inci_term1 = ""
                id_usu_deID = ""
                pass_usu_depass = ""
                timeout_t1 = 0
                Dim texto As String
                ' The display gets two 20-character lines built with StringLen20. The first is
                ' "T1-" plus the terminal description. The second looks like "LUN 05/03/yyyy
                ' 09:05": day abbreviation, padded date, padded time.
                texto = "T1-" & desc1.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    ' The byte returned by WriteDisplay is not checked. Exceptions are swallowed
                    ' so that an unreachable terminal does not stop the remaining terminals from
                    ' being processed.
                    display = KBIOMAXctl1.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            ' The increment sits outside the timeout branch, so it also runs on the tick that
            ' performs the reset.
            timeout_t1 = timeout_t1 + 1
        End If
        ' Terminal 2 uses the same timeout logic with its own fields, desc2 and KBIOMAXctl2.
        ' Terminals 3 to 15 below repeat the pattern with their own numbered fields.
        If num_menu_term_2 <> "0" Then
            If timeout_t2 >= My.Settings.tiempo_timeout Then
                num_menu_term_2 = "0"
                idi_ult_inci_term2 = ""
                id_usu_deID2 = ""
                pass_usu_depass2 = ""
                timeout_t2 = 0
                Dim texto As String
                texto = "T2-" & desc2.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl2.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t2 = timeout_t2 + 1
        End If
        ' Terminal 3 follows the same pattern. The display prefix is "T3-".
        If num_menu_term_3 <> "0" Then
            If timeout_t3 >= My.Settings.tiempo_timeout Then
                num_menu_term_3 = "0"
                idi_ult_inci_term3 = ""
                id_usu_deID3 = ""
                pass_usu_depass3 = ""
                timeout_t3 = 0
                Dim texto As String
                texto = "T3-" & desc3.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl3.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t3 = timeout_t3 + 1
        End If
        If num_menu_term_4 <> "0" Then
            If timeout_t4 >= My.Settings.tiempo_timeout Then
                num_menu_term_4 = "0"
                idi_ult_inci_term4 = ""
                id_usu_deID4 = ""
                pass_usu_depass4 = ""
                timeout_t4 = 0
                Dim texto As String
                texto = "T4-" & desc4.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl4.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t4 = timeout_t4 + 1
        End If

        ' Terminal 5 follows the same pattern. Every terminal shares the single tiempo_timeout
        ' setting.
        If num_menu_term_5 <> "0" Then
            If timeout_t5 >= My.Settings.tiempo_timeout Then
                num_menu_term_5 = "0"
                idi_ult_inci_term5 = ""
                id_usu_deID5 = ""
                pass_usu_depass5 = ""
                timeout_t5 = 0
                Dim texto As String
                texto = "T5-" & desc5.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl5.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t5 = timeout_t5 + 1
        End If

        If num_menu_term_6 <> "0" Then
            If timeout_t6 >= My.Settings.tiempo_timeout Then
                num_menu_term_6 = "0"
                idi_ult_inci_term6 = ""
                id_usu_deID6 = ""
                pass_usu_depass6 = ""
                timeout_t6 = 0
                Dim texto As String
                texto = "T6-" & desc6.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl6.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t6 = timeout_t6 + 1
        End If

        If num_menu_term_7 <> "0" Then
            If timeout_t7 >= My.Settings.tiempo_timeout Then
                num_menu_term_7 = "0"
                idi_ult_inci_term7 = ""
                id_usu_deID7 = ""
                pass_usu_depass7 = ""
                timeout_t7 = 0
                Dim texto As String
                texto = "T7-" & desc7.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl7.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t7 = timeout_t7 + 1
        End If
        ' Terminal 8 follows the same pattern. Here the second display line is only rewritten on
        ' timeout, not on every tick.
        If num_menu_term_8 <> "0" Then
            If timeout_t8 >= My.Settings.tiempo_timeout Then
                num_menu_term_8 = "0"
                idi_ult_inci_term8 = ""
                id_usu_deID8 = ""
                pass_usu_depass8 = ""
                timeout_t8 = 0
                Dim texto As String
                texto = "T8-" & desc8.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl8.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t8 = timeout_t8 + 1
        End If

        If num_menu_term_9 <> "0" Then
            If timeout_t9 >= My.Settings.tiempo_timeout Then
                num_menu_term_9 = "0"
                idi_ult_inci_term9 = ""
                id_usu_deID9 = ""
                pass_usu_depass9 = ""
                timeout_t9 = 0
                Dim texto As String
                texto = "T9-" & desc9.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl9.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t9 = timeout_t9 + 1
        End If
        ' From terminal 10 on, the prefix is "T10-" and longer. That leaves fewer of the 20
        ' characters for the description, and StringLen20 fixes the line length.
        If num_menu_term_10 <> "0" Then
            If timeout_t10 >= My.Settings.tiempo_timeout Then
                num_menu_term_10 = "0"
                idi_ult_inci_term10 = ""
                id_usu_deID10 = ""
                pass_usu_depass10 = ""
                timeout_t10 = 0
                Dim texto As String
                texto = "T10-" & desc10.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl10.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t10 = timeout_t10 + 1
        End If

        If num_menu_term_11 <> "0" Then
            If timeout_t11 >= My.Settings.tiempo_timeout Then
                num_menu_term_11 = "0"
                idi_ult_inci_term11 = ""
                id_usu_deID11 = ""
                pass_usu_depass11 = ""
                timeout_t11 = 0
                Dim texto As String
                texto = "T11-" & desc11.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl11.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t11 = timeout_t11 + 1
        End If

        If num_menu_term_12 <> "0" Then
            If timeout_t12 >= My.Settings.tiempo_timeout Then
                num_menu_term_12 = "0"
                idi_ult_inci_term12 = ""
                id_usu_deID12 = ""
                pass_usu_depass12 = ""
                timeout_t12 = 0
                Dim texto As String
                texto = "T12-" & desc12.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl12.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t12 = timeout_t12 + 1
        End If

        If num_menu_term_13 <> "0" Then
            If timeout_t13 >= My.Settings.tiempo_timeout Then
                num_menu_term_13 = "0"
                idi_ult_inci_term13 = ""
                id_usu_deID13 = ""
                pass_usu_depass13 = ""
                timeout_t13 = 0
                Dim texto As String
                texto = "T13-" & desc13.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl13.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t13 = timeout_t13 + 1
        End If
        If num_menu_term_14 <> "0" Then
            If timeout_t14 >= My.Settings.tiempo_timeout Then
                num_menu_term_14 = "0"
                idi_ult_inci_term14 = ""
                id_usu_deID14 = ""
                pass_usu_depass14 = ""
                timeout_t14 = 0
                Dim texto As String
                texto = "T14-" & desc14.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl14.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t14 = timeout_t14 + 1
        End If
        ' Terminal 15 is the last block. Every terminal's date and time text comes from values
        ' read once at the top of this tick.
        If num_menu_term_15 <> "0" Then
            If timeout_t15 >= My.Settings.tiempo_timeout Then
                num_menu_term_15 = "0"
                idi_ult_inci_term15 = ""
                id_usu_deID15 = ""
                pass_usu_depass15 = ""
                timeout_t15 = 0
                Dim texto As String
                texto = "T15-" & desc15.Text
                Dim texto2 As String
                texto2 = DiaActual & " " & actual1 & "/" & act2 & "/" & anio & " " & hora & ":" & minuto
                Dim display As Byte
                Dim texto_display1 As String
                Dim texto_display2 As String
                texto_display1 = StringLen20(texto)
                texto_display2 = StringLen20(texto2)
                Try
                    display = KBIOMAXctl15.WriteDisplay(texto_display1 & texto_display2)
                Catch ex As Exception

                End Try
            End If
            timeout_t15 = timeout_t15 + 1
        End If
        ' Red marks this handler as finished for this tick.
        If Timer_revision_timers.Enabled = True Then
            tu_7.BackColor = Color.Red
            Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Polls configuration entry 22 for a database reload request. When it reads "1", the handler
    ''' reloads the data through cmdLoadDB_Click, writes "0" back to the entry, and timestamps the
    ''' status bar.
    ''' </summary>
    Private Sub Timer8_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        'timer para recuperar bd de bs_info
        If Timer_revision_timers.Enabled = True Then
            tu_8.BackColor = Color.DarkGreen
            Refresh()
        End If
        Try
            ' tvalor is read right after this call to decide whether to reload. If the call
            ' throws, the exception is swallowed and tvalor keeps whatever value it held before or
            ' whatever the call left in it.
            recuperar_configuracion(22)
        Catch ex As Exception

        End Try

        ' The comparison is on the text "1". Any other value, including an empty string, skips the
        ' reload.
        If tvalor = "1" Then ' COMPARA SI EL VALOR DEL TIMER SOLICITA RESPALDO
            ' The reload runs before the flag is reset. cmdLoadDB_Click is not inside a Try, so if
            ' it throws, the flag stays "1", the tick ends early and the label stays green.
            cmdLoadDB_Click()
            Try
                ' Writing "0" back makes each request one-shot. Without it, the database would
                ' reload on every tick. A failed write is swallowed, so the same request would be
                ' served again on the next tick.
                UPDATE_CONFIGURACION("0", 22) ' MANDA RESETEAR EL VALOR DEL TIMER
            Catch ex As Exception

            End Try

            ' The status bar shows the time of the last successful reload.
            ToolStripStatusLabel4.Text = "Base de Datos Actualizada desde BSInfo " & Now.ToString
        End If

        If Timer_revision_timers.Enabled = True Then
            tu_8.BackColor = Color.Red
            Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Clicking the tray icon makes the form visible again.
    ''' </summary>
    Private Sub NotifyIcon1_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.Click
        Me.Visible = True
    End Sub

    Private Sub PictureBox1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens Limpieza_de_datos modally, so the form waits until that dialog closes.
        Limpieza_de_datos.ShowDialog()
    End Sub

    ''' <summary>
    ''' One-shot delay for terminal 6. Each tick adds one to cont_act_desc6. When the count equals
    ''' tiempo_display_t1, the handler writes the terminal's idle display, then resets the count and
    ''' disables itself. For example, with the setting at 3, the third tick after enabling does the
    ''' write.
    ''' </summary>
    Private Sub Timer12_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_12.BackColor = Color.DarkGreen
            Refresh()
        End If
        ' The count is compared with =, not >=, so the write happens only on the tick where the
        ' count lands exactly on the setting.
        cont_act_desc6 = cont_act_desc6 + 1
        If cont_act_desc6 = My.Settings.tiempo_display_t1 Then
            Dim texto, nombre_term As String
            Dim textoP1 As String
            ' Line one is terminal 6's description cut or padded by StringLen20. Line two is "BS
            ' PRO2-6 " followed by distrib.
            textoP1 = StringLen20(desc6.Text)
            texto = "BS PRO2-6 " & distrib
            nombre_term = StringLen20(texto)
            Dim display As Byte
            Try
                ' A display failure is swallowed. The counter reset and timer disable below still
                ' run, so the timer does not retry.
                display = KBIOMAXctl6.WriteDisplay(textoP1 & nombre_term)
            Catch ex As Exception
            End Try
            ' The count is reset before the timer is disabled, so whatever re-enables Timer12
            ' starts a full delay from zero.
            cont_act_desc6 = 0
            Timer12.Enabled = False
        End If

        If Timer_revision_timers.Enabled = True Then
            tu_12.BackColor = Color.Red
            Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Timer14 does the same job as Timer12 for terminal 8: count ticks up to tiempo_display_t1,
    ''' write the description and "BS PRO2-8 " plus distrib, then reset and disable.
    ''' </summary>
    Private Sub Timer14_Tick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_14.BackColor = Color.DarkGreen
            Refresh()
        End If
        cont_act_desc8 = cont_act_desc8 + 1
        ' Terminal 8 also uses the tiempo_display_t1 setting as its delay, measured in this
        ' timer's ticks.
        If cont_act_desc8 = My.Settings.tiempo_display_t1 Then
            Dim texto, nombre_term As String
            Dim textoP1 As String = StringLen20(desc8.Text) 'tamaño ideal 16
            texto = "BS PRO2-8 " & distrib
            nombre_term = StringLen20(texto)
            Dim display As Byte
            Try
                display = KBIOMAXctl8.WriteDisplay(textoP1 & nombre_term)
            Catch ex As Exception
            End Try
            ' The counter reset and self-disable make this a one-shot delay until the timer is
            ' enabled again.
            cont_act_desc8 = 0
            Timer14.Enabled = False
        End If

        If Timer_revision_timers.Enabled = True Then
            tu_14.BackColor = Color.Red
            Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Timer15 does the same job for terminal 9, using cont_act_desc9, desc9 and KBIOMAXctl9. Its
    ''' second line reads "BS PRO2-9 " plus distrib.
    ''' </summary>
    Private Sub Timer15_Tick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_15.BackColor = Color.DarkGreen
            Refresh()
        End If
        cont_act_desc9 = cont_act_desc9 + 1
        ' The write happens when the tick count reaches the shared tiempo_display_t1 value
        ' exactly.
        If cont_act_desc9 = My.Settings.tiempo_display_t1 Then
            Dim texto, nombre_term As String
            Dim textoP1 As String = StringLen20(desc9.Text) 'tamaño ideal 16
            texto = "BS PRO2-9 " & distrib
            nombre_term = StringLen20(texto)
            Dim display As Byte
            Try
                display = KBIOMAXctl9.WriteDisplay(textoP1 & nombre_term)
            Catch ex As Exception
            End Try
            ' Clearing the counter and disabling the timer means the terminal 9 display is written
            ' once per enable.
            cont_act_desc9 = 0
            Timer15.Enabled = False
        End If
        If Timer_revision_timers.Enabled = True Then
            tu_15.BackColor = Color.Red
            Refresh()
        End If

    End Sub

    Private Sub Timer11_Tick_2(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region
End Class
