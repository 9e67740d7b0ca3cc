''' <summary>
''' Sets the administrator code (configuration 10, form1.codadmin) and the user code
''' (configuration 11, form1.codusu). Each code must be typed twice.
''' </summary>
Public Class codadminusu
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Or TextBox1.Text <> TextBox2.Text Then MsgBox("Los codigos no coinciden") : Exit Sub
        form1.UPDATE_CONFIGURACION(TextBox1.Text, 10)
        form1.codadmin.Text = TextBox1.Text
        form1.insertar_notificacion("Modificado codigo de administrador", "0")
        MsgBox("Codigo de Administrador guardado")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TextBox3.Text = "" Or TextBox3.Text <> TextBox4.Text Then MsgBox("Los codigos no coinciden") : Exit Sub
        form1.UPDATE_CONFIGURACION(TextBox3.Text, 11)
        form1.codusu.Text = TextBox3.Text
        form1.insertar_notificacion("Modificado codigo de usuario", "0")
        MsgBox("Codigo de Usuario guardado")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
