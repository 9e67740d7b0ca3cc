Imports MySql.Data.MySqlClient
Public Class listclie
    Private id_cli As String = ""

    Private Sub DataGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        id_cli = DataGrid1.Rows(e.RowIndex).Cells("id").Value & ""
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM usuarios WHERE id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", id_cli)
        Dim dr As MySqlDataReader = cmd.ExecuteReader
        While dr.Read
            nombre.Text = dr("nombre") & ""
            apellidos.Text = dr("apellidos") & ""
            DNI.Text = dr("dni") & ""
            direccion.Text = dr("direccion") & ""
            telefono.Text = dr("telefono") & ""
            email.Text = dr("email") & ""
            NCUENTA.Text = dr("n_cuenta") & ""
            pw1.Text = dr("password") & ""
            ntarjeta.Text = dr("tarjeta") & ""
            CheckBox1.Checked = (dr("activo") & "" = "1")
            If Val(dr("tipo_cliente") & "") < Tcli.Items.Count Then Tcli.SelectedIndex = Val(dr("tipo_cliente") & "")
        End While
        dr.Close()
        form1.dbCon.Close()
        nom2.Text = "---"
    End Sub

    Private Sub modi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles modi.Click
        If id_cli = "" Then Exit Sub
        form1.Modificar_usuarios(Val(id_cli), nombre.Text, "Si")
    End Sub
End Class
