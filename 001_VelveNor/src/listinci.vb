Imports MySql.Data.MySqlClient
''' <summary>
''' Incidences of the type chosen in linci ("id - descripcion", filled by form1) in a date range.
''' </summary>
Public Class listinci
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT id,codusuario,usuario,fecha,hora_inicio,fecha_final,hora_final,incidencia,estado FROM incidencias where (fecha between @fecha1 And @fecha2)", form1.dbCon)
        If linci.SelectedIndex > 0 Then
            cmd.CommandText &= " and (incidencia = @incidencia)"
            cmd.Parameters.AddWithValue("@incidencia", Split(linci.Text, " ")(0))
        End If
        cmd.Parameters.AddWithValue("@fecha1", fechalistados1.Text)
        cmd.Parameters.AddWithValue("@fecha2", fechalistados2.Text)
        Dim ds As New DataSet
        Try
            Dim da As New MySqlDataAdapter(cmd)
            da.Fill(ds)
            DataGrid4.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            form1.insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        form1.dbCon.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
