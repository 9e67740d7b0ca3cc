''' <summary>
''' Login on the Termiplus home screen: form1.Login_termiplus_ID loads the member by id into
''' principalTermiplus; the login stands only if the password typed is the member's.
''' </summary>
Public Class termi_login
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.Login_termiplus_ID(id.Text, pass.Text)
        If principalTermiplus.pass_usu = "" Or principalTermiplus.pass_usu <> pass.Text Then
            principalTermiplus.usuario = ""
            principalTermiplus.pass_usu = ""
            principalTermiplus.es_admin = ""
            principalTermiplus.id_usuario = ""
            MsgBox("ID o password incorrecto")
        Else
            form1.insertar_notificacion("Login Termiplus: " & principalTermiplus.usuario, "0")
            Me.Hide()
        End If
        pass.Text = ""
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        pass.Text = ""
        Me.Hide()
    End Sub
End Class
