''' <summary>
''' Kiosk start screen. Login_kiosko_ID / Login_kiosko_Huella leave the identified member here
''' (usuario, pass_usu, es_admin, id_usuario).
''' </summary>
Public Class Kiosko_inicio
    Public usuario As String
    Public pass_usu As String
    Public es_admin As String
    Public id_usuario As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Kiosko_identificacion.Show()
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Pass types are listed from the first id, five to a page.
        Kiosko_Comprar_Codigo_Acceso_Temporal.Label2.Text = "1"
        form1.llenarnumhorarios_crear_codigos_accesp_temporal(Kiosko_Comprar_Codigo_Acceso_Temporal.hz1)
        form1.llenartipos_tipos_codigos_kiosko("1")
        Kiosko_Comprar_Codigo_Acceso_Temporal.Show()
        Me.Hide()
    End Sub
End Class
