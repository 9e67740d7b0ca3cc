''' <summary>
''' Incidences of one employee in a date range with the total time; form1.creartablatinc builds it.
''' </summary>
Public Class Listadoinci
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.creartablatinc()
        form1.insertar_notificacion("Buscado listado de incidencias", "0")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
