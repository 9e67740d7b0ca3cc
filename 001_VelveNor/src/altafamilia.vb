Imports MySql.Data.MySqlClient
''' <summary>
''' New family: description, TPV page and slot (Posfam fills pag/pos), prices with and without
''' tax and the tax index (familias.iva is an index into the rates list, as Adaptacion_IVA reads it).
''' </summary>
Public Class altafamilia
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If desc.Text = "" Then MsgBox("Introduzca Descripcion de la Familia") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO familias (descripcion,pagina,posicion,precio_c_iva,precio_s_iva,iva) values(@descripcion,@pagina,@posicion,@pc,@ps,@iva)", form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", desc.Text)
        cmd.Parameters.AddWithValue("@pagina", pag.Text)
        cmd.Parameters.AddWithValue("@posicion", pos.Text)
        cmd.Parameters.AddWithValue("@pc", Val(Replace(pc.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@ps", Val(Replace(ps.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@iva", Math.Max(iva.SelectedIndex, 0))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nueva familia: " & desc.Text, "0")
        Me.Hide()
    End Sub

    Private Sub pag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pag.Click, pos.Click
        Posfam.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
