''' <summary>
''' Live list of the last 10 entries and exits of people (accesos) at the doors ticked (1 to 3);
''' Timer1 refreshes it through form1.showgrid_rfid_activa_movi while the window is open.
''' </summary>
Public Class ventana_Control_rfid_Activa
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection

    Private Sub ventana_Control_rfid_Activa_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Timer1.Enabled = Me.Visible
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        form1.showgrid_rfid_activa_movi()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged
        If Me.Visible Then form1.showgrid_rfid_activa_movi()
    End Sub
End Class
