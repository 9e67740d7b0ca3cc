''' <summary>
''' Edits connection settings for a principal and a local server: database name, password, server
''' address, port, user and shared-folder path. Button1 copies the text boxes into My.Settings and
''' into matching fields on form1, saves the settings, hands each value to
''' form1.insertar_Configuracion, posts a notification and hides the form. Button2 hides the form
''' without storing anything.
''' </summary>
Public Class datcon

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.n_bd = nbd.Text
        My.Settings.pass_Servidor_principal = pass.Text
        ' The principal password box feeds two settings, pass_Servidor_principal and password, so
        ' both always hold the same value after a save.
        My.Settings.password = pass.Text
        My.Forms.form1.password.Text = pass.Text
        My.Settings.pass_Servidor_local = pass2.Text
        My.Forms.form1.password2.Text = pass2.Text
        My.Settings.ip_servidor_principal = serv.Text
        My.Settings.servidor = serv.Text
        My.Forms.form1.server.Text = serv.Text
        My.Settings.n_bd2 = nbd2.Text
        My.Settings.ip_servidor_local = serv2.Text
        My.Forms.form1.server2.Text = serv2.Text
        My.Settings.ruta_comp_servidor_principal = rut.Text
        My.Forms.form1.rut_serv.Text = rut.Text
        My.Settings.ruta_comp_servidor_local = rut2.Text
        My.Forms.form1.rut_serv2.Text = rut2.Text
        My.Settings.port_servidor_principal = port.Text
        My.Forms.form1.port_bd.Text = port.Text
        My.Settings.usuario_principal = usuario.Text
        My.Forms.form1.usu_bd.Text = usuario.Text
        My.Settings.port_servidor_local = port2.Text
        My.Forms.form1.port_bd2.Text = port2.Text
        My.Settings.usuario_local = usuario2.Text
        My.Forms.form1.usu_bd2.Text = usuario2.Text

        ' Settings are persisted before the insertar_Configuracion calls, which read the values
        ' back from My.Settings rather than from the text boxes.
        My.Settings.Save()

        ' Each of the twelve calls pairs a fixed key ending in ".dp" with one setting; every call
        ' passes True.
        My.Forms.form1.insertar_Configuracion("pass_p.dp", My.Settings.pass_Servidor_principal, True)
        My.Forms.form1.insertar_Configuracion("server_p.dp", My.Settings.ip_servidor_principal, True)
        My.Forms.form1.insertar_Configuracion("n_bd.dp", My.Settings.n_bd, True)
        My.Forms.form1.insertar_Configuracion("n_bd2.dp", My.Settings.n_bd2, True)
        My.Forms.form1.insertar_Configuracion("rut_hue_p.dp", My.Settings.ruta_comp_servidor_principal, True)
        My.Forms.form1.insertar_Configuracion("pass_l.dp", My.Settings.pass_Servidor_local, True)
        My.Forms.form1.insertar_Configuracion("server_l.dp", My.Settings.ip_servidor_local, True)
        My.Forms.form1.insertar_Configuracion("rut_hue_l.dp", My.Settings.ruta_comp_servidor_local, True)
        My.Forms.form1.insertar_Configuracion("port_p.dp", My.Settings.port_servidor_principal, True)
        My.Forms.form1.insertar_Configuracion("usu_p.dp", My.Settings.usuario_principal, True)
        My.Forms.form1.insertar_Configuracion("port_l.dp", My.Settings.port_servidor_local, True)
        My.Forms.form1.insertar_Configuracion("usu_l.dp", My.Settings.usuario_local, True)
        My.Forms.form1.insertar_notificacion("Guardados los cambios en los datos de conexion", "0")
        ' Hide keeps this form instance alive, so its text boxes still show the last values when
        ' it is shown again.
        Me.Hide()
    End Sub

    Private Sub passl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles passl.TextChanged

    End Sub

    Private Sub datcon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub rut_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rut.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancels without saving. Any edits stay in the hidden form's text boxes but reach neither
        ' My.Settings nor form1.
        Me.Hide()
    End Sub
End Class
