''' <summary>
''' Start-up splash shown modally by form1 (version, registered company, machine and serial). Timer1
''' closes it once its interval has passed.
''' </summary>
Public Class inicio
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Me.Hide()
    End Sub
End Class
