''' <summary>
''' Temporary access codes created in a date range; form1.showgrid_list_codigos_Acceso_temporal.
''' </summary>
Public Class Listado_de_codigos_De_acceso_temporal
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.showgrid_list_codigos_Acceso_temporal()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
