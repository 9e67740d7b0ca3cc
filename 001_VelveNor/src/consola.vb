''' <summary>
''' Provides a small command console. Pressing Enter in the command box, or Button1, echoes the
''' typed command with a timestamp into the log box. The console answers "ayuda", "numero serie" and
''' "numero maquina" from My.Settings and reports any other text as unknown.
''' </summary>
Public Class consola

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        introducir_comando()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    Private Sub comando_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles comando.KeyPress
        ' Enter (character 13) is marked handled so it is not passed on to the text box, and the
        ' command runs instead.
        If e.KeyChar = Convert.ToChar(13) Then
            e.Handled = True
            introducir_comando()
        End If
    End Sub

    Private Sub introducir_comando()
        TextBox2.Text = TextBox2.Text + vbNewLine + Now.ToString + " <- " + comando.Text
        ' Matching is exact and case-sensitive on the whole text, so extra spaces or capitals fall
        ' into the unknown-command branch.
        Select Case comando.Text
            Case "ayuda"
                TextBox2.Text = TextBox2.Text + vbNewLine + Now.ToString + " -> Listado de Comandos"
                TextBox2.Text = TextBox2.Text + vbNewLine + " - numero serie = Obtener el numero de serie "
                TextBox2.Text = TextBox2.Text + vbNewLine + " - numero maquina = Obtener el numero de maquina "
            Case "numero serie"
                TextBox2.Text = TextBox2.Text + vbNewLine + Now.ToString + " -> El numero de serie es: " + My.Settings.n_serie
            Case "numero maquina"
                TextBox2.Text = TextBox2.Text + vbNewLine + Now.ToString + " -> El numero de maquina es: " + My.Settings.maquina
            Case Else
                TextBox2.Text = TextBox2.Text + vbNewLine + Now.ToString + " -> Comando desconocido. Escriba 'ayuda' para instrucciones"
        End Select
        ' The box is cleared after every command, answered or not.
        comando.Text = ""
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Every key typed into the log is replaced with character 0, so keyboard input cannot
        ' change the log's text.
        e.KeyChar = ChrW(0)
    End Sub
End Class
