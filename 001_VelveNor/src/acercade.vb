''' <summary>
''' About box: program, version and serial number, filled by form1.
''' </summary>
Public Class acercade
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
