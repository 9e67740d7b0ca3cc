''' <summary>
''' Backup and restore of the whole database with the MySQL client tools (mysqldump / mysql) using
''' form1's connection data. TextBox1 is the .sql file; TextBox2 the fingerprint folder, copied
''' next to it when given.
''' </summary>
Public Class copia
    Private Function argumentos() As String
        Return "--host=" & form1.server.Text & " --port=" & form1.port_bd.Text & " --user=" & form1.usu_bd.Text & " --password=" & form1.password.Text & " "
    End Function

    Private Function bd() As String
        If My.Settings.n_bd = "" Then Return "BS_PRO2" Else Return My.Settings.n_bd
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Introduzca ruta de la copia de seguridad") : Exit Sub
        Try
            Dim p As New Process
            p.StartInfo.FileName = "mysqldump"
            p.StartInfo.Arguments = argumentos() & "--opt " & bd()
            p.StartInfo.UseShellExecute = False
            p.StartInfo.RedirectStandardOutput = True
            p.Start()
            Dim salida As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            IO.File.WriteAllText(TextBox1.Text, salida)
            If TextBox2.Text <> "" Then My.Computer.FileSystem.CopyDirectory(TextBox2.Text, IO.Path.Combine(IO.Path.GetDirectoryName(TextBox1.Text), "huellas"), True)
            form1.insertar_notificacion("Copia de seguridad creada: " & TextBox1.Text, "0")
            MsgBox("Copia de seguridad creada")
        Catch ex As Exception
            form1.insertar_notificacion("Copia de seguridad - " & ex.Message, "0")
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not IO.File.Exists(TextBox1.Text) Then MsgBox("No existe el archivo de copia de seguridad") : Exit Sub
        If MsgBox("¿Restaurar la copia de seguridad? Se reemplazarán los datos actuales.", vbYesNo + vbCritical) <> vbYes Then Exit Sub
        Try
            Dim p As New Process
            p.StartInfo.FileName = "mysql"
            p.StartInfo.Arguments = argumentos() & bd()
            p.StartInfo.UseShellExecute = False
            p.StartInfo.RedirectStandardInput = True
            p.Start()
            p.StandardInput.Write(IO.File.ReadAllText(TextBox1.Text))
            p.StandardInput.Close()
            p.WaitForExit()
            form1.insertar_notificacion("Copia de seguridad restaurada: " & TextBox1.Text, "0")
            MsgBox("Copia de seguridad restaurada")
        Catch ex As Exception
            form1.insertar_notificacion("Restaurar copia - " & ex.Message, "0")
            MsgBox("Error: " & ex.Message)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim d As New SaveFileDialog
        d.Filter = "SQL (*.sql)|*.sql"
        d.OverwritePrompt = False
        If d.ShowDialog() = DialogResult.OK Then TextBox1.Text = d.FileName
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim d As New FolderBrowserDialog
        If d.ShowDialog() = DialogResult.OK Then TextBox2.Text = d.SelectedPath
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
