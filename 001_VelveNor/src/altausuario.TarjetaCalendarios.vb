' Draws a single-page card from the form's text fields, a photo, a background image and a bar
' pattern, placing each item at the position and font read from My.Settings and drawing it only
' when its visibility setting is true. Two helpers rewrite a card-number text box by turning the
' digits after its first character into hexadecimal. The other handlers keep each calendar combo
' box in step with its code text box. Picking a name asks form1 to look it up, while picking the
' placeholder writes the code "0000". A four-character code other than "0000" asks form1 to look
' it up by code, and any other code puts the placeholder back in the combo box.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports DxVBLib
Imports System.Web.Mail
Imports System.Net.WebRequestMethods
Imports System.Net.Mail


Partial Public Class altausuario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one PrintPage event. Most drawing steps sit in their own Try block, so a bad font
    ''' setting, a missing image or a failing control drops only that item from the card while the
    ''' rest still prints.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim X1 As Single
        Dim Y1 As Single
        Dim H As Single
        Y1 = e.MarginBounds.Top
        X1 = e.MarginBounds.Left
        ' These start as Nothing. If building one of them fails below, it stays Nothing, the later
        ' DrawString that uses it throws inside its own Try, and that field is left off the card.
        Dim fuent_nom, fuent_apell, fuent_id_cli, fuent_n_soc, fuent_f_alta, fuent_email, fuent_tele, fuent_t_cli, fuent_empre, fuent_esta As Font

        Try
            ' Each font takes its family name from a t_fuen_* setting and its size from the
            ' matching tama_fuen_* setting; the nine blocks below follow the same pairing.
            fuent_nom = New Font(My.Settings.t_fuen_nom, My.Settings.tama_fuen_nom)

        Catch ex As Exception


        End Try
        Try
            fuent_apell = New Font(My.Settings.t_fuen_apell, My.Settings.tama_fuen_apell)
        Catch ex As Exception

        End Try
        Try
            fuent_id_cli = New Font(My.Settings.t_fuen_id_cli, My.Settings.tama_fuen_id_cli)
        Catch ex As Exception


        End Try
        Try
            fuent_n_soc = New Font(My.Settings.t_fuen_n_soc, My.Settings.tama_fuen_n_soc)
        Catch ex As Exception


        End Try
        Try
            fuent_f_alta = New Font(My.Settings.t_fuen_f_alta, My.Settings.tama_fuen_f_alta)
        Catch ex As Exception


        End Try
        Try
            fuent_email = New Font(My.Settings.t_fuen_email, My.Settings.tama_fuen_email)
        Catch ex As Exception


        End Try
        Try
            fuent_tele = New Font(My.Settings.t_fuen_tele, My.Settings.tama_fuen_tele)
        Catch ex As Exception

        End Try
        Try
            fuent_t_cli = New Font(My.Settings.t_fuen_t_cli, My.Settings.tama_fuen_t_cli)
        Catch ex As Exception

        End Try
        Try
            fuent_empre = New Font(My.Settings.t_fuen_empre, My.Settings.tama_fuen_empre)
        Catch ex As Exception

        End Try
        Try
            fuent_esta = New Font(My.Settings.t_fuen_esta, My.Settings.tama_fuen_esta)
        Catch ex As Exception

        End Try


        Try


            ' A setting of "---" means no background. Any other value draws form1's PictureBox4
            ' image at the page origin, not at the margin, scaled to 332 by 212. It is drawn first
            ' so that everything drawn later sits on top of it.
            If My.Settings.nombre_fondo <> "---" Then
                Dim Punto As New Point(0, 0)


                e.Graphics.DrawImage(form1.PictureBox4.Image, Punto.X, Punto.Y, 332, 212)


            Else

            End If

        Catch ex As Exception

        End Try


        Try
            ' Int drops any fraction from the stored photo position. The photo is then scaled to
            ' 100 by 100, whatever its own size.
            Dim Punto As New Point(Int(My.Settings.foto_x), Int(My.Settings.foto_y))
            If My.Settings.visi_foto = True Then
                e.Graphics.DrawImage(PictureBox2.Image, Punto.X, Punto.Y, 100, 100)

            Else
            End If

        Catch ex As Exception

        End Try

        Try


            If My.Settings.visi_nom = True Then
                ' Each field is drawn in black at its own x and y settings, so the card layout can
                ' be changed through settings alone, and two fields with close coordinates will
                ' overlap.
                e.Graphics.DrawString(nombrealta.Text, fuent_nom, Brushes.Black, My.Settings.nom_x, My.Settings.nom_y)
                Y1 = Y1 + fuent_nom.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try
        Try


            If My.Settings.visi_apell = True Then
                ' The surname uses its own font and position settings, so it can be placed apart
                ' from the name rather than after it.
                e.Graphics.DrawString(apellidosalta.Text, fuent_apell, Brushes.Black, My.Settings.apell_x, My.Settings.apell_y)
                Y1 = Y1 + fuent_apell.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try
        Try


            If My.Settings.visi_id_cli = True Then
                ' Prints the contents of the codalta text box, with its own visibility, font and
                ' position settings.
                e.Graphics.DrawString(codalta.Text, fuent_id_cli, Brushes.Black, My.Settings.id_cli_x, My.Settings.id_cli_y)
                Y1 = Y1 + fuent_id_cli.GetHeight(e.Graphics)
                Y1 = Y1 + H

            End If
        Catch ex As Exception

        End Try
        Try
            'Desactivo DNI

        Catch ex As Exception

        End Try
        Try


            If My.Settings.visi_n_soc = True Then
                ' The n_soc font chosen here is also used for the caption under the bars further
                ' down.
                e.Graphics.DrawString(n_socio.Text, fuent_n_soc, Brushes.Black, My.Settings.n_soc_x, My.Settings.n_soc_y)
                Y1 = Y1 + fuent_n_soc.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try
        Try
            If My.Settings.visi_f_alta = True Then
                ' The date field is printed as the text box holds it; no date formatting is
                ' applied here.
                e.Graphics.DrawString(faltaalta.Text, fuent_f_alta, Brushes.Black, My.Settings.f_alta_x, My.Settings.f_alta_y)
                Y1 = Y1 + fuent_f_alta.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try



        Try
            If My.Settings.visi_email = True Then
                ' The email text is drawn on one line from its start point, with nothing in this
                ' method wrapping or clipping it.
                e.Graphics.DrawString(emailalta.Text, fuent_email, Brushes.Black, My.Settings.email_x, My.Settings.email_y)
                Y1 = Y1 + fuent_email.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try

        Try
            If My.Settings.visi_tele = True Then
                ' The phone field follows the same show, draw and advance steps as the fields
                ' above.
                e.Graphics.DrawString(telefonoalta.Text, fuent_tele, Brushes.Black, My.Settings.tele_x, My.Settings.tele_y)
                Y1 = Y1 + fuent_tele.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If

        Catch ex As Exception

        End Try
        ' The t_cli and empre fields share this Try, so an error while drawing the first one also
        ' skips the second.
        Try
            If My.Settings.visi_t_cli = True Then
                e.Graphics.DrawString(Tcli.Text, fuent_t_cli, Brushes.Black, My.Settings.t_cli_x, My.Settings.t_cli_y)
                Y1 = Y1 + fuent_t_cli.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
            If My.Settings.visi_empre = True Then
                ' The company text is read from the nempresa control on the tpv form, not from
                ' this form.
                e.Graphics.DrawString(tpv.nempresa.Text, fuent_empre, Brushes.Black, My.Settings.empre_x, My.Settings.empre_y)
                Y1 = Y1 + fuent_empre.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try

        Try
            If My.Settings.visi_esta = True Then
                ' The location name is read from form1's nombrelocal control.
                e.Graphics.DrawString(form1.nombrelocal.Text, fuent_esta, Brushes.Black, My.Settings.esta_x, My.Settings.esta_y)
                Y1 = Y1 + fuent_esta.GetHeight(e.Graphics)
                Y1 = Y1 + H
            End If
        Catch ex As Exception

        End Try

        ' The bar block is drawn only when visi_c_b_ns is true. The bars start at c_b_ns_x and
        ' c_b_ns_y, and the card number from Ntarjeta is printed beneath them.
        If My.Settings.visi_c_b_ns = True Then
            'barra
            Dim codigoDeBarras128 As BarCode128
            codigoDeBarras128 = New BarCode128
            ' The bar pattern drawn below comes from etiquetas.patron_barras, not from this call's return
            ' value.
            codigoDeBarras128.GenerarBarrasImpresora(Ntarjeta.Text, Nothing, -1, 2, 10, 250, False, "System", 4)


            Dim Alto As Integer
            Alto = 32
            Dim Step1 As Object 'incremento para siguiente linea
            Step1 = 1
            Dim Bmp As Integer
            Dim X As Single
            Dim X2 As Single
            ' Bmp is the top edge of every bar. X2 starts at the left edge and moves right by
            ' Step1, one unit per module.
            Bmp = My.Settings.c_b_ns_y
            X = My.Settings.c_b_ns_x

            X2 = X
            Dim codigo As Short
            Dim numero As Short

            Dim myPen As Pen = New Pen(Drawing.Color.White, 1)
            Dim myPen2 As Pen = New Pen(Drawing.Color.Black, 1)
            ' Each character of etiquetas.patron_barras is read as a digit giving a module width, with
            ' odd positions drawn black and even positions white, one unit wide per module and 32
            ' units tall. For example, "213" draws black lines at X and X+1, white at X+2, then
            ' black at X+3 to X+5. A character that Val reads as 0 draws nothing but still flips
            ' the colour for the next position.
            For codigo = 1 To Len(etiquetas.patron_barras)
                For numero = 1 To Val(Mid(etiquetas.patron_barras, codigo, 1))
                    If codigo Mod 2 = 0 Then
                        e.Graphics.DrawLine(myPen, X2, Bmp, X2, Bmp + Alto)
                    Else
                        e.Graphics.DrawLine(myPen2, X2, Bmp, X2, Bmp + Alto)
                    End If

                    X2 = X2 + Step1
                Next numero
            Next codigo
            ' Both pens are released once every module has been drawn.
            myPen.Dispose()
            myPen2.Dispose()
            Try
                ' The caption starts 30 units below the top of the bars, so it overlaps the last 2
                ' of their 32 units. If the n_soc font failed to build, only this caption is lost.
                e.Graphics.DrawString(Ntarjeta.Text, fuent_n_soc, Brushes.Black, My.Settings.c_b_ns_x, My.Settings.c_b_ns_y + 30)
            Catch ex As Exception

            End Try

        Else

        End If
        ' Releases all ten fonts and skips any that stayed Nothing because their settings could
        ' not be used.
        For Each f As Font In New Font() {fuent_nom, fuent_apell, fuent_id_cli, fuent_n_soc, fuent_f_alta, fuent_email, fuent_tele, fuent_t_cli, fuent_empre, fuent_esta}
            If f IsNot Nothing Then f.Dispose()
        Next
        ' The card always fits on one page, so printing ends after this event.
        e.HasMorePages = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


    End Sub

    Private Sub Button7_Click_1(sender As Object, e As EventArgs) Handles Button7.Click

    End Sub


    ''' <summary>
    ''' Rewrites Ntarjeta.Text. If the text after the first character is exactly 10 characters long,
    ''' the text is kept as it is. Otherwise the rest is read as a number and turned into
    ''' hexadecimal, with "0" placed in front. In both cases the first character is then removed.
    ''' For example, "A12345" gives Hex(12345) = "3039", so hex_4 is "A03039" and the box ends as
    ''' "03039".
    ''' </summary>
    Public Sub convertir_A_hex()
        Dim cadena As String = Ntarjeta.Text

        Dim hex_4 As String


        ' A ten-character tail, such as "X1234567890", skips the conversion and ends as
        ' "1234567890".
        If Len(Mid(cadena, 2)) = 10 Then
            hex_4 = cadena
        Else
            Try
                ' Hex first has to turn the tail into a number. A tail that is not numeric throws,
                ' and Exit Sub then leaves the text box exactly as it was.
                hex_4 = Mid(cadena, 1, 1) + "0" + Hex(Mid(cadena, 2))
            Catch ex As Exception
                Exit Sub
            End Try

        End If
        Dim lon2 As Integer
        lon2 = Len(hex_4)
        ' Copies from position 2 to the end, which removes the first character.
        Ntarjeta.Text = Mid(hex_4, 2, lon2 - 1)
    End Sub

    ''' <summary>
    ''' Applies the same rewrite rule as convertir_A_hex, but to ntarjeta2 instead of Ntarjeta.
    ''' </summary>
    Public Sub convertir_A_hex2()
        Dim cadena As String = ntarjeta2.Text

        Dim hex_4 As String


        If Len(Mid(cadena, 2)) = 10 Then
            hex_4 = cadena
        Else
            Try
                hex_4 = Mid(cadena, 1, 1) + "0" + Hex(Mid(cadena, 2))
            Catch ex As Exception

                Exit Sub
            End Try

        End If
        Dim lon2 As Integer
        lon2 = Len(hex_4)
        ntarjeta2.Text = Mid(hex_4, 2, lon2 - 1)
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click

    End Sub

    ''' <summary>
    ''' Replacing every typed character with a null char stops the user typing into the combo box.
    ''' Its text changes only by picking an item or by code setting it.
    ''' </summary>
    Private Sub calendario_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles calendario.KeyPress
        e.KeyChar = vbNullChar
    End Sub

    ''' <summary>
    ''' Turns a picked calendar name into its code. form1 does the lookup by name; the placeholder
    ''' instead writes the "0000" code.
    ''' </summary>
    Private Sub calendario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendario.SelectedIndexChanged
        Try
            If calendario.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario(calendario.Text)
            Else
                ' Writing "0000" fires cod_calendario_TextChanged. That handler takes its else
                ' branch and writes the placeholder back, so the box and the combo agree on "no
                ' calendar".
                cod_calendario.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cod_calendario_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_calendario.TextChanged
        ' Only a code of exactly four characters that is not "0000" is looked up. For example,
        ' "0042" asks form1 for that calendar, while "42" or "0000" resets the combo to the
        ' placeholder.
        If Len(cod_calendario.Text) = 4 And cod_calendario.Text <> "0000" Then
            Dim cod As String
            cod = cod_calendario.Text
            form1.busqu_calendario_calendario_alta_usuario(cod)
        Else
            calendario.Text = "Seleccione Calendario"
        End If

    End Sub

    Private Sub Calendario_az5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az5.SelectedIndexChanged
        Try
            ' Same name-to-code rule as the main calendario handler.
            If Calendario_az5.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az5(Calendario_az5.Text)
            Else
                cod_Calendario_az5.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' First of the numbered code boxes. It follows the main cod_calendario rule and calls form1's
    ''' az1 lookup by code.
    ''' </summary>
    Private Sub cod_Calendario_az1_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az1.TextChanged
        If Len(cod_Calendario_az1.Text) = 4 And cod_Calendario_az1.Text <> "0000" Then
            Dim cod As String
            cod = cod_Calendario_az1.Text
            form1.busqu_calendario_calendario_alta_usuario_az1(cod)
        Else
            Calendario_az1.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Picking a name in the az1 combo asks form1's az1 lookup by name, and picking the placeholder
    ''' writes "0000" into cod_Calendario_az1.
    ''' </summary>
    Private Sub Calendario_az1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged
        Try
            If Calendario_az1.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az1(Calendario_az1.Text)
            Else
                cod_Calendario_az1.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same four-character rule for the az2 code box, using form1's az2 lookup by code.
    ''' </summary>
    Private Sub cod_Calendario_az2_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az2.TextChanged
        If Len(cod_Calendario_az2.Text) = 4 And cod_Calendario_az2.Text <> "0000" Then
            Dim cod As String
            cod = cod_Calendario_az2.Text
            form1.busqu_calendario_calendario_alta_usuario_az2(cod)
        Else
            Calendario_az2.Text = "Seleccione Calendario"
        End If

    End Sub

    ''' <summary>
    ''' Name-to-code step for the az2 combo; the placeholder writes "0000" into its code box.
    ''' </summary>
    Private Sub Calendario_az2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az2.SelectedIndexChanged
        Try
            If Calendario_az2.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az2(Calendario_az2.Text)
            Else
                cod_Calendario_az2.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same four-character rule for the az3 code box, which feeds form1's az3 lookup by code.
    ''' </summary>
    Private Sub cod_Calendario_az3_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az3.TextChanged
        If Len(cod_Calendario_az3.Text) = 4 And cod_Calendario_az3.Text <> "0000" Then
            Dim cod As String
            cod = cod_Calendario_az3.Text
            form1.busqu_calendario_calendario_alta_usuario_az3(cod)
        Else
            Calendario_az3.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Name-to-code step for az3, calling the Az3 lookup by name on form1.
    ''' </summary>
    Private Sub Calendario_az3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az3.SelectedIndexChanged
        Try
            If Calendario_az3.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az3(Calendario_az3.Text)
            Else
                cod_Calendario_az3.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same four-character rule for the az4 code box, passing the code to form1's az4 lookup.
    ''' </summary>
    Private Sub cod_Calendario_az4_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az4.TextChanged
        If Len(cod_Calendario_az4.Text) = 4 And cod_Calendario_az4.Text <> "0000" Then
            Dim cod As String
            cod = cod_Calendario_az4.Text
            form1.busqu_calendario_calendario_alta_usuario_az4(cod)
        Else
            Calendario_az4.Text = "Seleccione Calendario"
        End If
    End Sub

    ''' <summary>
    ''' Name-to-code step for az4; picking the placeholder writes "0000" into cod_Calendario_az4.
    ''' </summary>
    Private Sub Calendario_az4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az4.SelectedIndexChanged
        Try
            If Calendario_az4.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az4(Calendario_az4.Text)
            Else
                cod_Calendario_az4.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Code-to-name step for az5. It pairs with Calendario_az5_SelectedIndexChanged, which writes
    ''' "0000" here when the placeholder is picked.
    ''' </summary>
    Private Sub cod_Calendario_az5_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az5.TextChanged
        If Len(cod_Calendario_az5.Text) = 4 And cod_Calendario_az5.Text <> "0000" Then
            Dim cod As String
            cod = cod_Calendario_az5.Text
            form1.busqu_calendario_calendario_alta_usuario_az5(cod)
        Else
            Calendario_az5.Text = "Seleccione Calendario"
        End If
    End Sub


    ''' <summary>
    ''' Name-to-code step for az6, calling form1's Az6 lookup by name.
    ''' </summary>
    Private Sub Calendario_az6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az6.SelectedIndexChanged
        Try
            If Calendario_az6.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az6(Calendario_az6.Text)
            Else
                cod_Calendario_az6.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Same four-character rule for the az6 code box, which resets the az6 combo to the placeholder
    ''' when the code does not qualify.
    ''' </summary>
    Private Sub cod_Calendario_az6_TextChanged(sender As System.Object, e As System.EventArgs) Handles cod_Calendario_az6.TextChanged
        If Len(cod_Calendario_az6.Text) = 4 And cod_Calendario_az6.Text <> "0000" Then
            Dim cod As String
            cod = cod_Calendario_az6.Text
            form1.busqu_calendario_calendario_alta_usuario_az6(cod)
        Else
            Calendario_az6.Text = "Seleccione Calendario"
        End If
    End Sub


    ''' <summary>
    ''' Name-to-code step for az7. Picking the placeholder writes "0000" into cod_Calendario_az7.
    ''' </summary>
    Private Sub Calendario_az7_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Calendario_az7.SelectedIndexChanged
        Try
            If Calendario_az7.Text <> "Seleccione Calendario" Then
                form1.busqu_calendarios_calendario_nombre_alta_usuario_Az7(Calendario_az7.Text)
            Else
                cod_Calendario_az7.Text = "0000"
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
