''' <summary>
''' Access listing (accesos) by date range, department, section, user, or access code. form1 fills
''' the lists and builds the grid (showgridacc, showgridacc_cod).
''' </summary>
Public Class listacc
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.showgridacc()
        form1.insertar_notificacion("Buscado listado de accesos", "0")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.showgridacc_cod()
    End Sub

    Private Sub dep_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dep.SelectedIndexChanged
        ' Entries read "id - descripcion"; the id goes to the section and user lists.
        form1.llenarsecciones_list_fichajes(Split(dep.Text, " ")(0))
        form1.llenarusuarios_limitado(Split(dep.Text, " ")(0), "0")
    End Sub

    Private Sub sec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sec.SelectedIndexChanged
        form1.llenarusuarios_limitado(Split(dep.Text, " ")(0), Split(sec.Text, " ")(0))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
