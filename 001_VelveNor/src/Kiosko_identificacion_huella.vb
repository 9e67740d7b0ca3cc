''' <summary>
''' Kiosk identification by fingerprint. A match opens kiosko_datos_de_usuario and hides this form
''' (CodeSearch, tipo "Kiosko"); no match shows Panel1 with the message in resp.
''' </summary>
Public Class Kiosko_identificacion_huella

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = False
        form1.ComprobacionDeHuellaskiosko()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Kiosko_identificacion.Show()
        Me.Hide()
    End Sub
End Class
