Partial Public Class tpv

    ' "Apuntarse a Cursos / Abonos" (el menu de form1 remite a este boton de la TPV).
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        form1.llenartipos_cursos_auntarse()
        Apuntase_a_curso.ShowDialog()
    End Sub

End Class
