''' <summary>
''' Message that closes itself: form1.Msg_temp sets n (seconds) and waits until fin is True.
''' </summary>
Public Class msgbox_temp
    Public fin As Boolean
    Public n As Integer

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        n = n - 1
        Label2.Text = "Esta ventana de cerrará automáticamente en " & CStr(n) & " segundos."
        If n <= 0 Then
            Timer1.Enabled = False
            Me.Hide()
            fin = True
        End If
    End Sub

    Private Sub msgbox_temp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by hand ends the wait too; the default instance is kept.
        e.Cancel = True
        Timer1.Enabled = False
        Me.Hide()
        fin = True
    End Sub
End Class
