''' <summary>
''' Employees with an open incidence (ListBox1) or a timed incidence (ListBox2), filled by
''' form1.empleadosincidencia and empleadosincidenciatemp.
''' </summary>
Public Class empleinci
    ' Also on showing: under Mono with no window manager a window shown is not activated.
    Private Sub empleinci_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, Me.VisibleChanged
        form1.empleadosincidencia()
        form1.empleadosincidenciatemp()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
