Imports MySql.Data.MySqlClient
''' <summary>
''' New ingredient: description, stock of the first local, tariff 1 prices and the VAT index.
''' </summary>
Public Class altaingredientes
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If desc.Text = "" Then MsgBox("Introduzca Descripcion del Ingrediente") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO ingredientes (descripcion,stock,ps1,pc1,iva) values(@descripcion,@stock,@ps1,@pc1,@iva)", form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", desc.Text)
        cmd.Parameters.AddWithValue("@stock", CStr(Val(stock.Text)))
        cmd.Parameters.AddWithValue("@ps1", Val(Replace(ps1.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@pc1", Val(Replace(pc1.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@iva", Math.Max(ComboBox1.SelectedIndex, 0))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nuevo Ingrediente: " & desc.Text, "0")
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
