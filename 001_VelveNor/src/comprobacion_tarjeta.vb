Imports MySql.Data.MySqlClient
''' <summary>
''' Card check: shows which member (usuarios.tarjeta or Tarjeta2) holds the card typed or read,
''' whether it is active and until when.
''' </summary>
Public Class comprobacion_tarjeta
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Label2.Text = "Tarjeta no asignada"
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT id, nombre, apellidos, activo, fecha_limite FROM usuarios WHERE tarjeta = @t OR Tarjeta2 = @t", form1.dbCon)
        cmd.Parameters.AddWithValue("@t", TextBox1.Text)
        Try
            Dim r As MySqlDataReader = cmd.ExecuteReader()
            While r.Read()
                Label2.Text = r("id") & " - " & r("nombre") & " " & r("apellidos") & IIf(CStr(r("activo")) = "1", "  (Activo", "  (Inactivo") & ", hasta " & IIf(IsDBNull(r("fecha_limite")), "", r("fecha_limite")) & ")"
            End While
            r.Close()
        Catch ex As Exception
            form1.insertar_notificacion("Comprobacion tarjeta - " & ex.Message, "0")
        End Try
        form1.dbCon.Close()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Button1.PerformClick()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        Label2.Text = ""
        Me.Hide()
    End Sub
End Class
