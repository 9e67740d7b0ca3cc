''' <summary>
''' Mail server used by correo (My.Settings.servidor_correo). Only the server is kept: correo
''' sends through it with the default port and no credentials.
''' </summary>
Public Class configuracion_correo
    Private Sub configuracion_correo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Text = My.Settings.servidor_correo
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.servidor_correo = TextBox1.Text
        My.Settings.Save()
        MsgBox("Guardado")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
