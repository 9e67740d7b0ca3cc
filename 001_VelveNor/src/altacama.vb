' A Windows Forms screen for registering a staff user. It takes a chosen image, saves a resized
' copy next to it and validates the username and the two password fields. It then passes the
' record to form1.Guardar_camarero and logs a notification. Each text field is filled by clicking
' its picture button, which calls entrdat.entdatos. After a successful save, every field is
' cleared and ncod is refilled from form1.ultcam, and ncod's change handler copies the value into
' ntarjeta.
Imports MySql.Data.MySqlClient
Imports NITGEN.SDK.NBioBSP
Public Class altacama

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif|Archivos de íconos|*.ico"
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If
        ' Holds the length of the chosen path, used to split it into its body and its last four
        ' characters.
        Dim largo As Integer
        Try
            ' Shows the original image first; it is replaced at the end of the Try by the resized
            ' copy.
            PictureBox1.Load(OpenFileDialog1.FileName)
            PictureBox1.Width = 45
            PictureBox1.Height = 45
            imagenred.Image = form1.resizeImage(OpenFileDialog1.FileName)
            Label1.Text = OpenFileDialog1.FileName
            largo = Len(Label1.Text)
            ' Inserts "mini" before the last four characters, which assumes a dot plus a
            ' three-letter extension, as every filter entry has. For "c:\img\a.jpg" (length 12),
            ' Mid(1, 8) gives "c:\img\a" and Mid(9, 12) gives ".jpg", so the result is
            ' "c:\img\amini.jpg".
            nom2.Text = Mid(Label1.Text, 1, largo - 4) & "mini" & Mid(Label1.Text, largo - 3, largo)
            imagenred.Image.Save(nom2.Text)
            PictureBox1.Load(nom2.Text)

        Catch ex As Exception
            ' Any failure while loading, resizing or saving ends up here and is reported three
            ' ways: the error log, a message box and a notification.
            form1.gestion_de_error(ex.ToString())
            MsgBox("No se cargo la imagen")
            form1.insertar_notificacion("Alta Vendedor - No se cargo la imagen " & ex.ToString(), "0")
        End Try

        ' Set again outside the Try so the label shows the chosen path even when the Try failed
        ' before reaching its own assignment.
        Label1.Text = OpenFileDialog1.FileName

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If usuario.Text = "" Then
            MsgBox("Por favor introduzca el nombre de usuario")
            form1.insertar_notificacion("Alta Vendedor - Por favor introduzca el nombre de usuario", "0")
            Return
        End If
        Dim nfile As String
        Dim resreset As String

        ' With no image chosen, a bare default file name is passed on, while a chosen image is
        ' passed as its full path.
        If OpenFileDialog1.FileName = "" Then
            Label1.Text = "c:\logomini.jpg"
            nfile = "logomini.jpg"
        Else
            nfile = OpenFileDialog1.FileName
        End If
        If pw1.Text = "" Then

            ' 291 combines Yes/No/Cancel buttons, a question icon and No as the default button.
            ' Only a Yes answer, which returns 6, saves the user.
            resreset = MsgBox("¿Seguro que desea dejar en blanco el password de ese usuario ?", 291, "Confirmacion")
            If resreset = 6 Then
                ' Val turns a non-numeric code into 0 rather than failing.
                form1.Guardar_camarero(Val(ncod.Text), nfile)
                form1.insertar_notificacion("Nuevo Staff user creado: " & usuario.Text, "0")
                ' Clearing ncod fires ncod_TextChanged, which also clears ntarjeta; the ultcam
                ' assignment below then fills both again.
                ncod.Text = ""
                nombrealta.Text = ""
                apellidosalta.Text = ""
                emailalta.Text = ""
                ' The phone field is reset to "---" rather than to empty.
                telefonoalta.Text = "---"
                pw1.Text = ""
                ntarjeta.Text = ""
                usuario.Text = ""
                pw2.Text = ""
                PictureBox1.Image = Nothing
                ncod.Text = form1.ultcam()
            Else
                Return
            End If

        ElseIf Not pw1.Text = pw2.Text Then
            MsgBox("Los passwords no coinciden")
            form1.insertar_notificacion("Alta Vendedor - Los passwords no coinciden", "0")
            Return
        Else

            ' Same save and reset as the confirmed blank-password branch.
            form1.Guardar_camarero(Val(ncod.Text), nfile)
            form1.insertar_notificacion("Nuevo Staff user creado: " & usuario.Text, "0")

            ncod.Text = ""
            nombrealta.Text = ""
            apellidosalta.Text = ""
            emailalta.Text = ""
            usuario.Text = ""
            telefonoalta.Text = "---"
            pw1.Text = ""
            ntarjeta.Text = ""
            pw2.Text = ""
            PictureBox1.Image = Nothing
            ncod.Text = form1.ultcam()
        End If

    End Sub

    Private Sub ntarjeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntarjeta.Click

    End Sub

    Private Sub ntarjeta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ntarjeta.TextChanged

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        entrdat.entdatos(nombrealta, Me, 0)
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        entrdat.entdatos(apellidosalta, Me, 0)
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        entrdat.entdatos(telefonoalta, Me, 0)
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        entrdat.entdatos(emailalta, Me, 0)
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        entrdat.entdatos(usuario, Me, 0)
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        ' The mask is set just for this call and then removed, so other fields edited through the
        ' same input box are not shown as asterisks.
        entrdat.TextBox1.PasswordChar = "*"
        entrdat.entdatos(pw1, Me, 0)
        entrdat.TextBox1.PasswordChar = Nothing
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        entrdat.TextBox1.PasswordChar = "*"
        entrdat.entdatos(pw2, Me, 0)
        entrdat.TextBox1.PasswordChar = Nothing
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        entrdat.entdatos(ntarjeta, Me, 0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Refreshes the vendor grid and hides the form instead of closing it, so the form instance
        ' and its field values stay alive.
        form1.showgridbus_vend("", "1")
        Me.Hide()
    End Sub

    Private Sub altacama_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Private Sub ncod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ncod.TextChanged
        ' Code "1" ticks CheckBox3; other codes leave the box as it was.
        If ncod.Text = "1" Then
            CheckBox3.Checked = True
        End If
        ' Keeps the card number equal to the staff code whenever the code changes.
        ntarjeta.Text = ncod.Text
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub nom2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nom2.Click

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox(v_u.CheckState)
    End Sub

    ''' <summary>
    ''' Required fields turn light coral while empty and white once they have text. The same rule is
    ''' repeated for the surname, username and both password fields.
    ''' </summary>
    Private Sub nombrealta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nombrealta.TextChanged
        If Me.nombrealta.Text = "" Then
            Me.nombrealta.BackColor = Color.LightCoral
        Else
            Me.nombrealta.BackColor = Color.White
        End If
    End Sub
    Private Sub apellidosalta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apellidosalta.TextChanged
        If Me.apellidosalta.Text = "" Then
            Me.apellidosalta.BackColor = Color.LightCoral
        Else
            Me.apellidosalta.BackColor = Color.White
        End If
    End Sub
    Private Sub usuario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles usuario.TextChanged
        If Me.usuario.Text = "" Then
            Me.usuario.BackColor = Color.LightCoral
        Else
            Me.usuario.BackColor = Color.White
        End If
    End Sub
    Private Sub pw1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pw1.TextChanged
        If Me.pw1.Text = "" Then
            Me.pw1.BackColor = Color.LightCoral
        Else
            Me.pw1.BackColor = Color.White
        End If
    End Sub
    Private Sub pw2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pw2.TextChanged
        If Me.pw2.Text = "" Then
            Me.pw2.BackColor = Color.LightCoral
        Else
            Me.pw2.BackColor = Color.White
        End If
    End Sub

End Class
