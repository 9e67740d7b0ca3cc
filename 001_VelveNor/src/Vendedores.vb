Public Class Vendedores
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection

    ' CheckBox1 lists the inactive staff instead of the active ones.
    Public Sub realizar_busqueda()
        form1.showgridbus_vend(que.Text, IIf(CheckBox1.Checked, "1", "0"))
    End Sub

    Private Sub que_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles que.TextChanged, CheckBox1.CheckedChanged
        realizar_busqueda()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub

    ' Nuevo: como el menu Nuevo Vendedor (altacama vuelve a esta lista).
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        altacama.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        altacama.ncod.Text = form1.ultcam()
        altacama.ShowDialog()
    End Sub

    ' Doble clic en una fila: su ficha en listcama para modificarla (listcama vuelve a esta lista).
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        listcama.cargar_Datos_cama(DataGrid4.Rows(e.RowIndex).Cells(0).Value)
        listcama.ShowDialog()
    End Sub
End Class
