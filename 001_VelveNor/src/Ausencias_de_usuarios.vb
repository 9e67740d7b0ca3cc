Imports MySql.Data.MySqlClient
''' <summary>
''' Active members with no access recorded (accesos) since the chosen date.
''' </summary>
Public Class Ausencias_de_usuarios
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT id,nombre,apellidos,dni,telefono,email,fecha_limite FROM usuarios where activo = '1' and id not in (SELECT codusuario FROM accesos where fecha >= @fecha and codusuario is not null)", form1.dbCon)
        cmd.Parameters.AddWithValue("@fecha", fechalistados1.Text)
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
