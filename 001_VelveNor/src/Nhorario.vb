''' <summary>
''' New weekly schedule (menu Nuevo Horario): form1.insertnhorario saves this form as one horarios row.
''' </summary>
Public Class Nhorario
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ali.Text = "" Then MsgBox("Introduzca Alias del Horario") : Exit Sub
        form1.insertnhorario()
        form1.insertar_notificacion("Nuevo horario " & ali.Text, "0")
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
