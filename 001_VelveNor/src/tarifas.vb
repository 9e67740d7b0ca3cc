Public Class tarifas
    ' The till is sent as its list position in ComboBox49, as guardar_excep stores it.
    Private Sub ComboBox49_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox49.SelectedIndexChanged
        form1.llenarexcep(CStr(ComboBox49.SelectedIndex))
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        Label396.Text = Format(DataGridView1.Rows(e.RowIndex).Cells(0).Value, "yyyy/MM/dd")
    End Sub

    ' The exception's date comes from the MC1 pop-up calendar as yyyy-MM-dd, as listfich takes its dates.
    Private Sub Fecha_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fecha_de_calendario(TextBox193, MC1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox193.Text = "" Then MsgBox("Introduzca la fecha de la excepción") : Exit Sub
        form1.guardar_excep()
        form1.llenarexcep(CStr(ComboBox49.SelectedIndex))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Label396.Text = "" Then MsgBox("Seleccione una excepción") : Exit Sub
        form1.modificar_excep(CStr(ComboBox49.SelectedIndex))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
