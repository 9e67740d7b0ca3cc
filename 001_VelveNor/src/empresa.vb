Imports MySql.Data.MySqlClient
''' <summary>
''' Company data for tickets and headers (table empresa, row 1; form1.showempresa fills the boxes).
''' It is saved when the window closes.
''' </summary>
Public Class empresa
    Private Sub empresa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("REPLACE INTO empresa (id,nempresa,nif,direccion,telefono,email) values(1,@nempresa,@nif,@direccion,@telefono,@email)", form1.dbCon)
        cmd.Parameters.AddWithValue("@nempresa", nempresa.Text)
        cmd.Parameters.AddWithValue("@nif", nif.Text)
        cmd.Parameters.AddWithValue("@direccion", direccion.Text)
        cmd.Parameters.AddWithValue("@telefono", telefono.Text)
        cmd.Parameters.AddWithValue("@email", email.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
    End Sub
End Class
