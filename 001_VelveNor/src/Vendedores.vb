Public Class Vendedores
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection

    ' CheckBox1 lists the inactive staff instead of the active ones.
    Public Sub realizar_busqueda()
        form1.showgridbus_vend(que.Text, IIf(CheckBox1.Checked, "1", "0"))
    End Sub

    Private Sub que_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles que.TextChanged, CheckBox1.CheckedChanged
        realizar_busqueda()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
