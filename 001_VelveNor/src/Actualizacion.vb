''' <summary>
''' Details of the update found by form1.revisar_Actualizacion (software, version, date, changes).
''' The update itself comes from the outside server: with no newer version the window says so.
''' </summary>
Public Class Actualizacion
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ver.Text = "" OrElse Val(ver.Text) <= Val(form1.ver.Text) Then
            MsgBox("No hay ninguna actualización disponible.")
            Exit Sub
        End If
        Label7.Visible = True
        form1.insertar_notificacion("Solicitada actualizacion a la version " & ver.Text, "0")
        MsgBox("La versión " & ver.Text & " se obtiene del servidor de actualizaciones, que no está disponible.")
        Label7.Visible = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
