Public Class fpago
    ' Picks the payment of the open ticket and closes it.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click
        tpv.formapago.Text = CType(sender, Button).Text
        Me.Close()
        tpv.accion_Cerrar_Ticket()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
