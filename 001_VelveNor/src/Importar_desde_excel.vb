Imports MySql.Data.MySqlClient
''' <summary>
''' Imports members into usuarios from a sheet saved as CSV (";" or "," separated): nombre,
''' apellidos, dni, telefono, email. A first line with the word "nombre" is taken as a header.
''' </summary>
Public Class Importar_desde_excel
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim d As New OpenFileDialog
        d.Filter = "CSV (*.csv)|*.csv|Todos (*.*)|*.*"
        If d.ShowDialog() = DialogResult.OK Then TextBox1.Text = d.FileName
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IO.File.Exists(TextBox1.Text) Then MsgBox("Seleccione archivo") : Exit Sub
        Dim n As Integer = 0
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        For Each linea As String In IO.File.ReadAllLines(TextBox1.Text)
            Dim c() As String = linea.Split(New Char() {";"c, ","c})
            If c.Length < 2 OrElse c(0).Trim.ToLower = "nombre" Then Continue For
            ReDim Preserve c(4)
            Dim cmd As New MySqlCommand("INSERT INTO usuarios (nombre,apellidos,dni,telefono,email,activo,fechaAlta) values(@nombre,@apellidos,@dni,@telefono,@email,1,@fecha)", form1.dbCon)
            cmd.Parameters.AddWithValue("@nombre", c(0).Trim)
            cmd.Parameters.AddWithValue("@apellidos", If(c(1), "").Trim)
            cmd.Parameters.AddWithValue("@dni", If(c(2), "").Trim)
            cmd.Parameters.AddWithValue("@telefono", If(c(3), "").Trim)
            cmd.Parameters.AddWithValue("@email", If(c(4), "").Trim)
            cmd.Parameters.AddWithValue("@fecha", Format(Now.Date, "yyyy/MM/dd"))
            cmd.ExecuteNonQuery()
            n = n + 1
        Next
        form1.dbCon.Close()
        Label2.Text = n & " usuarios importados"
        form1.insertar_notificacion("Importados " & n & " usuarios desde " & TextBox1.Text, "0")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
