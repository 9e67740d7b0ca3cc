Imports MySql.Data.MySqlClient
''' <summary>
''' Reads an article by its barcode and opens it on mod_Art_cod_bar: form1 fills its family and
''' ingredient lists; the row's columns go to the boxes of the same name (and to the boxes whose
''' names the save in form1.Modificar_articulo_cb maps to other columns).
''' </summary>
Public Class lec_mod_art_cb
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.llenarfamartmod_cb()
        form1.llenarmodaltaart_cb()
        Dim fila As New DataTable
        Dim cmd As New MySqlCommand("SELECT * FROM articulos WHERE codigo_de_barras = @cb", CType(form1.dbCon.Clone(), MySqlConnection))
        cmd.Parameters.AddWithValue("@cb", codigo_de_barras.Text)
        Call New MySqlDataAdapter(cmd).Fill(fila)
        If fila.Rows.Count = 0 Then MsgBox("No existe articulo con ese codigo de barras") : Exit Sub
        Dim r As DataRow = fila.Rows(0)
        With mod_Art_cod_bar
            For Each c As DataColumn In fila.Columns
                If .Controls.ContainsKey(c.ColumnName) AndAlso TypeOf .Controls(c.ColumnName) Is TextBox Then .Controls(c.ColumnName).Text = r(c).ToString
            Next
            For n As Integer = 2 To 10
                .Controls("pos" & n).Text = r("posicion" & n).ToString
                .Controls("pag" & n).Text = r("pagina" & n).ToString
            Next
            .id_art = r("ID")
            .desc.Text = r("descripcion")
            .Ncod.Text = r("codigo")
            .PAG.Text = r("pagina")
            .POS.Text = r("posicion")
            .medida.Text = r("unidades_o_medida")
            .cant_ingre.Text = r("cant_ingrediente")
            .rf1.Text = r("familia") & " "
            .nom2.Text = r("filename")
            .ComboBox1.SelectedIndex = r("iva")
            .ComboBox2.SelectedIndex = r("ingrediente")
            .CheckBox1.Checked = (r("activo") = "1")
            .ShowDialog()
        End With
    End Sub
End Class
