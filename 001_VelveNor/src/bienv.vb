''' <summary>
''' Welcome screen after a clock-in: form1 shows the entrada or salida picture and sets Timer1 to
''' the seconds in Configuracion.tiempo; the tick closes it.
''' </summary>
Public Class bienv
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Hide()
    End Sub
End Class
