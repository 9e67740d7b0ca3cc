' Runs the per-tick work of several form timers. Three terminal timers (Timer2, Timer3, Timer13)
' count ticks until a configured count, then write a two-part text to their terminal display,
' reset their counter and stop themselves. Timer9 hides the dat window after a fixed number of
' ticks, and Timer26 empties the monitoring tables and refills them. While Timer_revision_timers
' is enabled, each handler turns its indicator dark green on entry and red later, so a check can
' see which timer is firing. The counters are form fields, so they keep their values between
' ticks.
Imports Interop.NBioBSPCOMLib
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Xml.XPath
Imports System.ServiceProcess
Imports System.Management
Imports System.DirectoryServices
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel4 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Tick counters for Timer2, Timer3 and Timer13 in that order; each handler sets its own
    ''' counter back to zero on the tick that writes the display.
    ''' </summary>
    Dim w1 As Integer
    Dim w2 As Integer
    Dim w7 As Integer
    ''' <summary>
    ''' Counts Timer9 ticks between showing and hiding dat.
    ''' </summary>
    Dim ticks_dat As Integer

    Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick
        Dim pre As String
        Dim desc2 As String
        If Timer_revision_timers.Enabled = True Then
            tu_13.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        ' For example, with tiempo_display_t1 = 3, ticks 1 and 2 only increment, and tick 3 writes
        ' the display. If the setting is zero or negative, the count never equals it and the timer
        ' keeps running.
        w7 = w7 + 1
        ' Each terminal keeps its own counter (w1, w2, w7), so one display's delay never shifts
        ' another's. The standing text returns on the tick where the count equals
        ' tiempo_display_t1.
        If w7 = My.Settings.tiempo_display_t1 Then
            ' Both halves pass through StringLen20 before being joined, so the display gets the
            ' description text first and then the terminal label with distrib.
            pre = StringLen20(desc7.Text)
            desc2 = StringLen20("BS_PRO2-7 " + distrib)
            Try
                ' Any exception from the display write is discarded, so a terminal that can't be
                ' reached still lets the counter reset and the timer stop.
                KBIOMAXctl7.WriteDisplay(pre + desc2)
            Catch ex As Exception

            End Try
            w7 = 0
            ' Disabling the timer here makes it a one-shot delay, and the count starts again from
            ' zero when the timer is next enabled.
            Timer13.Enabled = False
        End If
        If Timer_revision_timers.Enabled = True Then
            tu_13.BackColor = Color.Red
            Me.Refresh()
        End If
    End Sub


    Private Sub Timer9_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_9.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        ' ticks_dat is tested before it is incremented, so the window hides on the 21st tick: ticks 1 to
        ' 20 raise ticks_dat from 0 to 20.
        If ticks_dat = 20 Then
            dat.Hide()
            Timer9.Enabled = False
            ' In kiosk mode, hiding dat brings the kiosk start window forward in its place.
            If My.Settings.es_kiosko = True Then
                Kiosko_inicio.Show()
            End If
            ticks_dat = 0
        Else
            ticks_dat = ticks_dat + 1
        End If
        If Timer_revision_timers.Enabled = True Then
            tu_9.BackColor = Color.Red
            Me.Refresh()
        End If
    End Sub

    Private Sub Timer3_Tick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim pre As String
        Dim desc2 As String
        If Timer_revision_timers.Enabled = True Then
            tu_3.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        w2 = w2 + 1
        If w2 = My.Settings.tiempo_display_t1 Then
            pre = StringLen20(desc15.Text)
            desc2 = StringLen20("BS PRO2-2 " + distrib)
            Try
                KBIOMAXctl2.WriteDisplay(pre + desc2)
            Catch ex As Exception

            End Try
            w2 = 0
            ' Unlike Timer13, this handler restores red only on the completing tick, so the
            ' indicator stays dark green between earlier ticks.
            If Timer_revision_timers.Enabled = True Then
                tu_3.BackColor = Color.Red
                Me.Refresh()
            End If
            Timer3.Enabled = False
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim pre As String
        Dim desc2 As String
        If Timer_revision_timers.Enabled = True Then
            tu_2.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        w1 = w1 + 1
        If w1 = My.Settings.tiempo_display_t1 Then
            pre = StringLen20(desc1.Text)
            desc2 = StringLen20("BS PRO2-1 " + distrib)
            Try
                KBIOMAXctl1.WriteDisplay(pre + desc2)
            Catch ex As Exception

            End Try
            w1 = 0
            If Timer_revision_timers.Enabled = True Then
                tu_2.BackColor = Color.Red
                Me.Refresh()
            End If
            Timer2.Enabled = False
        End If
    End Sub

    Private Sub DistribuidorToolStripMenuItem_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistribuidorToolStripMenuItem.Click
        frmdistri.ShowDialog()
    End Sub


    Private Sub Timer26_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer26.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_26.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        ' Refresh paints the panel before the monitoring work runs synchronously on the UI thread,
        ' so the panel stays visible for the whole run.
        Panel4.Visible = True
        Me.Refresh()
        ' The settings are compared as the string "1", and any other value skips that pass.
        If My.Settings.monitorizar_salidas = "1" Then monitorizar_salidas()
        If My.Settings.monitorizar_entradas = "1" Then monitorizar_entradas()
        Panel4.Visible = False
        If Timer_revision_timers.Enabled = True Then
            tu_26.BackColor = Color.Red
            Me.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Clears the table first and then refills it. Each step has its own Try, so a failed truncate
    ''' still lets the refill run, and errors from either step are discarded.
    ''' </summary>
    Sub monitorizar_salidas()
        Try
            vaciar_monitorizacion()
        Catch

        End Try
        Try
            empleadostrabajando_horario_calendario()
        Catch

        End Try
    End Sub

    Sub monitorizar_entradas()
        Try
            vaciar_monitorizacion_ent()
        Catch

        End Try
        Try
            empleados_no_trabajando_horario_calendario()
        Catch

        End Try
    End Sub

    Sub vaciar_monitorizacion()
        ' Closing first lets Open start from a closed state even if a previous call left the
        ' connection open.
        If Not (dbCon_monitorizacion Is Nothing) Then
            dbCon_monitorizacion.Close()
        End If
        dbCon_monitorizacion.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.CommandText = ("truncate table monitorizacion;")
        command.CommandType = CommandType.Text
        command.Connection = dbCon_monitorizacion
        Try
            ' A failed truncate is ignored, and the connection is still closed afterwards.
            command.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        dbCon_monitorizacion.Close()
    End Sub

    Sub vaciar_monitorizacion_ent()
        If Not (dbCon_monitorizacion Is Nothing) Then
            dbCon_monitorizacion.Close()
        End If
        ' This repeats the exit-table routine for monitorizacion_ent on the same shared
        ' connection, so the two routines run one after the other in the Timer26 handler.
        dbCon_monitorizacion.Open()
        Dim command As MySqlCommand
        command = New MySqlCommand()
        command.CommandText = ("truncate table monitorizacion_ent;")
        command.CommandType = CommandType.Text
        command.Connection = dbCon_monitorizacion
        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        dbCon_monitorizacion.Close()
    End Sub


End Class
