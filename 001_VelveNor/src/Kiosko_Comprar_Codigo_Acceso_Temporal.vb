Public Class Kiosko_Comprar_Codigo_Acceso_Temporal
    ''' <summary>
    ''' Holds the code that Button4_Click generates. prt_PrintPage prints this field in large type
    ''' and as a barcode, so it must be set before imprimir is called.
    ''' </summary>
    Public el_codigo As String
    ''' <summary>
    ''' Holds the last result of form1.ex_cod_vale. The search loop stops only when this is 0.
    ''' </summary>
    Dim existe_cod As Integer
    ''' <summary>
    ''' Creates a fresh code, registers it through form1, and opens the payment page in
    ''' Kiosko_Navegador with the operation number from NOP and the price from Precio. It then
    ''' enables that form's Timer2, shows it and hides this form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'buscar codigo unico
        existe_cod = 1
        ' existe_cod is preset to 1 so the loop runs at least once. Any nonzero answer from
        ' ex_cod_vale discards the candidate and draws a new one.
        Do While existe_cod <> 0
            el_codigo = ""
            el_codigo = form1.GenerarCadena(9)
            existe_cod = form1.ex_cod_vale(el_codigo)
        Loop

        ' Registration happens only after the loop has found a code for which ex_cod_vale returned
        ' 0.
        form1.insertar_codigo_acceso_para_web(el_codigo)

        ' importeOperacion is the price times 100; for example, a price of 3.5 gives "350". CDbl
        ' throws if Precio holds text that does not parse as a number.
        Kiosko_Navegador.WebBrowser1.Navigate("http://www.renlerio.com/index.php?option=com_content&view=article&id=85&Itemid=119&IDUsuario=1&IDOperacion=" + Kiosko_Navegador.NOP.Text + "&importeOperacion=" + CStr(CDbl(Precio.Text) * 100) + "&tipo=codigo")

        Dim G_pagos_sql As String
        G_pagos_sql = "http://www.renlerio.com/index.php?option=com_content&view=article&id=85&Itemid=119&IDUsuario=1&IDOperacion=" + Kiosko_Navegador.NOP.Text + "&importeOperacion=" + CStr(CDbl(Precio.Text) * 100) + "&tipo=codigo"

        ' Timer2 is enabled before the browser form is shown. This form is then hidden, not
        ' closed, so its fields (including el_codigo) keep their values.
        Kiosko_Navegador.Timer2.Enabled = True
        Kiosko_Navegador.Show()
        Me.Hide()

    End Sub
    ''' <summary>
    ''' Builds a PrintDocument, routes its PrintPage event to prt_PrintPage, prints, and disposes
    ''' the document afterwards. The ticket content comes from el_codigo, the form's fields and the
    ''' tpv and form1 forms.
    ''' </summary>
    Public Sub imprimir() 'Para pasarlo como parametro en la extension
        Dim print As New Drawing.Printing.PrintDocument
        AddHandler print.PrintPage, AddressOf Me.prt_PrintPage
        print.Print()
        print.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the whole ticket on one page. alto_registro is the running Y coordinate, and each
    ''' block adds a fixed step (mostly 15, and 25 or 45 before larger items). Every x position is
    ''' fixed at 10, or 5 for the option lines.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim linePosition As Single = e.MarginBounds.Top
        Dim lineLeft As Single = e.MarginBounds.Left
        Dim font8 As New Font("Arial", 8, FontStyle.Regular)
        Dim font26 As New Font("Arial", 26, FontStyle.Bold)
        Dim font6 As New Font("Arial", 6, FontStyle.Regular)
        Dim lineHeight As Single
        Dim ofont As Font
        Dim font9 As Font
        Dim font5 As Font
        Dim Y1 As Integer
        Dim alto_registro As Integer
        Dim x As Integer
        Dim Word As Short
        Dim K As Integer
        Dim k2 As Short
        Dim pitch As Integer


        ' The logo is drawn only when impri_image is "1". Centring assumes a 270-unit width: a
        ' 100-wide image starts at (270-100)/2 = 85, and a 200-wide image at 35. Text then starts
        ' at 120 with a logo, or at 10 without one.
        If tpv.impri_image.Text = "1" Then
            Dim X2 As Integer = 100
            Y1 = 100
            If tpv.impri_image_200.Text <> "1" Then
                Dim image_center As Integer = (270 - X2) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, image_center, 10, 100, 100)
            Else
                Dim image_center As Integer = (270 - 200) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, image_center, 10, 200, 100)
            End If
            alto_registro = Y1 + 20
        Else
            alto_registro = 10
        End If

        ofont = font8
        lineHeight = ofont.GetHeight(e.Graphics)
        font9 = New Font("Arial", 9, FontStyle.Bold)
        font5 = New Font("Arial", 5, FontStyle.Regular)

        e.Graphics.DrawString("Codigo de Acceso Temporal", font9, Brushes.Black, 10, alto_registro)
        linePosition += font9.GetHeight(e.Graphics)
        alto_registro += 15
        linePosition += lineHeight

        e.Graphics.DrawString(form1.Nlocal.Text + " - " + tpv.Ntpv.Text, ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight

        e.Graphics.DrawString(Now.ToString(), ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight

        e.Graphics.DrawString(tpv.nempresa.Text, ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight

        e.Graphics.DrawString("NIF: " + tpv.nif.Text, ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight

        e.Graphics.DrawString(tpv.direccion.Text, ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight

        e.Graphics.DrawString("TFNO: " + tpv.telefono.Text, ofont, Brushes.Black, 10, alto_registro)

        ' The larger 25 step leaves space before the validity line, which uses the bold 9-point
        ' font.
        alto_registro += 25
        linePosition += lineHeight


        e.Graphics.DrawString("Valido para: " + valor_limitacion.Text + " " + tipo_limitacion.Text, font9, Brushes.Black, 10, alto_registro)

        ' The comparison is case sensitive, so only "Dias" and "dias" add the note. With any other
        ' text no extra line is drawn and no extra step is added.
        If (tipo_limitacion.Text = "Dias" Or tipo_limitacion.Text = "dias") Then
            alto_registro += 15
            linePosition += lineHeight
            e.Graphics.DrawString("Los dias comienzan a contar tras su primer uso.", font5, Brushes.Black, 10, alto_registro)
        End If

        alto_registro += 25
        linePosition += lineHeight
        e.Graphics.DrawString("Codigo N:", ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight
        ' The code is printed in 26-point bold, which is why the next step is 45 instead of 15.
        e.Graphics.DrawString(el_codigo, font26, Brushes.Black, 10, alto_registro)


        'Imprime leyenda.

        alto_registro += 45
        linePosition += lineHeight
        e.Graphics.DrawString("1º Presionar la Tecla 'Enter' del Terminal.", ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight
        e.Graphics.DrawString("2º Introducir el codigo.", ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 15
        linePosition += lineHeight
        e.Graphics.DrawString("3º Presionar la tecla Verde.", ofont, Brushes.Black, 10, alto_registro)
        alto_registro += 5

        'imprime texto opciones
        alto_registro += 15
        ' Settings tp1 to tp8 are optional footer lines. An empty setting is skipped without
        ' advancing alto_registro, so the lines that are present stay contiguous.
        If My.Settings.tp1 <> "" Then
            e.Graphics.DrawString(My.Settings.tp1, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp2 <> "" Then
            e.Graphics.DrawString(My.Settings.tp2, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp3 <> "" Then
            e.Graphics.DrawString(My.Settings.tp3, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp4 <> "" Then
            e.Graphics.DrawString(My.Settings.tp4, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp5 <> "" Then
            e.Graphics.DrawString(My.Settings.tp5, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp6 <> "" Then
            e.Graphics.DrawString(My.Settings.tp6, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp7 <> "" Then
            e.Graphics.DrawString(My.Settings.tp7, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If
        If My.Settings.tp8 <> "" Then
            e.Graphics.DrawString(My.Settings.tp8, ofont, Brushes.Black, 5, alto_registro)
            alto_registro += 15
        Else
        End If

        e.Graphics.DrawString("GarriNo PRO 2  v." + form1.ver.Text, font5, Brushes.Black, 10, alto_registro)
        alto_registro += 10

        ' When impr_ticket_enri is False, a lone "." is drawn 150 units lower, adding blank length
        ' to the ticket. When it is True, a barcode of el_codigo is drawn instead.
        If My.Settings.impr_ticket_enri = False Then
            alto_registro += 150
            e.Graphics.DrawString(".", font5, Brushes.Black, 100, alto_registro)
        ElseIf My.Settings.impr_ticket_enri = True Then
            ' Imprime codigo de barra
            Dim generador As New BarCode128
            ' The Code 128 set B generator is called with el_codigo. The drawing loop below then
            ' reads its bar pattern from etiquetas.patron_barras.
            generador.GenerarBarrasImpresora(el_codigo, BarCode128.eTipoDeCódigo128.cC128_B, -1, -1, 10, 250, False, "System", 4)

            x = 25
            pitch = 1
            K = alto_registro + (5)
            Dim X_par As Single
            X_par = 20 'Suave se inicia desde la superior izquierda para centralizar en rollo de 50
            X_par = X_par * pitch
            Dim penwhite As System.Drawing.Pen
            penwhite = New Pen(Color.White, 2)
            Dim penblack As System.Drawing.Pen
            penblack = New Pen(Color.Black, 2)
            ' Each digit of the pattern is a bar width in columns of pitch 1, starting at x 20.
            ' Odd positions are drawn black and even positions white. For example, "211" gives
            ' black at 20 and 21, white at 22, and black at 23. Every bar is 25 tall and starts 5
            ' below alto_registro.
            For Word = 1 To Len(etiquetas.patron_barras)
                For k2 = 1 To Val(Mid(etiquetas.patron_barras, Word, 1))
                    If Word Mod 2 = 0 Then
                        e.Graphics.DrawLine(penwhite, X_par, K, X_par, K + x)
                    Else
                        e.Graphics.DrawLine(penblack, X_par, K, X_par, K + x)
                    End If
                    X_par += pitch
                Next k2
            Next Word
            penwhite.Dispose()
            penblack.Dispose()

            ' The code is repeated in small text 40 below the start of the barcode block, which
            ' puts it under the bars.
            alto_registro = alto_registro + 40
            e.Graphics.DrawString(el_codigo, font5, Brushes.Black, 100, alto_registro)
        End If

        alto_registro += 10
        ' The ticket is always a single page. All fonts created in this handler are disposed here.
        e.HasMorePages = False
        font8.Dispose()
        font26.Dispose()
        font6.Dispose()
        font9.Dispose()
        font5.Dispose()
    End Sub
    ''' <summary>
    ''' Replacing every typed character with ChrW(0) stops the keyboard from editing this field. The
    ''' same pattern is used for the other read-only fields below, whose values are filled from
    ''' code.
    ''' </summary>
    Private Sub descripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles descripcion.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub descripcion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descripcion.TextChanged
    End Sub

    Private Sub tipo_limitacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo_limitacion.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub tipo_limitacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipo_limitacion.TextChanged

    End Sub

    Private Sub valor_limitacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valor_limitacion.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub valor_limitacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valor_limitacion.TextChanged

    End Sub


    Private Sub Precio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Precio.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub Precio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Precio.TextChanged

    End Sub

    ''' <summary>
    ''' The door selector receives the same key blocking, so it can change only through its list
    ''' selection.
    ''' </summary>
    Private Sub puerta_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles puerta_1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub puerta_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles puerta_1.SelectedIndexChanged

    End Sub

    Private Sub cod_Calendario_az1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cod_Calendario_az1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub cod_Calendario_az1_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles cod_Calendario_az1.Move

    End Sub

    Private Sub cod_Calendario_az1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az1.TextChanged
        ' A lookup runs only when the field holds exactly 4 characters and they are not "0000".
        ' For example, "12" or "0000" resets Calendario_az1 to its prompt.
        If (Len(cod_Calendario_az1.Text)) = 4 And cod_Calendario_az1.Text <> "0000" Then
            form1.busqu_calendario_calendario_crear_codigos_az1_kiosko(cod_Calendario_az1.Text)
        Else
            Calendario_az1.Text = "Seleccione Calendario"
        End If
    End Sub

    Private Sub Calendario_az1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' Loads the code types for the offset stored in Label2 and re-enables the back button. If the
    ''' list comes back empty, this button is disabled because there is nothing further to show.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.llenartipos_tipos_codigos_kiosko(Label2.Text)
        Button1.Enabled = True
        If ListBox1.Items.Count = 0 Then
            Button2.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'subir
        Label2.Text = Int(Label2.Text) - 5
        form1.llenartipos_tipos_codigos_kiosko(Label2.Text)
        If Label2.Text = "1" Then
            Button1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Takes the text before the first space of the selected item as the type name; for example,
    ''' "VIP 10" gives "VIP". If the item has no space, tipo_de_pase stays Nothing when it is passed
    ''' to form1.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim tipo_de_pase As String = Nothing
        Dim J As Integer
        Dim letra_un As String
        For J = 1 To Len(ListBox1.SelectedItem.ToString)
            letra_un = Mid(ListBox1.SelectedItem.ToString, J, 1)
            If letra_un = " " Then
                tipo_de_pase = Mid(ListBox1.SelectedItem.ToString, 1, J - 1)
                Exit For
            End If
        Next
        form1.llenar_precio_tipo_codigo_kiosko(tipo_de_pase)

    End Sub

    ''' <summary>
    ''' Returns to the kiosk start form. Like Button4, this hides the form instead of closing it.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Kiosko_inicio.Show()
        Me.Hide()
    End Sub
End Class
