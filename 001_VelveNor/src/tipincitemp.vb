''' <summary>
''' The nine timed incidence types (tipos_incidencia_temp 1-9, minutes mi1-mi9);
''' form1.actualizarincitemp saves them.
''' </summary>
Public Class tipincitemp
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.actualizarincitemp()
        form1.insertar_notificacion("Modificados tipos de incidencia temporal", "0")
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
