''' <summary>
''' Shows again the access just recorded and the presence counters, taking field values from
''' ult_Acceso and the current counts from form1; a click on the form, Panel9 or the photo closes
''' it.
''' </summary>
Public Class ult_Acceso_2

    ' El acceso que acaba de anotar ult_Acceso y los contadores, como los muestra ult_Acceso.
    Private Sub ult_Acceso_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        usu_e.Text = ult_Acceso.usu_e.Text : datos_e.Text = ult_Acceso.datos_e.Text : fecha_E.Text = ult_Acceso.fecha_E.Text
        tipo_e.Text = ult_Acceso.tipo_e.Text : t_e.Text = ult_Acceso.t_e.Text : foto_e.Image = ult_Acceso.foto_e.Image
        af_max.Text = ult_Acceso.af_max.Text
        ' The three counts are recomputed by form1 at load rather than copied, so they reflect the
        ' moment this form opens.
        af_act.Text = form1.numero_empleadosdentro()
        e_t.Text = form1.numero_empleadostrabajando()
        e_i.Text = form1.numero_empleadosincidencia()
    End Sub

    Private Sub ult_Acceso_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    Private Sub Panel9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel9.Click
        Me.Close()
    End Sub

    Private Sub foto_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles foto_e.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This tick handler is empty.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
    End Sub
End Class
