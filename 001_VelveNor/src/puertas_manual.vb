''' <summary>
''' Manual opening of one of the 15 doors through form1.apertura_puerta_manual.
''' </summary>
Public Class puertas_manual
    Private Sub puertas_manual_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ComboBox1.Items.Count = 0 Then
            For i As Integer = 1 To 15
                ComboBox1.Items.Add(CStr(i))
            Next
            ComboBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.apertura_puerta_manual(ComboBox1.SelectedIndex + 1)
        form1.insertar_notificacion("Apertura manual de puerta " & ComboBox1.Text, "0")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
