Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    Private Sub local_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles local.SelectedIndexChanged
        If Not local.SelectedIndex = 0 Then
            ' Passes the list position as a string, not the item text.
            form1.llenartpv_list_usu(CStr(local.SelectedIndex))
        Else
            la_tpv.Items.Clear()
            la_tpv.Items.Add("Todas las TPV")
            la_tpv.SelectedIndex = 0
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.llenartipos_cursos_auntarse_usuario()
        Apuntar_usuario_acurso.cod.Text = cod.Text
        Apuntar_usuario_acurso.nombre.Text = nombre.Text
        Apuntar_usuario_acurso.apellidos.Text = apellidos.Text
        ' An empty end-date box (a member with no end date) gives Date.MaxValue, so a course never
        ' sets one. CDate throws if the box is not a date, stopping the click after the course
        ' types are loaded and before the dialog opens.
        Apuntar_usuario_acurso.fecha_baja = If(fecha_hasta.Text = "", Date.MaxValue, CDate(fecha_hasta.Text))
        form1.iniciar_basico_de_la_tpv()
        form1.insertar_notificacion("Apuntando a curso al usuario.", "0")
        ' ShowDialog blocks, so the ticket closes and this window hides only after the dialog is
        ' dismissed.
        Apuntar_usuario_acurso.ShowDialog()
        tpv.accion_Cerrar_Ticket()
        Me.Hide()
    End Sub

End Class
