''' <summary>
''' Labels: a family chosen in ComboBox2 lists its articles (DataGrid5), a text typed there and Enter
''' searches them by description or maker, two dates list the offers in them (DataGrid4); a double
''' click on an article or an offer puts it in the print queue (cola_impresion, DataGrid1).
''' </summary>
Public Class etiquetas
    ' Bar widths of the last code made by BarCode128.GenerarBarrasImpresora.
    Public patron_barras As String = ""

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        form1.showgrid_art_fam_eti()
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Enter Then form1.showgridbus_list_Art_eti(ComboBox2.Text)
    End Sub

    Private Sub fechalistados_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged, fechalistados2.TextChanged
        If IsDate(fechalistados1.Text) And IsDate(fechalistados2.Text) Then form1.showgrid_ofertas_eti()
    End Sub

    ' The dates come from the MC1 and MC2 pop-up calendars as yyyy-MM-dd, as listfich takes them.
    Private Sub Fechas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fecha_de_calendario(fechalistados1, MC1)
        Fecha_de_calendario(fechalistados2, MC2)
    End Sub

    Private Sub DataGrid5_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid5.CellDoubleClick
        If e.RowIndex >= 0 Then form1.añadir_a_lista_impresion(CStr(DataGrid5.Rows(e.RowIndex).Cells("ID").Value))
    End Sub

    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex >= 0 Then form1.añadir_a_lista_impresion(CStr(DataGrid4.Rows(e.RowIndex).Cells("id_articulo").Value))
    End Sub
End Class
