Public Class salas
    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        form1.showgridsalas()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If depsec.SelectedIndex < 1 Or descseccion.Text = "" Then MsgBox("Escoja Pabellón e introduzca Descripcion") : Exit Sub
        form1.nuevasala()
        descseccion.Text = ""
        n_sala.Text = ""
        comensales.Text = ""
        codseccion.Text = form1.ultsala()
        form1.showgridsalas()
    End Sub

    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        If e.RowIndex < 0 Then Exit Sub
        With DataGrid3.Rows(e.RowIndex)
            codseccionn.Text = .Cells("id").Value
            descseccionn.Text = .Cells("descripcion").Value
            n_salan.Text = .Cells("n_sala").Value
            comensalesn.Text = .Cells("n_comensales").Value
            depsecn.SelectedIndex = Val(.Cells("n_comedor").Value)
        End With
        guarsec.Enabled = True
    End Sub

    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click
        form1.guardarsalas()
        form1.showgridsalas()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
