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
        ' Dentro (d) tras una entrada, fuera (f) tras una salida, como en los terminales.
        form1.CAMBIAR_eSTADO_USUARIOS_DF(cod_usuario(), If(es = "Entrada", "d", "f"))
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
        Dim tipo As String
        If linci.SelectedIndex > 0 Then
            tipo = linci.Text
        ElseIf linci2.SelectedIndex > 0 Then
            tipo = linci2.Text
        Else
            MsgBox("Seleccione Incidencia") : Exit Sub
        End If
        ' "id - descripcion": un tipo sin nombre ("3 - ") no es una incidencia.
        Dim inci As String = Split(tipo, " ")(0)
        Dim nombre_inci As String = Trim(Mid(tipo, Len(inci) + 4))
        If nombre_inci = "" Then MsgBox("Seleccione Incidencia") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO incidencias(codusuario,usuario, fecha,hora_inicio,incidencia,Nombre_incidencia,estado) values(@codusuario,@usuario,@fecha,@hora_inicio,@incidencia,@nombre,'Iniciada')", form1.dbCon)
        cmd.Parameters.AddWithValue("@codusuario", cod_usuario())
        cmd.Parameters.AddWithValue("@usuario", nombre_usuario())
        cmd.Parameters.AddWithValue("@fecha", fechalistados3.Text)
        cmd.Parameters.AddWithValue("@hora_inicio", hora.Text)
        cmd.Parameters.AddWithValue("@incidencia", inci)
        cmd.Parameters.AddWithValue("@nombre", nombre_inci)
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
