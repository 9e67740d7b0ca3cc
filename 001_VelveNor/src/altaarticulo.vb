Imports MySql.Data.MySqlClient
''' <summary>
''' New article: form1 fills the family lists fam1..fam10 ("id - descripcion"), the ingredient
''' lists, the VAT list (ComboBox1) and the next code. Saved as Modificar_articulo_cb reads it
''' back: families by their id, iva and ingrediente by the list index, unit in unidad_medida.
''' </summary>
Public Class altaarticulo
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If desc.Text = "" Then MsgBox("Introduzca Descripcion del Articulo") : Exit Sub
        Dim um As String = ""
        If Unidades.Checked Then um = "Unidad/es"
        If ltr.Checked Then um = "Ltr/s"
        If Kg.Checked Then um = "Kg/s"
        Dim fams() As ComboBox = {fam1, fam2, fam3, fam4, fam5, fam6, fam7, fam8, fam9, fam10}
        Dim cmd As New MySqlCommand("INSERT INTO articulos (descripcion,fabricante,codigo_de_barras,unidad_medida,unidades_o_medida,familia,familia2,familia3,familia4,familia5,familia6,familia7,familia8,familia9,familia10,pagina,posicion,ps1,pc1,iva,ingrediente,cant_ingrediente,activo,combinable) " & _
            "values(@descripcion,@fabricante,@cb,@um,@medida,@f1,@f2,@f3,@f4,@f5,@f6,@f7,@f8,@f9,@f10,@pagina,@posicion,@ps1,@pc1,@iva,@ingrediente,@cant,@activo,@combinable)", form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", desc.Text)
        cmd.Parameters.AddWithValue("@fabricante", Fabricante.Text)
        cmd.Parameters.AddWithValue("@cb", codigo_de_barras.Text)
        cmd.Parameters.AddWithValue("@um", um)
        cmd.Parameters.AddWithValue("@medida", medida.Text)
        For i As Integer = 0 To 9
            cmd.Parameters.AddWithValue("@f" & (i + 1), Split(fams(i).Text, " ")(0))
        Next
        cmd.Parameters.AddWithValue("@pagina", PAG.Text)
        cmd.Parameters.AddWithValue("@posicion", POS.Text)
        cmd.Parameters.AddWithValue("@ps1", Val(Replace(ps1.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@pc1", Val(Replace(pc1.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@iva", Math.Max(ComboBox1.SelectedIndex, 0))
        cmd.Parameters.AddWithValue("@ingrediente", Math.Max(ComboBox2.SelectedIndex, 0))
        cmd.Parameters.AddWithValue("@cant", cant_ingre.Text)
        cmd.Parameters.AddWithValue("@activo", If(CheckBox1.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@combinable", If(CheckBox2.Checked, "1", "0"))
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nuevo Articulo: " & desc.Text, "0")
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
