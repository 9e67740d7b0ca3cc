''' <summary>
''' Kiosk identification by member code and password, or by fingerprint.
''' </summary>
Public Class Kiosko_identificacion

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        resp.Text = ""
        form1.Login_kiosko_ID(ID.Text, password.Text)
        ' Login_kiosko_ID loads the member but checks no password: an unknown code leaves usuario
        ' empty.
        If Kiosko_inicio.usuario = "" Or Kiosko_inicio.pass_usu <> password.Text Then
            resp.Text = "Usuario o password incorrecto"
            Exit Sub
        End If
        ' As after a fingerprint identification (CodeSearch, tipo "Kiosko").
        kiosko_datos_de_usuario.configuracion.Visible = (Kiosko_inicio.es_admin = "1")
        kiosko_datos_de_usuario.tipo.Text = "M"
        kiosko_datos_de_usuario.Button2.Visible = True
        ID.Text = ""
        password.Text = ""
        kiosko_datos_de_usuario.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Kiosko_identificacion_huella.Panel1.Visible = False
        Kiosko_identificacion_huella.Show()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        resp.Text = ""
        Kiosko_inicio.Show()
        Me.Hide()
    End Sub
End Class
