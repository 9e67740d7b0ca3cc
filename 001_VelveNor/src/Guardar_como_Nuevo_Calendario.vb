''' <summary>
''' Saves a calendar under a new name: a name already in use is rejected, otherwise a notification
''' is logged and the name, code and year go to Calendario_Laboral.
''' </summary>
Public Class Guardar_como_Nuevo_Calendario

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' A count above zero means the name is taken, so nothing is logged or saved.
        If Form1.ex_n_calendar(calendario.Text) > 0 Then
            MsgBox("Ya existe un Calendario con ese Nombre", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        Form1.insertar_notificacion("Guardado nuevo calendario: " + calendario.Text + " - " + cod_calendario.Text, "0")

        Calendario_Laboral.guardar_nuevo_calendario_en_listados(calendario.Text, cod_calendario.Text, año_Calendario.Text)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()

    End Sub
End Class
