' Drives the user-registration form: calendar code and name fields, digit-only phone keys,
' card-number reformatting, date pickers, colouring of required fields, photo capture or
' selection, and printing of the registration sheet. Lookups and list filling are passed to form1,
' which receives the typed code, the chosen name or the photo path. Each calendar slot pairs a
' code box with a name combo, and the two reset each other. A code that is not exactly 4
' characters, or is "0000", puts "Seleccione Calendario" in the combo. Choosing that placeholder
' in the combo writes "0000" back into the code box. Printing draws one page at fixed positions,
' using company data from tpv and the applicant's fields from this form, then prints the annex
' file named in opciones.
Partial Public Class altausuario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every keystroke. Only a complete 4-character code other than "0000" is passed to
    ''' form1 for lookup, so partial input such as "12" leaves the combo on the placeholder until
    ''' the fourth character arrives.
    ''' </summary>
    Private Sub cod_Calendario_az7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az7.TextChanged

        If Len(cod_Calendario_az7.Text) = 4 And cod_Calendario_az7.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az7.Text
            form1.busqu_calendario_calendario_alta_usuario_az7(code_calendario)
        Else
            Calendario_az7.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' A real name is passed to form1 for lookup by its visible text. Choosing the placeholder
    ''' writes "0000" into cod_Calendario_az8, whose TextChanged handler treats that as no calendar.
    ''' An exception from the lookup is swallowed, so a failed lookup shows no message.
    ''' </summary>
    Private Sub Calendario_az8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az8.SelectedIndexChanged
        Try
            If Calendario_az8.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az8.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az8(mensaje)
            Else
                cod_Calendario_az8.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as slot az7: only a full 4-character code other than "0000" triggers the form1
    ''' lookup. Anything else, including the "0000" written by the combo handler, puts the
    ''' placeholder back in Calendario_az8.
    ''' </summary>
    Private Sub cod_Calendario_az8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az8.TextChanged
        If Len(cod_Calendario_az8.Text) = 4 And cod_Calendario_az8.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az8.Text
            form1.busqu_calendario_calendario_alta_usuario_az8(code_calendario)
        Else
            Calendario_az8.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Slot az9 follows the same rule: lookup on a complete non-"0000" code, otherwise show the
    ''' placeholder.
    ''' </summary>
    Private Sub cod_Calendario_az9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az9.TextChanged
        If Len(cod_Calendario_az9.Text) = 4 And cod_Calendario_az9.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az9.Text
            form1.busqu_calendario_calendario_alta_usuario_az9(code_calendario)
        Else
            Calendario_az9.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Picking a name looks it up in form1. Picking the placeholder clears the code to "0000".
    ''' Errors are silently ignored.
    ''' </summary>
    Private Sub Calendario_az9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az9.SelectedIndexChanged
        Try
            If Calendario_az9.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az9.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az9(mensaje)
            Else
                cod_Calendario_az9.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Slot az10 code box, with the same 4-character, non-"0000" rule as the other slots.
    ''' </summary>
    Private Sub cod_Calendario_az10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az10.TextChanged
        If Len(cod_Calendario_az10.Text) = 4 And cod_Calendario_az10.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az10.Text
            form1.busqu_calendario_calendario_alta_usuario_az10(code_calendario)
        Else
            Calendario_az10.Text = "Seleccione Calendario"
        End If
    End Sub


    ''' <summary>
    ''' Slot az10 name combo. The name is looked up through form1, or the placeholder resets the
    ''' code to "0000". Exceptions are swallowed.
    ''' </summary>
    Private Sub Calendario_az10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az10.SelectedIndexChanged
        Try
            If Calendario_az10.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az10.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az10(mensaje)
            Else
                cod_Calendario_az10.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Slot az11 code box, same rule: length 4 and not "0000" triggers the lookup.
    ''' </summary>
    Private Sub cod_Calendario_az11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az11.TextChanged
        If Len(cod_Calendario_az11.Text) = 4 And cod_Calendario_az11.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az11.Text
            form1.busqu_calendario_calendario_alta_usuario_az11(code_calendario)
        Else
            Calendario_az11.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Slot az11 name combo, same pair of outcomes and the same silent catch.
    ''' </summary>
    Private Sub Calendario_az11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az11.SelectedIndexChanged
        Try
            If Calendario_az11.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az11.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az11(mensaje)
            Else
                cod_Calendario_az11.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Slot az12 code box. The code is passed on only when complete and not "0000".
    ''' </summary>
    Private Sub cod_Calendario_az12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az12.TextChanged

        If Len(cod_Calendario_az12.Text) = 4 And cod_Calendario_az12.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az12.Text
            form1.busqu_calendario_calendario_alta_usuario_az12(code_calendario)
        Else
            Calendario_az12.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Slot az12 name combo. Choosing the placeholder writes "0000", which the code handler turns
    ''' back into the placeholder.
    ''' </summary>
    Private Sub Calendario_az12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az12.SelectedIndexChanged
        Try
            If Calendario_az12.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az12.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az12(mensaje)
            Else
                cod_Calendario_az12.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Slot az13 code box, same rule as the other slots.
    ''' </summary>
    Private Sub cod_Calendario_az13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az13.TextChanged

        If Len(cod_Calendario_az13.Text) = 4 And cod_Calendario_az13.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az13.Text
            form1.busqu_calendario_calendario_alta_usuario_az13(code_calendario)
        Else
            Calendario_az13.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Slot az13 name combo. Lookup by name, or reset to "0000". Lookup failures are not reported.
    ''' </summary>
    Private Sub Calendario_az13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az13.SelectedIndexChanged
        Try
            If Calendario_az13.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az13.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az13(mensaje)
            Else
                cod_Calendario_az13.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Slot az14 code box, same rule.
    ''' </summary>
    Private Sub cod_Calendario_az14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az14.TextChanged
        If Len(cod_Calendario_az14.Text) = 4 And cod_Calendario_az14.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az14.Text
            form1.busqu_calendario_calendario_alta_usuario_az14(code_calendario)
        Else
            Calendario_az14.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Slot az14 name combo, same behaviour.
    ''' </summary>
    Private Sub Calendario_az14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az14.SelectedIndexChanged
        Try
            If Calendario_az14.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az14.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az14(mensaje)
            Else
                cod_Calendario_az14.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Slot az15 code box, same rule.
    ''' </summary>
    Private Sub cod_Calendario_az15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az15.TextChanged
        If Len(cod_Calendario_az15.Text) = 4 And cod_Calendario_az15.Text <> "0000" Then
            Dim code_calendario As String = cod_Calendario_az15.Text
            form1.busqu_calendario_calendario_alta_usuario_az15(code_calendario)
        Else
            Calendario_az15.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Slot az15 name combo, same behaviour and silent catch.
    ''' </summary>
    Private Sub Calendario_az15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az15.SelectedIndexChanged
        Try
            If Calendario_az15.Text <> "Seleccione Calendario" Then
                Dim mensaje As String = ""
                mensaje = Calendario_az15.Text
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az15(mensaje)
            Else
                cod_Calendario_az15.Text = "0000"
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The key's character code is passed to listusu.SoloNumeros. A return of 0 marks the key as
    ''' rejected, and setting Handled stops the TextBox from inserting it.
    ''' </summary>
    Private Sub phn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles phn.KeyPress
        Dim ch As Short = CShort(Asc(e.KeyChar))
        ch = listusu.SoloNumeros(ch)
        If (ch = 0) Then
            e.Handled = True
        End If
    End Sub
    Private Sub phn_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles phn.TextChanged

    End Sub
    ''' <summary>
    ''' The same key filter as phn, applied to phe.
    ''' </summary>
    Private Sub phe_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles phe.KeyPress
        Dim ch As Short = CShort(Asc(e.KeyChar))
        ch = listusu.SoloNumeros(ch)
        If (ch = 0) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Ntarjeta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ntarjeta.TextChanged

    End Sub

    ''' <summary>
    ''' Shows calendar MC1. Picking a date writes fecha_hasta, and losing focus hides it again.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        MC1.Visible = True
    End Sub

    ''' <summary>
    ''' Shows calendar MC2, which writes faltaalta and hides itself on losing focus.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        MC2.Visible = True
    End Sub

    ''' <summary>
    ''' Checking shows GroupBox2 and enables Button2. Unchecking only hides the group, so Button2
    ''' stays enabled once it has been enabled.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            GroupBox2.Visible = True
            Button2.Enabled = True
        Else
            GroupBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reformats the card number typed in Ntarjeta. An 11-character entry skips conversion and then
    ''' loses its first character, so "12345678901" becomes "2345678901". Any other entry is read as
    ''' a decimal number and turned into hex by Hex: "0012345678" becomes "BC614E". Text that Hex
    ''' cannot convert, such as an empty box, ends the handler with the box unchanged.
    ''' </summary>
    Private Sub Button7_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim bits As Integer
        Dim resultado As String
        Dim result As String = Ntarjeta.Text

        If Len(Mid(result, 2)) = 10 Then
            ' No hacer nada
        Else
            Try
                result = Hex(result)
            Catch ex As Exception
                Exit Sub
            End Try
        End If
        bits = Len(result)
        resultado = result

        bits = Len(resultado)
        ' This also shortens a hex result that happens to be 11 characters long, by dropping its
        ' first character.
        If Len(resultado) = 11 Then
            resultado = Mid(resultado, 2, bits - 1)
        End If
        Ntarjeta.Text = resultado
    End Sub

    ''' <summary>
    ''' Same reformatting as Button7, applied to ntarjeta2.
    ''' </summary>
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim bits As Integer
        Dim resultado As String
        Dim result As String = ntarjeta2.Text

        If Len(Mid(result, 2)) = 10 Then
            ' No hacer nada
        Else
            Try
                result = Hex(result)
            Catch ex As Exception
                Exit Sub
            End Try
        End If
        bits = Len(result)
        resultado = result

        bits = Len(resultado)
        If Len(resultado) = 11 Then
            resultado = Mid(resultado, 2, bits - 1)
        End If
        ntarjeta2.Text = resultado
    End Sub


    ''' <summary>
    ''' e.Start is the first day of the picked range. The yyyy-MM-dd pattern keeps the text in that
    ''' fixed order whatever the machine's regional settings.
    ''' </summary>
    Private Sub MC2_DateChanged_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged
        faltaalta.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' Hiding the calendar when focus leaves lets a click anywhere else dismiss it.
    ''' </summary>
    Private Sub MC2_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC2.LostFocus
        MC2.Visible = False
    End Sub

    ''' <summary>
    ''' Same as MC2, but for the fecha_hasta field.
    ''' </summary>
    Private Sub MC1_DateChanged_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        fecha_hasta.Text = e.Start.ToString("yyyy-MM-dd")
    End Sub

    Private Sub MC1_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    ''' <summary>
    ''' Index 0 counts as no department chosen and is coloured as missing. Any other index also
    ''' calls form1.llenarseccionesalta2, on every change of department.
    ''' </summary>
    Private Sub departamentoALTA_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles departamentoALTA.SelectedIndexChanged
        If departamentoALTA.SelectedIndex = 0 Then
            departamentoALTA.BackColor = Color.LightCoral
        Else
            departamentoALTA.BackColor = Color.White
            form1.llenarseccionesalta2()
        End If

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        form1.tarj_kerd()
    End Sub

    ''' <summary>
    ''' Replaces every typed character with Chr(0).
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Prints at once, with no print dialog, to the printer set in a new PrintDocument's default
    ''' settings.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        imprimir() 'IMPRIMIR HOJA DE ALTA
    End Sub

    ''' <summary>
    ''' Prints the registration sheet, then the conditions document whose path is in
    ''' opciones.ruta_anexo, when one is set and the file is there.
    ''' </summary>
    Public Sub imprimir()

        ' Print runs the PrintPage handler added here before it returns, so the sheet is sent
        ' before the annex is considered.
        Dim prt As New Drawing.Printing.PrintDocument()
        AddHandler prt.PrintPage, AddressOf prt_PrintPage_alta
        prt.Print()
        ' With an empty path or a path to a file that is not there, only the sheet is printed.
        If opciones.ruta_anexo.Text = "" OrElse Not IO.File.Exists(opciones.ruta_anexo.Text) Then Exit Sub
        Dim p As New Process
        ' The "print" verb asks the shell to print the file with the application registered for
        ' its type, so any document type with such a registration can serve as the annex.
        p.StartInfo.Verb = "print"
        p.StartInfo.CreateNoWindow = True
        p.StartInfo.FileName = opciones.ruta_anexo.Text
        ' Start returns False when the shell hands the file to an application already running:
        ' then there is no process to wait for.
        If p.Start() Then
            ' Waits at most 10 seconds (10000 ms) for that application to finish. After that it
            ' asks the application's main window to close.
            p.WaitForExit(10000)
            p.CloseMainWindow()
        End If
        ' Close frees this Process object's handle; it does not stop the application.
        p.Close()
        p = Nothing


    End Sub

    ''' <summary>
    ''' Lays out the registration sheet as one page. Text comes from tpv for the company, form1 for
    ''' the version, and this form for the applicant.
    ''' </summary>
    Private Sub prt_PrintPage_alta(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim font As System.Drawing.Font
        Dim font_bold As System.Drawing.Font
        Dim yPos As Single = e.MarginBounds.Top
        Dim xPos As Single = e.MarginBounds.Left
        Dim LineHeight As Single
        Dim yLinea As Integer
        Dim font_texto As New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        Dim font_titulo As New System.Drawing.Font("Arial", 26, FontStyle.Bold)
        Dim font_logo As New System.Drawing.Font("Arial", 6, FontStyle.Regular)

        'añadir imagen
        Dim image_width As Integer
        Dim image_height As Integer
        Dim image_x As Integer
        Dim image_y As Integer

        Dim margen_izq_Imagen As Integer

        Try
            ' The logo is printed only when tpv.impri_image holds "1". If PictureBox3 has no
            ' image, reading Width throws, the catch runs, and the page prints without a logo.
            If tpv.impri_image.Text = "1" Then
                image_width = tpv.PictureBox3.Image.Width
                image_height = tpv.PictureBox3.Image.Height

                If tpv.impri_image_200.Text <> "1" Then
                    ' Centres the logo in a 270-unit band by its drawn width, whatever the source
                    ' size: 100x100 gives a left margin of 85, 200x100 (impri_image_200 "1") 35.
                    margen_izq_Imagen = CInt((270 - 100) / 2)
                    ' Drawing into a 100x100 box scales the image to that size whatever its own
                    ' dimensions. The other branch uses a 200x100 box.
                    e.Graphics.DrawImage(tpv.PictureBox3.Image, margen_izq_Imagen, 10, 100, 100)
                Else
                    margen_izq_Imagen = CInt((270 - 200) / 2)
                    e.Graphics.DrawImage(tpv.PictureBox3.Image, margen_izq_Imagen, 10, 200, 100)
                End If
                yLinea = image_height + 20
            Else
                yLinea = 100
            End If
        Catch ex As Exception
            yLinea = 100
        End Try


        ' From here, every text position is a fixed offset from 10, not from the margins or the
        ' logo height. The title goes at (310, 10), company lines at y 225, 240, 255 and 270, the
        ' declaration at 320, the address at 335, the signature prompt at 480, the signer's name
        ' at 495 and the footer at 1100.
        yLinea = 10
        font = font_texto
        LineHeight = font.GetHeight(e.Graphics)
        font_bold = New System.Drawing.Font("Arial", 14, FontStyle.Bold)
        Dim font_logo2 As New System.Drawing.Font("Arial", 5, FontStyle.Regular)

        e.Graphics.DrawString("Hoja de alta de Usuario", font_bold, Brushes.Black, 310, yLinea)
        yPos = yPos + font_bold.GetHeight(e.Graphics)
        yLinea = yLinea + 215
        yPos = yPos + LineHeight
        e.Graphics.DrawString(tpv.nempresa.Text, font, Brushes.Black, 10, yLinea)
        yLinea = yLinea + 15
        yPos = yPos + LineHeight
        e.Graphics.DrawString("NIF: " & tpv.nif.Text, font, Brushes.Black, 10, yLinea)
        yLinea = yLinea + 15
        yPos = yPos + LineHeight
        e.Graphics.DrawString(tpv.direccion.Text, font, Brushes.Black, 10, yLinea)
        yLinea = yLinea + 15
        yPos = yPos + LineHeight
        e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, font, Brushes.Black, 10, yLinea)


        yLinea = yLinea + 25
        yPos = yPos + LineHeight
        yLinea = yLinea + 25
        yPos = yPos + LineHeight

        ' Now.ToString follows the machine's regional date format. Fields are joined as typed, so
        ' an empty DNI prints "con DNI .".
        e.Graphics.DrawString("En la fecha " & Now.ToString & " se realiza el alta como de nuevo usuario a " & nombrealta.Text & " " & apellidosalta.Text & " con DNI " & dni.Text & ".", font, Brushes.Black, 10, yLinea)

        yLinea = yLinea + 15
        yPos = yPos + LineHeight
        e.Graphics.DrawString("Con domicilio en  " & direccion.Text & " " & poblacion.Text & ".", font, Brushes.Black, 10, yLinea)

        yLinea = yLinea + 145
        yPos = yPos + LineHeight
        e.Graphics.DrawString("Aceptando la condiciones anexas, Firma:", font, Brushes.Black, 10, yLinea)
        yLinea = yLinea + 15
        yPos = yPos + LineHeight
        e.Graphics.DrawString(nombrealta.Text & " " & apellidosalta.Text, font, Brushes.Black, 10, yLinea)
        yLinea = yLinea + 605
        ' The footer adds form1.ver's text in a 5-point font.
        e.Graphics.DrawString("GarriNo PRO 2  v." & form1.ver.Text, font_logo2, Brushes.Black, 10, yLinea)
        yLinea = yLinea + 10
        ' The sheet is always a single page.
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' The capture dialog is modal. After it closes, the captured file's path is read from
    ''' Captura_WebCam.Label2.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        Captura_WebCam.ShowDialog()
        Try
            PictureBox2.Load(Captura_WebCam.Label2.Text)
            PictureBox2.Width = 100
            PictureBox2.Height = 100

            imagenred.Image = form1.resizeImage_100(Captura_WebCam.Label2.Text)
            Label21.Text = Captura_WebCam.Label2.Text

            Dim bits As Integer = 0
            bits = Len(Label21.Text)
            ' The thumbnail path is built by inserting "mini" before the last four characters.
            ' "C:\f\a.jpg" (10 characters) gives "C:\f\a" plus "mini" plus ".jpg", which is
            ' "C:\f\amini.jpg". A path shorter than four characters makes Mid throw, which lands
            ' in the catch.
            nom2.Text = Mid(Label21.Text, 1, bits - 4) & "mini" & Mid(Label21.Text, bits - 3, bits)
            ' The resized copy is written beside the original, and PictureBox2 is reloaded from
            ' it, so the preview shows the saved thumbnail rather than the full image.
            imagenred.Image.Save(nom2.Text)
            PictureBox2.Load(nom2.Text)
        Catch ex As Exception
            MsgBox("No se cargo la imagen")
            form1.insertar_notificacion("Alta Usuario - No se cargo la imagen", "0")
        End Try


        ' Label21 is set to the full-size capture path whether or not the thumbnail steps
        ' succeeded.
        Label21.Text = Captura_WebCam.Label2.Text

    End Sub

    ''' <summary>
    ''' An empty name turns the box LightCoral to mark it as required; any text turns it white
    ''' again.
    ''' </summary>
    Private Sub nombrealta_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nombrealta.TextChanged
        If nombrealta.Text = "" Then
            nombrealta.BackColor = Color.LightCoral
        Else
            nombrealta.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Surnames use the same required-field colouring.
    ''' </summary>
    Private Sub apellidosalta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles apellidosalta.TextChanged
        If apellidosalta.Text = "" Then
            apellidosalta.BackColor = Color.LightCoral
        Else
            apellidosalta.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' The end-date field uses the same empty-means-missing colouring.
    ''' </summary>
    Private Sub fecha_hasta_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fecha_hasta.Text = "" Then
            fecha_hasta.BackColor = Color.LightCoral
        Else
            fecha_hasta.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Index 0 counts as no section chosen.
    ''' </summary>
    Private Sub seccionalta_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seccionalta.SelectedIndexChanged
        If seccionalta.SelectedIndex = 0 Then
            seccionalta.BackColor = Color.LightCoral
        Else
            seccionalta.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Index 0 counts as no schedule chosen and is coloured as missing.
    ''' </summary>
    Private Sub horarioALTA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles horarioALTA.SelectedIndexChanged
        If horarioALTA.SelectedIndex = 0 Then
            horarioALTA.BackColor = Color.LightCoral
        Else
            horarioALTA.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the file dialog returns before anything changes, so the previous photo, Label21
    ''' and nom2 stay as they were.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The filter alternates description and pattern, so the first pair (Jpg) is the one
        ' offered by default.
        OpenFileDialog1.Filter = "Archivos Jpg|*.jpg|Archivos Bmp|*.bmp|Archivos Gif|*.gif"
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If

        Try
            PictureBox2.Load(OpenFileDialog1.FileName)
            PictureBox2.Width = 100
            PictureBox2.Height = 100

            ' The thumbnail is made and saved the same way as for a webcam capture, with the same
            ' "mini" naming and the same catch.
            imagenred.Image = form1.resizeImage_100(OpenFileDialog1.FileName)
            Label21.Text = OpenFileDialog1.FileName

            Dim bits As Integer = 0
            bits = Len(Label21.Text)
            nom2.Text = Mid(Label21.Text, 1, bits - 4) & "mini" & Mid(Label21.Text, bits - 3, bits)

            imagenred.Image.Save(nom2.Text)
            PictureBox2.Load(nom2.Text)
        Catch ex As Exception
            MsgBox("No se cargo la imagen")
            form1.insertar_notificacion("Alta Usuario - No se cargo la imagen", "0")
        End Try


        ' Label21 ends up holding the full-size file chosen, even when building the thumbnail
        ' failed.
        Label21.Text = OpenFileDialog1.FileName
    End Sub

End Class
