Partial Public Class tipo_term

    ' Each terminal's type box opens showing "0.- Presencia y Acceso", which its items spell
    ' "0 .- Presencia y Acceso": nothing is selected, and Guardar would store -1 as the type. A box
    ' the start left with nothing selected takes the type its text shows.
    Private Sub tipo_term_Load_tipos(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each c As ComboBox In {ComboBox1, ComboBox2, ComboBox3, ComboBox4, tt5, tt6, tt7, tt8, tt9, tt10, tt11, tt12, tt13, tt14, tt15}
            If c.SelectedIndex = -1 Then c.SelectedIndex = CInt(Val(c.Text))
        Next
    End Sub
End Class
