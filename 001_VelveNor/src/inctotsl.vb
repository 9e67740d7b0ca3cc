''' <summary>
''' Incidence totals per person for a date range; form1.creartablaincidenciastotales builds it.
''' </summary>
Public Class inctotsl
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.creartablaincidenciastotales()
        form1.insertar_notificacion("Buscado listado de incidencias totales", "0")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
