Public Class tpv_salas
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        form1.showgridsalas_tpv()
    End Sub

    ' Picking a room sets it on the till's status bar.
    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        If e.RowIndex < 0 Then Exit Sub
        tpv.comedor.Text = CStr(ComboBox1.SelectedIndex)
        tpv.nsala.Text = DataGrid3.Rows(e.RowIndex).Cells("n_sala").Value
        Me.Hide()
    End Sub
End Class
