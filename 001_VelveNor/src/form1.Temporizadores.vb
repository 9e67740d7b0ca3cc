' Runs the form's periodic timer handlers. Timer1 counts down two tick counters; when one of them
' reaches 2 it calls EnableOptBar on either one device control or fifteen. Timer4, Timer5 and
' Timer6 each act as a one-shot delay: they count their own ticks and, at the configured count,
' write a two-part text to devices 3, 4 or 5 and then disable themselves. While
' Timer_revision_timers is enabled, each handler turns its own indicator panel dark green on entry
' and red on completion, which shows on screen that the handler is running.
Imports System.Data.OleDb
Imports System.Management
Imports System.Threading
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports Microsoft.Win32
Imports NITGEN.SDK.NBioBSP
Imports System.Drawing.Imaging


Partial Public Class form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Tick counters for Timer4, Timer5 and Timer6 in that order. Each goes back to 0 when its
    ''' timer writes to the display.
    ''' </summary>
    Private w3 As Integer
    Private w4 As Integer
    Private w5 As Integer
    ''' <summary>
    ''' Countdown lowered by one on each Timer1 tick until it reaches 0. Only its decrement appears
    ''' in this code.
    ''' </summary>
    Private tTimeOut As Integer
    ''' <summary>
    ''' Countdown lowered on each Timer1 tick. The optical bars are enabled at the moment it reaches
    ''' 2.
    ''' </summary>
    Private tTOutFinMis As Integer
    ''' <summary>
    ''' Appended after the fixed device label on the second half of each display text.
    ''' </summary>
    Public distrib As String

#End Region

#Region "Funciones para manejo de timers"
    ''' <summary>
    ''' Runs the two countdowns and does nothing for either one whose value is already 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_1.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        ' If the countdown is 5, the third tick brings it to 2 and enables the bars. Two more
        ' ticks bring it to 0, and after that it stays there.
        If tTOutFinMis <> 0 Then
            Dim r As Byte
            tTOutFinMis -= 1
            If tTOutFinMis = 2 Then
                ' A setting of "1" enables only the first control. Any other value enables all
                ' fifteen. The return codes are stored in r, and the code never checks them.
                If My.Settings.es_Term = "1" Then
                    r = KBIOMAXctl1.EnableOptBar()
                Else
                    r = KBIOMAXctl1.EnableOptBar()
                    r = KBIOMAXctl2.EnableOptBar()
                    r = KBIOMAXctl3.EnableOptBar()
                    r = KBIOMAXctl4.EnableOptBar()
                    r = KBIOMAXctl5.EnableOptBar()
                    r = KBIOMAXctl6.EnableOptBar()
                    r = KBIOMAXctl7.EnableOptBar()
                    r = KBIOMAXctl8.EnableOptBar()
                    r = KBIOMAXctl9.EnableOptBar()
                    r = KBIOMAXctl10.EnableOptBar()
                    r = KBIOMAXctl11.EnableOptBar()
                    r = KBIOMAXctl12.EnableOptBar()
                    r = KBIOMAXctl13.EnableOptBar()
                    r = KBIOMAXctl14.EnableOptBar()
                    r = KBIOMAXctl15.EnableOptBar()
                End If

            ElseIf tTOutFinMis = 1 Then
            End If
        End If
        If tTimeOut <> 0 Then
            tTimeOut -= 1
        End If
        If Timer_revision_timers.Enabled = True Then
            tu_1.BackColor = Color.Red
            Me.Refresh()
        End If
    End Sub
#End Region

#Region "Timers de refresco de Displays"

    ''' <summary>
    ''' The display text is written only when the counter exactly equals tiempo_display_t1. After
    ''' that write, the timer switches itself off.
    ''' </summary>
    Private Sub Timer4_Tick_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_4.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        ' With tiempo_display_t1 = 3, the third tick writes to the display and stops the timer. If
        ' the timer is enabled again, counting restarts from 0.
        w3 = w3 + 1
        If w3 = My.Settings.tiempo_display_t1 Then
            Dim display1 As String
            Dim display2 As String
            Dim resp_RD As Byte
            display1 = StringLen20(desc3.Text)
            display2 = StringLen20("BS PRO2-3 " & distrib)
            ' An exception from WriteDisplay is swallowed, so the counter is still reset and the
            ' timer still stops even when the write fails.
            Try
                resp_RD = KBIOMAXctl3.WriteDisplay(display1 & display2)
            Catch ex As Exception
            End Try
            w3 = 0
            If Timer_revision_timers.Enabled = True Then
                tu_4.BackColor = Color.Red
                Me.Refresh()
            End If
            Timer4.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same one-shot pattern as Timer4_Tick_2, but it uses w4, desc4 and device 4, and shows its
    ''' state on indicator tu_5.
    ''' </summary>
    Private Sub Timer5_Tick_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_5.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        w4 = w4 + 1
        If w4 = My.Settings.tiempo_display_t1 Then
            Dim display1 As String
            Dim display2 As String
            Dim resp_RD As Byte
            display1 = StringLen20(desc4.Text)
            display2 = StringLen20("BS PRO2-4 " & distrib)
            Try
                resp_RD = KBIOMAXctl4.WriteDisplay(display1 & display2)
            Catch ex As Exception
            End Try
            If Timer_revision_timers.Enabled = True Then
                tu_5.BackColor = Color.Red
                Me.Refresh()
            End If
            w4 = 0
            Timer5.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same one-shot pattern as Timer4_Tick_2, but it uses w5, desc5 and device 5, and shows its
    ''' state on indicator tu_6.
    ''' </summary>
    Private Sub Timer6_Tick_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        If Timer_revision_timers.Enabled = True Then
            tu_6.BackColor = Color.DarkGreen
            Me.Refresh()
        End If
        w5 = w5 + 1
        If w5 = My.Settings.tiempo_display_t1 Then
            Dim display1 As String
            Dim display2 As String
            Dim resp_RD As Byte
            display1 = StringLen20(desc5.Text)
            display2 = StringLen20("BS PRO2-5 " & distrib)
            Try
                resp_RD = KBIOMAXctl5.WriteDisplay(display1 & display2)
            Catch ex As Exception
            End Try
            If Timer_revision_timers.Enabled = True Then
                tu_6.BackColor = Color.Red
                Me.Refresh()
            End If
            w5 = 0
            Timer6.Enabled = False
        End If
    End Sub
#End Region

End Class
