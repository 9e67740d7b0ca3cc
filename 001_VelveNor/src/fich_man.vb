Imports MySql.Data.MySqlClient
''' <summary>
''' Manual clock-ins (fichajes, tipo "M") and incidences (incidencias, Iniciada/Finalizada) for the
''' user chosen in usuarioslistados ("id - nombre apellidos"), on the date and time chosen.
''' </summary>
Public Class fich_man
    Private Function cod_usuario() As String
        Return Split(usuarioslistados.Text, " ")(0)
    End Function

    Private Function nombre_usuario() As String
        Return Mid(usuarioslistados.Text, Len(cod_usuario()) + 4)
    End Function

    Private Sub fichar(ByVal es As String)
        If usuarioslistados.SelectedIndex <= 0 Then MsgBox("Seleccione Usuario") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO fichajes(codusuario,usuario,fecha,hora,ES,tipo) values(@codusuario,@usuario,@fecha,@hora,@es,'M')", form1.dbCon)
        cmd.Parameters.AddWithValue("@codusuario", cod_usuario())
        cmd.Parameters.AddWithValue("@usuario", nombre_usuario())
        cmd.Parameters.AddWithValue("@fecha", fechalistados3.Text)
        cmd.Parameters.AddWithValue("@hora", hora.Text)
        cmd.Parameters.AddWithValue("@es", es)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Fichaje manual " & es & " de " & usuarioslistados.Text, "0")
        form1.showgrid_fi_a("0", cod_usuario())
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        fichar("Entrada")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        fichar("Salida")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If usuarioslistados.SelectedIndex <= 0 Then MsgBox("Seleccione Usuario") : Exit Sub
        Dim inci As String
        If linci.SelectedIndex > 0 Then
            inci = Split(linci.Text, " ")(0)
        ElseIf linci2.SelectedIndex > 0 Then
            inci = Split(linci2.Text, " ")(0)
        Else
            MsgBox("Seleccione Incidencia") : Exit Sub
        End If
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,'Iniciada')", form1.dbCon)
        cmd.Parameters.AddWithValue("@codusuario", cod_usuario())
        cmd.Parameters.AddWithValue("@usuario", nombre_usuario())
        cmd.Parameters.AddWithValue("@fecha", fechalistados3.Text)
        cmd.Parameters.AddWithValue("@hora_inicio", hora.Text)
        cmd.Parameters.AddWithValue("@incidencia", inci)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Incidencia manual iniciada de " & usuarioslistados.Text, "0")
        form1.showgridmanual_incidencias()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If usuarioslistados.SelectedIndex <= 0 Then MsgBox("Seleccione Usuario") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("update incidencias set hora_final = @hora_final, fecha_final = @fecha_final, estado = 'Finalizada' Where codusuario = @codusuario and estado = 'Iniciada'", form1.dbCon)
        cmd.Parameters.AddWithValue("@hora_final", hora.Text)
        cmd.Parameters.AddWithValue("@fecha_final", fechalistados3.Text)
        cmd.Parameters.AddWithValue("@codusuario", cod_usuario())
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Incidencia manual finalizada de " & usuarioslistados.Text, "0")
        form1.showgridmanual_incidencias()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        form1.showgridmanual_incidencias()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Hide()
    End Sub
End Class
