Partial Public Class tipo_term

    ' Each terminal's type box opens showing "0.- Presencia y Acceso", which its items spell
    ' "0 .- Presencia y Acceso": nothing is selected, and Guardar would store -1 as the type. A box
    ' the start left with nothing selected (it reads them only when it controls the terminals)
    ' takes the type stored for its terminal, at the numbers Guardar writes (27-30, 79-89).
    Private Sub tipo_term_Load_tipos(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cajas() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox4, tt5, tt6, tt7, tt8, tt9, tt10, tt11, tt12, tt13, tt14, tt15}
        For i As Integer = 0 To 14
            If cajas(i).SelectedIndex = -1 Then
                form1.recuperar_configuracion(If(i < 4, 27, 75) + i)
                cajas(i).SelectedIndex = Math.Max(0, CInt(Val(form1.tvalor)))
            End If
        Next
    End Sub
End Class
