''' <summary>
''' One PC of the network (PCRED): new when id is empty (form1.nuevo_PCRED), else modified
''' (form1.guardar_PCRED).
''' </summary>
Public Class Editar_pc_Red
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ip.Text = "" Then MsgBox("Introduzca IP o nombre del PC") : Exit Sub
        Dim ok As Boolean
        If id.Text = "" Then ok = form1.nuevo_PCRED() Else ok = form1.guardar_PCRED()
        If ok Then Me.Hide() Else MsgBox("No se pudo guardar el PC")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
