Imports System.Net.Mail
''' <summary>
''' E-mail to members (and the alarm mails of the employee monitoring). The mail server is outside:
''' its address, port and login are those set in configuracion_correo (servidor_correo, 127.0.0.1
''' here; puerto_correo; autenticacion_correo, usuario_correo, password_correo). The sender is the
''' setting correo_desde with the name nombre_correo_desde.
''' </summary>
Public Class correo
    ''' <summary>Sends one message; alarms call it with the address from the settings.</summary>
    Public Function enviar_un_email_a(ByVal para As String, ByVal asunto As String, ByVal texto As String, Optional ByVal cc As String = "", Optional ByVal cco As String = "", Optional ByVal html As Boolean = False) As Boolean
        Try
            Dim m As New MailMessage
            m.From = New MailAddress(My.Settings.correo_desde, My.Settings.nombre_correo_desde)
            For Each d As String In Split(para, ";")
                If d.Trim <> "" Then m.To.Add(d.Trim)
            Next
            For Each d As String In Split(cc, ";")
                If d.Trim <> "" Then m.CC.Add(d.Trim)
            Next
            For Each d As String In Split(cco, ";")
                If d.Trim <> "" Then m.Bcc.Add(d.Trim)
            Next
            m.Subject = asunto
            m.Body = texto
            m.IsBodyHtml = html
            For Each a As String In adjuntos.Items
                m.Attachments.Add(New Attachment(a))
            Next
            Dim s As New SmtpClient(My.Settings.servidor_correo, CInt(My.Settings.puerto_correo))
            If My.Settings.autenticacion_correo Then s.Credentials = New System.Net.NetworkCredential(My.Settings.usuario_correo, My.Settings.password_correo)
            s.Send(m)
            m.Dispose()
            Return True
        Catch ex As Exception
            form1.insertar_notificacion("Error enviando email a " & para & " - " & ex.Message, "0")
            Return False
        End Try
    End Function

    Private Sub btnEnviar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnviar.Click
        If para.Text = "" And cc.Text = "" And cco.Text = "" Then MsgBox("Introduzca direccion de correo") : Exit Sub
        Label8.Text = "Enviando ..."
        Me.Refresh()
        If enviar_un_email_a(para.Text, asunto.Text, mensaje.Text, cc.Text, cco.Text, chkHtmlFormat.Checked) Then
            Label8.Text = "Enviado"
        Else
            Label8.Text = "Error al enviar"
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        form1.llenarclientes_correo()
        Dim todos As String = ""
        For Each fila As DataGridViewRow In DataGrid1.Rows
            If fila.Cells("email").Value IsNot Nothing AndAlso CStr(fila.Cells("email").Value.ToString) <> "" Then todos &= fila.Cells("email").Value.ToString & ";"
        Next
        Label8.Text = "Enviando ..."
        Me.Refresh()
        If enviar_un_email_a("", asunto.Text, mensaje.Text, "", todos, chkHtmlFormat.Checked) Then Label8.Text = "Enviado" Else Label8.Text = "Error al enviar"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        form1.llenarclientes_correo()
    End Sub

    Private Function email_seleccionado() As String
        If DataGrid1.CurrentRow Is Nothing Then Return ""
        Return DataGrid1.CurrentRow.Cells("email").Value.ToString
    End Function

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        para.Text &= email_seleccionado() & ";"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        cc.Text &= email_seleccionado() & ";"
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        cco.Text &= email_seleccionado() & ";"
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim d As New OpenFileDialog
        If d.ShowDialog() = DialogResult.OK Then adjuntos.Items.Add(d.FileName)
    End Sub

    Private Sub btnEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminar.Click
        If adjuntos.SelectedIndex >= 0 Then adjuntos.Items.RemoveAt(adjuntos.SelectedIndex)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' "Definir origen": the sender shown is the one typed.
        correo_desde.Text = TextBox2.Text
        correo_de.Text = TextBox1.Text
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Settings.correo_desde = TextBox2.Text
        My.Settings.nombre_correo_desde = TextBox1.Text
        My.Settings.Save()
        correo_desde.Text = TextBox2.Text
        correo_de.Text = TextBox1.Text
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        configuracion_correo.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
