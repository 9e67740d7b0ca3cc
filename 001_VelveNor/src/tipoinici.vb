''' <summary>
''' The nine incidence types (tipos_incidencia 1-9); form1.actualizarinci saves t1-t9.
''' </summary>
Public Class tipoinici
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.actualizarinci()
        form1.insertar_notificacion("Modificados tipos de incidencia", "0")
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
