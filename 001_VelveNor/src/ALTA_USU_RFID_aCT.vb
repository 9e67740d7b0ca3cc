''' <summary>
''' Dialog whose Button1 passes the text of ID to form1.Guardaralta_RFID and then hides, whose depa
''' change makes form1 refill sections, and whose limpiar_datos blanks four fields.
''' </summary>
Public Class ALTA_USU_RFID_aCT

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.Guardaralta_RFID(ID.Text)
        Me.Hide()
    End Sub

    Private Sub depa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depa.SelectedIndexChanged
        form1.llenarseccionesalta_rfid()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub ALTA_USU_RFID_aCT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Only these four boxes are cleared, while ID and depa keep their values.
    ''' </summary>
    Public Sub limpiar_datos()
        Nombre.Text = ""
        apellidos.Text = ""
        tarjeta.Text = ""
        dni.Text = ""
    End Sub
End Class
