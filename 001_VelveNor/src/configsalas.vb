Public Class configsalas
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If descdepartamento.Text = "" Then MsgBox("Introduzca Descripcion del Pabellón") : Exit Sub
        form1.nuevocomedor()
        descdepartamento.Text = ""
    End Sub

    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        If e.RowIndex < 0 Then Exit Sub
        coddepartamenton.Text = DataGrid2.Rows(e.RowIndex).Cells("id").Value
        descdepartamenton.Text = DataGrid2.Rows(e.RowIndex).Cells("descripcion").Value
        guardep.Enabled = True
    End Sub

    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        form1.guardarcomedor()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
