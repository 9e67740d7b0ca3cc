''' <summary>
''' Security prompt: asks for the administrator code (form1.codadmin) and then opens the window
''' chosen by form1.m (14 KRD13M cards, 21 temporary codes, 22 temporary code types).
''' </summary>
Public Class msgseg
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text <> form1.codadmin.Text Then
            MsgBox("Codigo incorrecto")
            form1.insertar_notificacion("Codigo de seguridad incorrecto", "0")
            TextBox1.Text = ""
            Exit Sub
        End If
        TextBox1.Text = ""
        Me.Hide()
        Select Case form1.m
            Case 14
                form1.tarj_kerd()
            Case 21
                form1.cargar_codigos_Acceso_temporales()
            Case 22
                form1.cargar_tipos_codigos_Acceso_temporales()
        End Select
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox1.Text = ""
        Me.Hide()
    End Sub
End Class
