Imports MySql.Data.MySqlClient
''' <summary>
''' Reads an article by its barcode and opens it on mod_Art_cod_bar: form1 fills its family and
''' ingredient lists; the row's columns go to the boxes of the same name (and to the boxes whose
''' names the save in form1.Modificar_articulo_cb maps to other columns).
''' </summary>
Public Class lec_mod_art_cb
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Modificar("codigo_de_barras", codigo_de_barras.Text)
    End Sub

    ''' <summary>Opens on mod_Art_cod_bar the article whose column campo holds valor (its barcode here,
    ''' its ID from listart's Modificar).</summary>
    Public Shared Sub Modificar(ByVal campo As String, ByVal valor As Object)
        form1.llenarfamartmod_cb()
        form1.llenarmodaltaart_cb()
        Dim fila As New DataTable
        Dim cmd As New MySqlCommand("SELECT * FROM articulos WHERE " & campo & " = @cb", CType(form1.dbCon.Clone(), MySqlConnection))
        cmd.Parameters.AddWithValue("@cb", valor)
        Call New MySqlDataAdapter(cmd).Fill(fila)
        If fila.Rows.Count = 0 Then MsgBox("No existe articulo con ese codigo de barras") : Exit Sub
        Dim r As DataRow = fila.Rows(0)
        With mod_Art_cod_bar
            For Each c As DataColumn In fila.Columns
                ' Prices go in with a decimal point: the save sends the text as it is to the DOUBLE columns.
                If .Controls.ContainsKey(c.ColumnName) AndAlso TypeOf .Controls(c.ColumnName) Is TextBox Then .Controls(c.ColumnName).Text = If(TypeOf r(c) Is Double, CDbl(r(c)).ToString(Globalization.CultureInfo.InvariantCulture), r(c).ToString)
            Next
            For n As Integer = 2 To 10
                .Controls("pos" & n).Text = r("posicion" & n).ToString
                .Controls("pag" & n).Text = r("pagina" & n).ToString
                Dim f As ComboBox = .Controls("fam" & n)
                f.SelectedIndex = If(r("familia" & n) = "", 0, f.FindString(r("familia" & n) & " - "))
            Next
            ' The ingredient lists as the save reads them: ingpos1-9 in ComboBox3-11, ingpos10-17 in ComboBox20 down to 13.
            For n As Integer = 1 To 17
                CType(.Controls("ComboBox" & If(n < 10, n + 2, 30 - n)), ComboBox).SelectedIndex = r("ingpos" & n)
                If n <> 14 Then .Controls("c" & n).Text = r("ingcant" & n).ToString
            Next
            .Unidades.Checked = (r("unidad_medida") = "Unidad/es")
            .ltr.Checked = (r("unidad_medida") = "Ltr/s")
            .Kg.Checked = (r("unidad_medida") = "Kg/s")
            .CheckBox2.Checked = (r("combinable") = "1")
            .CheckBox3.Checked = (r("chupito") = "1")
            .CheckBox4.Checked = (r("copa") = "1")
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
