Imports MySql.Data.MySqlClient
''' <summary>
''' Offers: an article (by family) at the offer price (pco1 with tax, pso1 without) between two
''' dates. form1 fills the lists (llenarfamaOfertasw, llenar_art_fam_oferta, llenar_dar_art_oferta,
''' or llenar_dar_art_oferta_cb for the article read by its barcode) and the grid (showgrid_ofertas).
''' </summary>
Public Class alta_Oferta
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        form1.llenar_art_fam_oferta()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        form1.llenar_dar_art_oferta()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Val(ComboBox1.Text) < 1 Or Not IsDate(fechalistados1.Text) Or Not IsDate(fechalistados2.Text) Or Not IsNumeric(pco1.Text) Then MsgBox("Escoja Articulo, fechas y Precio Oferta") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO ofertas (id_articulo,articulo,Fecha_desde,fecha_hasta,precio_c_iva,precio_s_iva,iva) values(@id_articulo,@articulo,@desde,@hasta,@pco,@pso,@iva)", form1.dbCon)
        cmd.Parameters.AddWithValue("@id_articulo", CStr(Val(ComboBox1.Text)))
        cmd.Parameters.AddWithValue("@articulo", nom_art.Text)
        cmd.Parameters.AddWithValue("@desde", CDate(fechalistados1.Text))
        cmd.Parameters.AddWithValue("@hasta", CDate(fechalistados2.Text))
        cmd.Parameters.AddWithValue("@pco", Val(Replace(pco1.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@pso", Val(Replace(pso1.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@iva", iva.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nueva oferta: " & ComboBox1.Text, "0")
        form1.showgrid_ofertas()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.showgrid_ofertas()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        form1.llenar_dar_art_oferta_cb(InputBox("Codigo de Barras", Me.Text))
    End Sub

    ' The dates come from the MC1 and MC2 pop-up calendars as yyyy-MM-dd, as listfich takes them.
    Private Sub Fechas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fecha_de_calendario(fechalistados1, MC1)
        Fecha_de_calendario(fechalistados2, MC2)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
