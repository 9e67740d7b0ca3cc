Public Class selectpv
    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        form1.llenartpvs()
    End Sub

    ' Local and till are kept as list positions, as the listings and tickets use them.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If depsec.SelectedIndex < 1 Or ComboBox1.SelectedIndex < 1 Then MsgBox("Escoja Local y TPV") : Exit Sub
        form1.Nlocal.Text = CStr(depsec.SelectedIndex)
        form1.ntpv.Text = CStr(ComboBox1.SelectedIndex)
        Me.Hide()
    End Sub
End Class
