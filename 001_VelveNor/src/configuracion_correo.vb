''' <summary>
''' Mail server used by correo: the server (My.Settings.servidor_correo), its outgoing port
''' (puerto_correo) and, when it asks for one, the login (autenticacion_correo, usuario_correo,
''' password_correo).
''' </summary>
Public Class configuracion_correo
    Private Sub configuracion_correo_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Text = My.Settings.servidor_correo
        TextBox2.Text = My.Settings.puerto_correo
        CheckBox1.Checked = My.Settings.autenticacion_correo
        TextBox3.Text = My.Settings.usuario_correo
        TextBox4.Text = My.Settings.password_correo
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.servidor_correo = TextBox1.Text
        My.Settings.puerto_correo = TextBox2.Text
        My.Settings.autenticacion_correo = CheckBox1.Checked
        My.Settings.usuario_correo = TextBox3.Text
        My.Settings.password_correo = TextBox4.Text
        My.Settings.Save()
        MsgBox("Guardado")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
