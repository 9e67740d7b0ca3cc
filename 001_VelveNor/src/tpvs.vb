Public Class tpvs
    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        form1.showgridtpv()
    End Sub

    ' A new till gets its tariff table, every hour at tariff 1 with no family or discount.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If depsec.SelectedIndex < 1 Or descseccion.Text = "" Then MsgBox("Escoja Local e introduzca Descripcion") : Exit Sub
        Dim id As String = codseccion.Text
        form1.nuevatpv()
        form1.crear_tabla_tarifas("tpv" & id, "1", "0", "0")
        Label10.Text = ""
        descseccion.Text = ""
        codseccion.Text = form1.ulttpv()
        form1.showgridtpv()
    End Sub

    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        If e.RowIndex < 0 Then Exit Sub
        With DataGrid3.Rows(e.RowIndex)
            codseccionn.Text = .Cells("id").Value
            descseccionn.Text = .Cells("descripcion").Value
            depsecn.SelectedIndex = Val(.Cells("n_local").Value)
        End With
        guarsec.Enabled = True
    End Sub

    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click
        form1.guardartpv()
        form1.showgridtpv()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
