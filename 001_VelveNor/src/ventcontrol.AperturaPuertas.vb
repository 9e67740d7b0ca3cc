' Runs the timed open cycle, manual opening and lock toggling for numbered doors on the
' ventcontrol form. Door numbers 5 to 13 each have a timer handler with its own counter, four door
' pictures, user label and image box, so several doors can cycle at once without sharing state. A
' handler keeps the door's open picture up while counting ticks against that door's open-time text
' on form1. It then stops its timer, records the access with the user label text and a clock time,
' and shows the picture matching the door's state code on form1. The manual-open buttons defer to
' form1.apertura_puerta_manual, and the lock buttons rewrite the state code and ask
' form1.estado_puertas to refresh.
Imports System.Data.OleDb
Imports System.Management
Imports System.Security.Cryptography
Imports System.Data.SqlClient


Partial Public Class ventcontrol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one tick of door 5's cycle. Every tick either continues the count or ends the cycle,
    ''' and the cycle ends at most once because the timer disables itself in that branch.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Dim minutos As String
        Dim segundos As String
        ' Val reads the leading number of the text and gives 0 for blank or non-numeric text. With
        ' "3", ticks one to three show the open picture and raise n5 to 3, and the fourth tick
        ' ends the cycle. With "0" or blank text, the first tick ends it at once and the open
        ' picture is never set here.
        If n5 < Val(form1.segaper5.Text) Then

            ' All four pictures are set on each counting tick, so exactly one door picture is
            ' visible while the door is held open.
            puerta5n.Visible = False
            puerta5a.Visible = True
            puerta5c.Visible = False
            puerta5s.Visible = False
            n5 = n5 + 1
        Else
            ' The timer stops and n5 returns to 0 before anything else, so the next time Timer5 is
            ' enabled the count starts fresh.
            Timer5.Enabled = False
            n5 = 0
            ' Now.Minute and Now.Second are integers converted implicitly to strings, so
            ' single-digit values need a leading zero. Minute 5 and second 7 become "05" and "07".
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            ' The hour is not padded, so the stored time reads "9:05:07" in the morning and
            ' "14:30:45" in the afternoon. usu5 is read here, before it is reset below, so the
            ' record carries the user shown during the cycle.
            recordad_Acceso5(usu5.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' The state code on form1 picks the resting picture: "0" shows the n picture, "1" the
            ' c picture and "2" the s picture. Any other text matches no case, so the open picture
            ' from the counting branch stays visible.
            Select Case form1.estinip5.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    puerta5n.Visible = True
                    puerta5a.Visible = False
                    puerta5c.Visible = False
                    puerta5s.Visible = False
                Case "1"
                    puerta5n.Visible = False
                    puerta5a.Visible = False
                    puerta5c.Visible = True
                    puerta5s.Visible = False
                Case "2"
                    puerta5n.Visible = False
                    puerta5a.Visible = False
                    puerta5c.Visible = False
                    puerta5s.Visible = True
            End Select
            ' Resetting the label and clearing the image marks door 5 as idle once its access has
            ' been recorded.
            usu5.Text = "Inactiva"
            img5.Image = Nothing
        
        End If
    End Sub


    ''' <summary>
    ''' Door 6 runs the same cycle as door 5, using n6, form1.segaper6 and form1.estinip6, and
    ''' records through recordad_Acceso6.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Dim minutos As String
        Dim segundos As String
        If n6 < Val(form1.segaper6.Text) Then
            puerta6n.Visible = False
            puerta6a.Visible = True
            puerta6c.Visible = False
            puerta6s.Visible = False
            n6 = n6 + 1
        Else
            Timer6.Enabled = False
            n6 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            ' The label text and the time string are passed as separate arguments, and the label
            ' is only reset after this call returns.
            recordad_Acceso6(usu6.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' estinip6 is read at the end of the cycle, not at its start, so a lock change made
            ' while the door is held open is reflected here.
            Select Case form1.estinip6.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    puerta6n.Visible = True
                    puerta6c.Visible = False
                    puerta6a.Visible = False
                    puerta6s.Visible = False
                Case "1"
                    puerta6n.Visible = False
                    puerta6a.Visible = False
                    puerta6c.Visible = True
                    puerta6s.Visible = False
                Case "2"
                    puerta6n.Visible = False
                    puerta6a.Visible = False
                    puerta6c.Visible = False
                    puerta6s.Visible = True
            End Select
            usu6.Text = "Inactiva"
            img6.Image = Nothing
        
        End If
    End Sub

    ''' <summary>
    ''' Door 7's cycle: the open picture stays up for Val(form1.segaper7.Text) ticks, and the access
    ''' record is written on the tick after that count is reached.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        Dim minutos As String
        Dim segundos As String
        If n7 < Val(form1.segaper7.Text) Then

            Puerta7n.Visible = False
            Puerta7a.Visible = True
            Puerta7c.Visible = False
            Puerta7s.Visible = False
            n7 = n7 + 1
        Else
            Timer7.Enabled = False
            n7 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            recordad_Acceso7(usu7.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' The same three state codes as the other doors; only "0", "1" and "2" replace the
            ' open picture.
            Select Case form1.estinip7.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta7n.Visible = True
                    Puerta7a.Visible = False
                    Puerta7c.Visible = False
                    Puerta7s.Visible = False
                Case "1"
                    Puerta7n.Visible = False
                    Puerta7a.Visible = False
                    Puerta7c.Visible = True
                    Puerta7s.Visible = False
                Case "2"
                    Puerta7n.Visible = False
                    Puerta7a.Visible = False
                    Puerta7c.Visible = False
                    Puerta7s.Visible = True
            End Select
            usu7.Text = "Inactiva"
            img7.Image = Nothing
      
        End If
    End Sub

    Private Sub np8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles np8.Click

    End Sub

    ''' <summary>
    ''' Door 8's cycle, driven by n8 and form1.segaper8, with its access recorded through
    ''' recordad_Acceso8.
    ''' </summary>
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        Dim minutos As String
        Dim segundos As String
        If n8 < Val(form1.segaper8.Text) Then

            Puerta8n.Visible = False
            Puerta8a.Visible = True
            Puerta8c.Visible = False
            Puerta8s.Visible = False
            n8 = n8 + 1
        Else
            Timer8.Enabled = False
            n8 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            ' With "5" in form1.segaper8, this call happens on the sixth tick after Timer8 is
            ' enabled.
            recordad_Acceso8(usu8.Text, Now.Hour & ":" & minutos & ":" & segundos)
            Select Case form1.estinip8.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta8n.Visible = True
                    Puerta8a.Visible = False
                    Puerta8c.Visible = False
                    Puerta8s.Visible = False
                Case "1"
                    Puerta8n.Visible = False
                    Puerta8a.Visible = False
                    Puerta8c.Visible = True
                    Puerta8s.Visible = False
                Case "2"
                    Puerta8n.Visible = False
                    Puerta8a.Visible = False
                    Puerta8c.Visible = False
                    Puerta8s.Visible = True
            End Select
            usu8.Text = "Inactiva"
            img8.Image = Nothing
       
        End If
    End Sub

    ''' <summary>
    ''' Door 9's cycle, identical in order: count, stop and reset, record, restore the picture,
    ''' clear the label and image.
    ''' </summary>
    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        Dim minutos As String
        Dim segundos As String
        If n9 < Val(form1.segaper9.Text) Then

            Puerta9n.Visible = False
            Puerta9a.Visible = True
            Puerta9c.Visible = False
            Puerta9s.Visible = False
            n9 = n9 + 1
        Else
            Timer9.Enabled = False
            n9 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            recordad_Acceso9(usu9.Text, Now.Hour & ":" & minutos & ":" & segundos)
            Select Case form1.estinip9.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta9n.Visible = True
                    Puerta9a.Visible = False
                    Puerta9c.Visible = False
                    Puerta9s.Visible = False
                Case "1"
                    Puerta9n.Visible = False
                    Puerta9a.Visible = False
                    Puerta9c.Visible = True
                    Puerta9s.Visible = False
                Case "2"
                    Puerta9n.Visible = False
                    Puerta9a.Visible = False
                    Puerta9c.Visible = False
                    Puerta9s.Visible = True
            End Select
            usu9.Text = "Inactiva"
            img9.Image = Nothing
         
        End If
    End Sub

    ''' <summary>
    ''' Opens door 6 on demand through form1.apertura_puerta_manual unless its state code is "2".
    ''' State "1", which the lock button sets, does not stop this call here.
    ''' </summary>
    Private Sub ap6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap6.Click 'abre puerta manual
        If form1.estinip6.Text <> "2" Then
            form1.apertura_puerta_manual(6)
        End If
    End Sub

    ''' <summary>
    ''' Door 7 follows the same rule: manual opening is refused only for state "2".
    ''' </summary>
    Private Sub ap7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap7.Click
        If form1.estinip7.Text <> "2" Then
            form1.apertura_puerta_manual(7)
        End If
    End Sub

    ''' <summary>
    ''' Door 8 manual open, with the same state "2" check.
    ''' </summary>
    Private Sub ap8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap8.Click
        If form1.estinip8.Text <> "2" Then
            form1.apertura_puerta_manual(8)
        End If
    End Sub

    ''' <summary>
    ''' Door 9 manual open, with the same state "2" check.
    ''' </summary>
    Private Sub ap9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap9.Click
        If form1.estinip9.Text <> "2" Then
            form1.apertura_puerta_manual(9)
        End If
    End Sub

    ''' <summary>
    ''' The button caption alone decides which way the toggle goes. "Bloquear Puerta" writes state
    ''' "1" and flips the caption, "Desbloquear Puerta" writes "0", and any other caption does
    ''' nothing. The state is written before form1.estado_puertas is called, so the refresh sees the
    ''' new value.
    ''' </summary>
    Private Sub blq6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq6.Click
        If blq6.Text = "Bloquear Puerta" Then
            blq6.Text = "Desbloquear Puerta"
            form1.estinip6.Text = "1"
            form1.estado_puertas()
        ElseIf blq6.Text = "Desbloquear Puerta" Then
            blq6.Text = "Bloquear Puerta"
            form1.estinip6.Text = "0"
            form1.estado_puertas()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Door 7 lock toggle with the same caption-driven rule; a running Timer7 picks up the new
    ''' state only when its cycle ends.
    ''' </summary>
    Private Sub blq7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq7.Click
        If blq7.Text = "Bloquear Puerta" Then
            blq7.Text = "Desbloquear Puerta"
            form1.estinip7.Text = "1"
            form1.estado_puertas()
        ElseIf blq7.Text = "Desbloquear Puerta" Then
            blq7.Text = "Bloquear Puerta"
            form1.estinip7.Text = "0"
            form1.estado_puertas()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Door 8 lock toggle; the caption and form1.estinip8 change together on each recognised click.
    ''' </summary>
    Private Sub blq8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq8.Click
        If blq8.Text = "Bloquear Puerta" Then
            blq8.Text = "Desbloquear Puerta"
            form1.estinip8.Text = "1"
            form1.estado_puertas()
        ElseIf blq8.Text = "Desbloquear Puerta" Then
            blq8.Text = "Bloquear Puerta"
            form1.estinip8.Text = "0"
            form1.estado_puertas()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Door 9 lock toggle; both branches finish with form1.estado_puertas so form1 can act on the
    ''' new code.
    ''' </summary>
    Private Sub blq9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq9.Click
        If blq9.Text = "Bloquear Puerta" Then
            blq9.Text = "Desbloquear Puerta"
            form1.estinip9.Text = "1"
            form1.estado_puertas()
        ElseIf blq9.Text = "Desbloquear Puerta" Then
            blq9.Text = "Bloquear Puerta"
            form1.estinip9.Text = "0"
            form1.estado_puertas()
        Else

        End If
    End Sub

    Private Sub np12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles np12.Click

    End Sub

    ''' <summary>
    ''' Door 10 manual open, refused only when form1.estinip10 reads "2".
    ''' </summary>
    Private Sub ap10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap10.Click
        If form1.estinip10.Text <> "2" Then
            form1.apertura_puerta_manual(10)
        End If
    End Sub

    ''' <summary>
    ''' Door 11 manual open, with the same guard.
    ''' </summary>
    Private Sub ap11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap11.Click
        If form1.estinip11.Text <> "2" Then
            form1.apertura_puerta_manual(11)
        End If
    End Sub

    ''' <summary>
    ''' Door 12 manual open, with the same guard.
    ''' </summary>
    Private Sub ap12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap12.Click
        If form1.estinip12.Text <> "2" Then
            form1.apertura_puerta_manual(12)
        End If
    End Sub

    ''' <summary>
    ''' Door 15 uses the same guard, reading form1.estinip15 and passing 15 to
    ''' form1.apertura_puerta_manual.
    ''' </summary>
    Private Sub ap15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap15.Click
        If form1.estinip15.Text <> "2" Then
            form1.apertura_puerta_manual(15)
        End If
    End Sub

    ''' <summary>
    ''' Door 10's cycle; its counter n10 and form1.segaper10 work exactly as in the door 5 example.
    ''' </summary>
    Private Sub Timer10_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        Dim minutos As String
        Dim segundos As String
        If n10 < Val(form1.segaper10.Text) Then

            Puerta10n.Visible = False
            Puerta10a.Visible = True
            Puerta10c.Visible = False
            Puerta10s.Visible = False
            n10 = n10 + 1
        Else
            Timer10.Enabled = False
            n10 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            ' The time string is built from three separate reads of Now, each formatted as in the
            ' door 5 handler.
            recordad_Acceso10(usu10.Text, Now.Hour & ":" & minutos & ":" & segundos)
            Select Case form1.estinip10.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta10n.Visible = True
                    Puerta10a.Visible = False
                    Puerta10c.Visible = False
                    Puerta10s.Visible = False
                Case "1"
                    Puerta10n.Visible = False
                    Puerta10a.Visible = False
                    Puerta10c.Visible = True
                    Puerta10s.Visible = False
                Case "2"
                    Puerta10n.Visible = False
                    Puerta10a.Visible = False
                    Puerta10c.Visible = False
                    Puerta10s.Visible = True
            End Select
            usu10.Text = "Inactiva"
            img10.Image = Nothing
           
        End If
    End Sub

    ''' <summary>
    ''' Door 11's cycle, with the count read from form1.segaper11 on every tick, so editing that
    ''' text mid-cycle changes when the cycle ends.
    ''' </summary>
    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick
        Dim minutos As String
        Dim segundos As String
        If n11 < Val(form1.segaper11.Text) Then
            Puerta11n.Visible = False
            Puerta11a.Visible = True
            Puerta11c.Visible = False
            Puerta11s.Visible = False
            n11 = n11 + 1
        Else
            Timer11.Enabled = False
            n11 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            ' The record goes through recordad_Acceso11 with usu11's text before the label is
            ' reset.
            recordad_Acceso11(usu11.Text, Now.Hour & ":" & minutos & ":" & segundos)
            Select Case form1.estinip11.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta11n.Visible = True
                    Puerta11a.Visible = False
                    Puerta11c.Visible = False
                    Puerta11s.Visible = False
                Case "1"
                    Puerta11n.Visible = False
                    Puerta11a.Visible = False
                    Puerta11c.Visible = True
                    Puerta11s.Visible = False
                Case "2"
                    Puerta11n.Visible = False
                    Puerta11a.Visible = False
                    Puerta11c.Visible = False
                    Puerta11s.Visible = True
            End Select
            usu11.Text = "Inactiva"
            img11.Image = Nothing
          
        End If
    End Sub

    ''' <summary>
    ''' Door 12's cycle; blank or non-numeric text in form1.segaper12 ends it on the first tick.
    ''' </summary>
    Private Sub Timer12_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        Dim minutos As String
        Dim segundos As String
        If n12 < Val(form1.segaper12.Text) Then
            Puerta12n.Visible = False
            Puerta12a.Visible = True
            Puerta12c.Visible = False
            Puerta12s.Visible = False
            n12 = n12 + 1
        Else
            Timer12.Enabled = False
            n12 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            recordad_Acceso12(usu12.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' The resting picture comes from form1.estinip12, which blq buttons and form1 may
            ' change while the timer runs.
            Select Case form1.estinip12.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta12n.Visible = True
                    Puerta12a.Visible = False
                    Puerta12c.Visible = False
                    Puerta12s.Visible = False
                Case "1"
                    Puerta12n.Visible = False
                    Puerta12a.Visible = False
                    Puerta12c.Visible = True
                    Puerta12s.Visible = False
                Case "2"
                    Puerta12n.Visible = False
                    Puerta12a.Visible = False
                    Puerta12c.Visible = False
                    Puerta12s.Visible = True
            End Select
            usu12.Text = "Inactiva"
            img12.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Door 13's cycle: once n13 reaches Val(form1.segaper13.Text), the timer stops, the access is
    ''' recorded with usu13's text and the padded time, and the door returns to its state picture.
    ''' </summary>
    Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick
        Dim minutos As String
        Dim segundos As String
        If n13 < Val(form1.segaper13.Text) Then

            Puerta13n.Visible = False
            Puerta13a.Visible = True
            Puerta13c.Visible = False
            Puerta13s.Visible = False
            n13 = n13 + 1
        Else
            Timer13.Enabled = False
            n13 = 0
            minutos = Now.Minute
            segundos = Now.Second
            If Len(minutos) = 1 Then
                minutos = "0" & minutos
            End If
            If Len(segundos) = 1 Then
                segundos = "0" & segundos
            End If
            recordad_Acceso13(usu13.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' Codes "0", "1" and "2" select the n, c and s pictures; other text leaves the open
            ' picture showing.
            Select Case form1.estinip13.Text          ''ESTADOS PUERTA ABIERTA TIEMPO
                Case "0"
                    Puerta13n.Visible = True
                    Puerta13a.Visible = False
                    Puerta13c.Visible = False
                    Puerta13s.Visible = False
                Case "1"
                    Puerta13n.Visible = False
                    Puerta13a.Visible = False
                    Puerta13c.Visible = True
                    Puerta13s.Visible = False
                Case "2"
                    Puerta13n.Visible = False
                    Puerta13a.Visible = False
                    Puerta13c.Visible = False
                    Puerta13s.Visible = True
            End Select
            ' Resetting the label and image ends door 13's cycle, and Timer13 stays off until it
            ' is enabled again.
            usu13.Text = "Inactiva"
            img13.Image = Nothing
           
        End If
    End Sub

End Class
