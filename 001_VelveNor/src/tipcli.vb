Imports MySql.Data.MySqlClient
Public Class tipcli
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If desc.Text = "" Then MsgBox("Introduzca Descripcion") : Exit Sub
        If Not form1.dbCon Is Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO tipo_cliente (Codigo, descripcion, descuento) values(@codigo, @descripcion, @descuento)", form1.dbCon)
        cmd.Parameters.AddWithValue("@codigo", cod.Text)
        cmd.Parameters.AddWithValue("@descripcion", desc.Text)
        cmd.Parameters.AddWithValue("@descuento", Val(descu.Text))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        desc.Text = ""
        descu.Text = ""
        form1.llenartipocli()
        cod.Text = form1.ulttipcli()
    End Sub

    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        If e.RowIndex < 0 Then Exit Sub
        With DataGrid3.Rows(e.RowIndex)
            elcod.Text = .Cells("id").Value
            modcod.Text = .Cells("codigo").Value
            moddesc.Text = .Cells("descripcion").Value
            moddescu.Text = .Cells("descuento").Value
        End With
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If elcod.Text = "" Then Exit Sub
        form1.modificartipocli()
        form1.llenartipocli()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
