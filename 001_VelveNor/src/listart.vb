''' <summary>
''' The articles' list. Modificar (Button2, enabled at login) opens the chosen row on mod_Art_cod_bar,
''' as the barcode search does, and lists the articles again once saved.
''' </summary>
Public Class listart
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DataGrid1.CurrentRow Is Nothing Then Exit Sub
        lec_mod_art_cb.Modificar("ID", DataGrid1.CurrentRow.Cells("ID").Value)
        form1.llenararticulos()
    End Sub
End Class
