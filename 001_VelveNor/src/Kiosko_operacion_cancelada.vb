''' <summary>
''' Sends the user from the cancellation screen back to identification or to the start screen,
''' hiding this form.
''' </summary>
Public Class Kiosko_operacion_cancelada
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        My.Forms.Kiosko_identificacion.Show()
        ' Hide, not Close, keeps the default form instance reusable through My.Forms.
        Me.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        My.Forms.Kiosko_inicio.Show()
        Me.Hide()
    End Sub
End Class
