''' <summary>
''' Offers to load the data of the main server into this (local) server; "Si" runs
''' form1.copia_servidor.
''' </summary>
Public Class COPIA_SEGURIDAD
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Enabled = False
        Button2.Enabled = False
        Me.Refresh()
        form1.copia_servidor()
        form1.insertar_notificacion("Carga de datos desde el servidor principal", "0")
        Label5.Visible = True
        Button3.Visible = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Button1.Enabled = True
        Button2.Enabled = True
        Label5.Visible = False
        Button3.Visible = False
        Me.Hide()
    End Sub
End Class
