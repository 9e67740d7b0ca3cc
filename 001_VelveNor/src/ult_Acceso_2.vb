Public Class ult_Acceso_2

    Private Sub ult_Acceso_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicks on the labels inside Panel9 do not reach this handler, so clicking the text leaves
    ''' the form open.
    ''' </summary>
    Private Sub Panel9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel9.Click
        Me.Close()
    End Sub

    Private Sub foto_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles foto_e.Click
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub
End Class
