''' <summary>
''' Current cash balance of the till (form1.show_anotacion_act_caja fills Label2).
''' </summary>
Public Class comsal
    Private Sub comsal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        form1.show_anotacion_act_caja()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
