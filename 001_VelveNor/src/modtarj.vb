''' <summary>
''' New card number for the staff member being edited in listcama (read or typed).
''' </summary>
Public Class modtarj
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        listcama.ntarjeta.Text = TextBox1.Text
        TextBox1.Text = ""
        Me.Hide()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Button1.PerformClick()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        Me.Hide()
    End Sub
End Class
