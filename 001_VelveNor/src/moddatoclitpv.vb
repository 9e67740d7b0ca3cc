Imports MySql.Data.MySqlClient
Public Class moddatoclitpv
    ' Loads the member (usuarios) to edit from the till. nom2 "---" means no new photo.
    Public Sub cargardatoscliente(ByVal id As String)
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM usuarios WHERE id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", id)
        Dim dr As MySqlDataReader = cmd.ExecuteReader
        While dr.Read
            cod.Text = dr("id") & ""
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

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.Modificar_usuariosTPV(Val(cod.Text), nombre.Text, "Si")
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
