''' <summary>
''' Paired clock-in listing (entry with its exit, worked and calendar hours) for a user or a
''' department/section; form1.creartablatempfichajesemparaejados builds it.
''' </summary>
Public Class fichemp
    ''' <summary>Calendar hours of the user being listed, set and read by form1.</summary>
    Public horas_calen_usu As Date

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.creartablatempfichajesemparaejados()
        form1.insertar_notificacion("Buscado listado de fichajes emparejados", "0")
    End Sub

    Private Sub departamento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles departamento.SelectedIndexChanged
        form1.llenarsecciones_list_fichajes(Split(departamento.Text, " ")(0))
        form1.llenarusuarios_limitado_emp(Split(departamento.Text, " ")(0), "0")
    End Sub

    Private Sub seccion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seccion.SelectedIndexChanged
        form1.llenarusuarios_limitado_emp(Split(departamento.Text, " ")(0), Split(seccion.Text, " ")(0))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
