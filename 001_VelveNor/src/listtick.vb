Public Class listtick
    ' Local and customer go as their list positions, 0 meaning all.
    Public Sub realizar_busqueda()
        form1.showgrid4(CStr(ComboBox1.SelectedIndex), "0", "0", CStr(Val(cliente.Text)), False)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        realizar_busqueda()
    End Sub

    ' A ticket of the list opens in modtick, to view its header and lines or delete it.
    Private Sub DataGrid4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        modtick.nticket.Text = DataGrid4.Rows(e.RowIndex).Cells("n_ticket").Value & ""
        modtick.llenar_ltickect()
        llenar_cabecera(DataGrid4.Rows(e.RowIndex).Cells("id").Value & "")
        modtick.ShowDialog()
    End Sub

    ' modtick's header from the ticket's row: the local as its list position (as selectpv keeps it),
    ' seller and customer by the names of their codes, in the lists modtick's readers fill.
    Private Sub llenar_cabecera(ByVal id As String)
        With modtick
            .llenarlocales()
            .llenar_vendedores()
            .llenar_cliente()
            If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
            form1.dbCon.Open()
            Dim cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT t.*, c.nombre AS n_vendedor, u.nombre AS n_cliente FROM tickets t LEFT JOIN camareros c ON c.id = t.vendedor LEFT JOIN usuarios u ON u.id = t.cliente WHERE t.id = @id", form1.dbCon)
            cmd.Parameters.AddWithValue("@id", id)
            Dim r As IDataReader = cmd.ExecuteReader()
            If r.Read() Then
                .id_ticket.Text = r("id") & ""
                If Val(r("local") & "") < .local.Items.Count Then .local.SelectedIndex = Val(r("local") & "")
                .tpv.Text = r("tpv") & ""
                .nsesion.Text = r("sesion") & ""
                .vendedor.Text = r("n_vendedor") & ""
                .cliente.Text = r("n_cliente") & ""
                .fpago.Text = r("f_pago") & ""
                If Not IsDBNull(r("fecha")) Then .fecha.Text = Format(r("fecha"), "yyyy-MM-dd")
                .hora.Text = Mid(r("hora") & "", 1, 5)
                .imp_entre.Text = r("importe_entregado_fp1") & ""
                .imp_dev.Text = r("importe_devuelto") & ""
                .imp_tot.Text = r("importe_total") & ""
                .tipo.Text = r("tipo") & ""
            End If
            r.Close()
            form1.dbCon.Close()
        End With
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
