''' <summary>
''' Edit of the article read by its barcode on lec_mod_art_cb; Guardar saves it through
''' form1.Modificar_articulo_cb (without touching the image).
''' </summary>
Public Class mod_Art_cod_bar
    Public id_art As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.Modificar_articulo_cb(id_art, nom2.Text, "No")
    End Sub
End Class
