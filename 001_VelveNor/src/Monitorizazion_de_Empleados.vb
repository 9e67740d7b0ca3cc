''' <summary>
''' Late exits (DataGrid4, table monitorizacion), late entries (DataGrid1, monitorizacion_ent) and
''' employees on incidence (ListBox1/ListBox3), filled by form1.
''' </summary>
Public Class Monitorizazion_de_Empleados
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.show_monitorizacion()
        form1.show_monitorizacion_ent()
        form1.empleadosincidencia_monito()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
