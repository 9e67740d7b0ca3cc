''' <summary>
''' New weekly schedule (menu Nuevo Horario): form1.insertnhorario saves this form as one horarios row.
''' </summary>
Public Class Nhorario
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ali.Text = "" Then MsgBox("Introduzca Alias del Horario") : Exit Sub
        horas_vacias_a_cero(Me)
        form1.insertnhorario()
        form1.insertar_notificacion("Nuevo horario " & ali.Text, "0")
        Me.Close()
    End Sub

    ' An hour left empty is saved as 00:00, as the tramo editor does: the readers compare each hour
    ' of the day as a time (form1.Terminal1Fichaje.vb), and "00:00" stands for a shift that is not used.
    Friend Shared Sub horas_vacias_a_cero(ByVal f As Form)
        For Each n As String In {"hentr1_", "hsal1_", "hentr2_", "hsal2_"}
            For i As Integer = 0 To 6
                Dim c As Control = f.Controls.Find(n & i, True)(0)
                If Trim(c.Text) = "" Then c.Text = "00:00"
            Next
        Next
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
