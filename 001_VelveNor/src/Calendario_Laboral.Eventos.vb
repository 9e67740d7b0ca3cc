Partial Public Class Calendario_Laboral

    ' Pulsar un dia le pone el color del tipo elegido (op_N); guardar lee ese color.
    Private Sub datagrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datagrid1.CellClick, datagrid1.CellContentClick
        If e.RowIndex >= 0 And e.ColumnIndex > 0 Then
            datagrid1.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = color_a_insertar.BackColor
        End If
    End Sub

End Class
