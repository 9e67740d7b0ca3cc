Public Class listtick
    ' Local and customer go as their list positions, 0 meaning all.
    Public Sub realizar_busqueda()
        form1.showgrid4(CStr(ComboBox1.SelectedIndex), "0", "0", CStr(Val(cliente.Text)), False)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        realizar_busqueda()
    End Sub

    ' A ticket of the list opens in modtick, to view its lines or delete it.
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        modtick.nticket.Text = DataGrid4.Rows(e.RowIndex).Cells("n_ticket").Value & ""
        modtick.llenar_ltickect()
        modtick.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
