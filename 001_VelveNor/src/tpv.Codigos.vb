Partial Public Class tpv

    ' "Pases / Bonos por Codigo": los tipos de codigo de acceso temporal, de cinco en cinco.
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        form1.llenarnumhorarios_crear_codigos_accesp_temporal()
        form1.llenartipos_tipos_codigos("0")
        Crear_codigos_de_acceso_temporal.ShowDialog()
    End Sub

End Class
