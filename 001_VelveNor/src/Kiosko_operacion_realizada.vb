''' <summary>
''' Each of two buttons opens another form and hides this one instead of closing it.
''' </summary>
Public Class Kiosko_operacion_realizada

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Kiosko_identificacion.Show()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Same pattern, but it leads to Kiosko_inicio.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Kiosko_inicio.Show()
        Me.Hide()
    End Sub
End Class
