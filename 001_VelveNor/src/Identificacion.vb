Imports MySql.Data.MySqlClient
''' <summary>
''' Staff login (table camareros). A user whose password matches is identified through
''' form1.identificacion_usuario, which sets the menus from that member's permission columns.
''' </summary>
Public Class Identificacion
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim pass As Object = Nothing
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT password FROM camareros WHERE usuario = @usuario AND activo = '1'", form1.dbCon)
        cmd.Parameters.AddWithValue("@usuario", usuario.Text)
        Try
            pass = cmd.ExecuteScalar()
        Catch ex As Exception
            form1.insertar_notificacion("Error Login " & ex.Message, "0")
        End Try
        form1.dbCon.Close()
        If pass Is Nothing OrElse IsDBNull(pass) OrElse CStr(pass) <> password.Text Then
            MsgBox("Usuario o password incorrecto")
            form1.insertar_notificacion("Login fallido: " & usuario.Text, "0")
            Exit Sub
        End If
        form1.identificacion_usuario(usuario.Text)
        form1.UsuarioToolStripMenuItem.Text = usuario.Text
        form1.UsuarioToolStripMenuItem.Visible = True
        form1.LoginToolStripMenuItem.Text = "Logout"
        form1.insertar_notificacion("Login: " & usuario.Text, "0")
        password.Text = ""
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        password.Text = ""
        Me.Hide()
    End Sub
End Class
