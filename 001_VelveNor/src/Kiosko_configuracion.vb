''' <summary>
''' Kiosk configuration, shown only to administrators (kiosko_datos_de_usuario.configuracion).
''' </summary>
Public Class Kiosko_configuracion

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        termi_configuracion.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        kiosko_datos_de_usuario.Show()
        Me.Hide()
    End Sub
End Class
