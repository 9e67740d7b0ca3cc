''' <summary>
''' A form for picking a date range and listing records. Each of the two date text boxes opens its
''' own calendar (MC1 or MC2) when clicked; the calendar writes the chosen day into the box and
''' hides itself when it loses focus. The search button has form1 fill DataGrid4 and log the search,
''' and only then enables the export button. A separate button has form1 filter the user list by the
''' text typed in TextBox1.
''' </summary>
Public Class listfich
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
    Private Sub fechalistados1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fechalistados1.Click
        ' MC1 stays visible until it loses focus, which hides it again.
        MC1.Visible = True
    End Sub
    Private Sub fechalistados1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados1.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub fechalistados1_SystemColorsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.SystemColorsChanged

    End Sub
    Private Sub fechalistados1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados1.TextChanged

    End Sub
    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        ' A range selection keeps only its first day, in the form year-month-day with zero-padded
        ' two-digit month and day, such as 2024-03-05.
        fechalistados1.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub
    Private Sub MC1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub
    Private Sub MC2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        ' This uses the same format as the first date box, so both ends of the range are always
        ' written the same way.
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub
    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True
    End Sub
    Private Sub fechalistados2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.TextChanged

    End Sub
    Private Sub MC2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' form1 builds DataGrid4's rows; this form passes nothing to it directly.
        form1.showgrid4()
        form1.insertar_notificacion("Buscado listado de fichajes", "0")
        ' Export stays reachable only after a search has been run from this form.
        Button2.Enabled = True
    End Sub
    Private Sub usuarioslistados_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles usuarioslistados.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub usuarioslistados_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usuarioslistados.SelectedIndexChanged


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The grid that form1 filled during the search is handed back to form1 for export.
        form1.Exportar(DataGrid4)

    End Sub
    Private Sub listfich_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
    Private Sub tipo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = ""
    End Sub
    Private Sub tipo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The filter text goes to form1 unchanged, including an empty box.
        form1.llenarusuarios_filtro(TextBox1.Text)
    End Sub
End Class
