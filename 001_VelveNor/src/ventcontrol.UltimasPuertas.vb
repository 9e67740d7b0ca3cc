' Ends timed door openings for doors 14 and 15, and toggles the lock for doors 10, 12 and 15,
' working through fields on form1. Each door timer counts its ticks against form1's segaper value.
' When the count is reached, the timer stops, records the user shown in usuNN with an H:MM:SS
' time, and shows the picture chosen by form1's estinip value. The lock buttons write "1" or "0"
' into those same estinip fields, so locking door 15 decides which picture Timer15 restores.
Partial Public Class ventcontrol
    Inherits System.Windows.Forms.Form

    'Rutinas
    Private Sub Timer14_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        ' The open image stays shown until the tick count reaches the number in segaper14. Val
        ' gives 0 for empty or non-numeric text, so then the first tick ends the opening.
        If n14 < Val(form1.segaper14.Text) Then
            Puerta14n.Visible = False
            Puerta14a.Visible = True
            Puerta14c.Visible = False
            Puerta14s.Visible = False
            ' With segaper14 at 3, ticks one to three raise n14 to 3 and the fourth tick takes the
            ' Else branch, so the open image lasts three ticks.
            n14 = n14 + 1
        Else
            ' Stopping the timer and zeroing n14 first makes the closing steps run once per
            ' opening and lets a later enable count from zero again.
            Timer14.Enabled = False
            n14 = 0
            Dim minutos, segundos As String
            minutos = CStr(Now.Minute)
            segundos = CStr(Now.Second)
            ' Only minutes and seconds are padded, so 9:05:07 is written as "9:05:07", not
            ' "09:05:07".
            If Len(minutos) = 1 Then minutos = "0" & minutos
            If Len(segundos) = 1 Then segundos = "0" & segundos
            ' The access is recorded before usu14 is reset below, because the record takes the
            ' user name still shown in that label.
            recordad_Acceso14(usu14.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' A value other than "0", "1" or "2" matches no case, so the open image stays visible
            ' after the timer stops.
            Select Case form1.estinip14.Text
                Case "0"
                    Puerta14n.Visible = True
                    Puerta14a.Visible = False
                    Puerta14c.Visible = False
                    Puerta14s.Visible = False
                Case "1"
                    Puerta14n.Visible = False
                    Puerta14a.Visible = False
                    Puerta14c.Visible = True
                    Puerta14s.Visible = False
                Case "2"
                    Puerta14n.Visible = False
                    Puerta14a.Visible = False
                    Puerta14c.Visible = False
                    Puerta14s.Visible = True
            End Select
            usu14.Text = "Inactiva"
            img14.Image = Nothing
        End If
    End Sub
    Private Sub Timer15_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        If n15 < Val(form1.segaper15.Text) Then
            Puerta15n.Visible = False
            Puerta15a.Visible = True
            Puerta15c.Visible = False
            Puerta15s.Visible = False
            n15 = n15 + 1
        Else
            ' Same closing sequence as Timer14, using door 15's counter, labels and form1 fields.
            Timer15.Enabled = False
            n15 = 0
            Dim minutos, segundos As String
            minutos = CStr(Now.Minute)
            segundos = CStr(Now.Second)
            If Len(minutos) = 1 Then minutos = "0" & minutos
            If Len(segundos) = 1 Then segundos = "0" & segundos
            recordad_Acceso15(usu15.Text, Now.Hour & ":" & minutos & ":" & segundos)
            ' blq15 sets estinip15, so locking door 15 during an opening makes this tick show
            ' Puerta15c.
            Select Case form1.estinip15.Text
                Case "0"
                    Puerta15n.Visible = True
                    Puerta15a.Visible = False
                    Puerta15c.Visible = False
                    Puerta15s.Visible = False
                Case "1"
                    Puerta15n.Visible = False
                    Puerta15a.Visible = False
                    Puerta15c.Visible = True
                    Puerta15s.Visible = False
                Case "2"
                    Puerta15n.Visible = False
                    Puerta15a.Visible = False
                    Puerta15c.Visible = False
                    Puerta15s.Visible = True
            End Select
            usu15.Text = "Inactiva"
            img15.Image = Nothing
        End If
    End Sub
    Private Sub blq10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq10.Click
        ' The button caption holds the lock state, so text matching neither caption makes the
        ' click do nothing. The new value is written before estado_puertas is called, so the field
        ' already holds it when that call runs.
        If blq10.Text = "Bloquear Puerta" Then
            blq10.Text = "Desbloquear Puerta"
            form1.estinip10.Text = "1"
            form1.estado_puertas()
        ElseIf blq10.Text = "Desbloquear Puerta" Then
            blq10.Text = "Bloquear Puerta"
            form1.estinip10.Text = "0"
            form1.estado_puertas()
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for door 12, through estinip12.
    ''' </summary>
    Private Sub blq12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq12.Click
        If blq12.Text = "Bloquear Puerta" Then
            blq12.Text = "Desbloquear Puerta"
            form1.estinip12.Text = "1"
            form1.estado_puertas()
        ElseIf blq12.Text = "Desbloquear Puerta" Then
            blq12.Text = "Bloquear Puerta"
            form1.estinip12.Text = "0"
            form1.estado_puertas()
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for door 15; the value it leaves in estinip15 also picks Timer15's closing
    ''' picture.
    ''' </summary>
    Private Sub blq15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blq15.Click
        If blq15.Text = "Bloquear Puerta" Then
            blq15.Text = "Desbloquear Puerta"
            form1.estinip15.Text = "1"
            form1.estado_puertas()
        ElseIf blq15.Text = "Desbloquear Puerta" Then
            blq15.Text = "Bloquear Puerta"
            form1.estinip15.Text = "0"
            form1.estado_puertas()
        End If
    End Sub
End Class
