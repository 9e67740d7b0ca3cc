''' <summary>
''' Creates temporary access codes and entrance tickets from a quantity typed on an on-screen
''' keypad, and can print each one as a receipt. Each of the three create buttons loops once per
''' unit of that quantity. On each pass it gets a code that form1.ex_cod_vale reports as 0, lists it
''' in ListBox2 and stores it through form1.nuevo_codigo_acceso, and the printing buttons then print
''' a page before the next code is made. The field el_codigo carries the current code from the
''' button handler into the PrintPage handlers, so it must be set before each print call. When tipo
''' reads "C", a single tpv.añadir_linea call charges the whole quantity, and only then is the
''' quantity cleared.
''' </summary>
Public Class Crear_codigos_de_acceso_temporal
''' <summary>
''' Holds the code currently being created. The create loops overwrite it for each unit, and the
''' three PrintPage handlers read it, so its value at print time is the one printed and passed to
''' the barcode call. Being Public, it still holds the last code after a loop ends.
''' </summary>
Public el_codigo As String
''' <summary>
''' Result of form1.ex_cod_vale for the candidate code; any nonzero value makes the create loops try
''' again. Each loop sets it to 1 first so the While body runs at least once per unit.
''' </summary>
Dim existe_cod As Integer

    Private Sub descripcion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles descripcion.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub descripcion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descripcion.TextChanged

    End Sub

    Private Sub tipo_limitacion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tipo_limitacion.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub tipo_limitacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tipo_limitacion.TextChanged

    End Sub

    Private Sub valor_limitacion_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles valor_limitacion.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub valor_limitacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valor_limitacion.TextChanged

    End Sub

    Private Sub Precio_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Precio.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub Precio_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Precio.TextChanged

    End Sub

    Private Sub puerta_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles puerta_1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub puerta_1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles puerta_1.SelectedIndexChanged

    End Sub

    Private Sub cod_Calendario_az1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cod_Calendario_az1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub cod_Calendario_az1_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az1.Move

    End Sub

    Private Sub cod_Calendario_az1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az1.TextChanged
        ' Only a four-character calendar code other than "0000" triggers the lookup. "0012" is
        ' looked up, while "012", "00123" or "0000" put the prompt text back into Calendario_az1.
        If Len(cod_Calendario_az1.Text) = 4 And Not cod_Calendario_az1.Text = "0000" Then
            form1.busqu_calendario_calendario_crear_codigos_az1(cod_Calendario_az1.Text)
        Else
            Calendario_az1.Text = "Seleccione Calendario"
        End If

    End Sub

    Private Sub Calendario_az1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reloads the type list for the offset in Label6 without changing that offset. ListBox1 is
        ' tested after the call, so a load that leaves the list empty disables this button, and
        ' Button1 is enabled again so the offset can be stepped back.
        form1.llenartipos_tipos_codigos(Label6.Text)
        Button1.Enabled = True
        If ListBox1.Items.Count = 0 Then Button2.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Steps the offset in Label6 back by 5 before reloading, and disables this button once the
        ' label reads exactly "1"; for example 11 becomes 6 and then 1, at which point the button
        ' greys out.
        Label6.Text = Int(Label6.Text) - 5
        form1.llenartipos_tipos_codigos(Label6.Text)
        If Label6.Text = "1" Then Button1.Enabled = False
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim nombre_tipo As String
        Dim poss As Integer = 0
        ' Clearing the selection also raises this event, and then there is no item to read.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Takes the item text up to its first space as the type name passed to
        ' form1.llenar_precio_tipo_codigo: "Adulto 12.50" gives "Adulto". If the first character
        ' is a space, poss is 0 and the name is empty.
        For i As Integer = 1 To Len(ListBox1.SelectedItem.ToString)
            Dim busc As String = ""
            busc = Mid(ListBox1.SelectedItem.ToString, i, 1)
            If busc = " " Then
                poss = i - 1
                nombre_tipo = Mid(ListBox1.SelectedItem.ToString, 1, poss)
                Exit For
            End If
        Next

        form1.llenar_precio_tipo_codigo(nombre_tipo)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Each digit button appends one character to cantidad, building the quantity left to
        ' right: pressing 1 then 2 gives "12". Button4 empties it, and the three create buttons
        ' read it as the number of codes to make.
        cantidad.Text = cantidad.Text & "0"
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        cantidad.Text = cantidad.Text & "1"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        cantidad.Text = cantidad.Text & "2"
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        cantidad.Text = cantidad.Text & "3"
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        cantidad.Text = cantidad.Text & "4"
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        cantidad.Text = cantidad.Text & "5"
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        cantidad.Text = cantidad.Text & "6"
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        cantidad.Text = cantidad.Text & "7"
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        cantidad.Text = cantidad.Text & "8"
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        cantidad.Text = cantidad.Text & "9"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Clears the quantity; the create buttons read an empty quantity as 1.
        cantidad.Text = ""
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' An empty quantity means one code. Int of the text sets the loop count, so "3" makes
        ' three codes and prints three pages.
        If cantidad.Text = "" Then cantidad.Text = "1"
        For i As Integer = 1 To Int(cantidad.Text)
            existe_cod = 1
            ' With no_generar hidden the code is generated; with it shown the operator types or
            ' swipes one instead. Either way the loop repeats until ex_cod_vale returns 0 for the
            ' candidate.
            If no_generar.Visible = False Then
                While existe_cod <> 0
                    el_codigo = ""
                    ' The length argument is num_dig minus 1, so for num_dig "8" GenerarCadena
                    ' receives 7. A clash makes the loop generate again without telling the
                    ' operator.
                    el_codigo = form1.GenerarCadena(Int(num_dig.Text) - 1)
                    existe_cod = form1.ex_cod_vale(el_codigo)
                End While
            Else
                While existe_cod <> 0
                    ' A typed or swiped code that clashes shows a message and prompts again, so
                    ' this loop ends only on a code that ex_cod_vale reports as 0.
                    el_codigo = InputBox("Introduzca numero de codigo o pase tarjeta", "Codigo")
                    existe_cod = form1.ex_cod_vale(el_codigo)
                    If Not existe_cod = 0 Then MsgBox("Ese codigo ya fue creado, pruebe con otro.")
                End While
            End If
            ' The code is listed and stored before printing, and printing happens before the next
            ' pass overwrites el_codigo, because prt_PrintPage draws el_codigo.
            ListBox2.Items.Add(el_codigo)
            form1.nuevo_codigo_acceso(el_codigo)
            imprimir()
        Next
        ' One sale line covers the whole quantity: cantidad "3" and Precio "2.50" give 3 × (2.50 +
        ' 0) = 7.5. This line reads cantidad.Text, so it must run before cantidad is cleared
        ' below.
        If tipo.Text = "C" Then tpv.añadir_linea("C_AC_" & cod.Text, descripcion.Text, cantidad.Text, CDbl(cantidad.Text) * (CDbl(Precio.Text) + 0), "0", opciones.TaxRateBox.SelectedIndex, "0", "0")
        cantidad.Text = ""
        ' The notification text tells this printed path apart from Button7, which does not print,
        ' and Button15, which makes entrance tickets.
        form1.insertar_notificacion("Creado codigo de acceso temporal e impreso", "0")
    End Sub

    Sub imprimir()
        ' Uses a new PrintDocument for each ticket, wired to prt_PrintPage. Print runs the
        ' PrintPage handler before it returns, so the page shows el_codigo as it stood when
        ' imprimir was called; the document is then disposed.
        Dim pd As New System.Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf Me.prt_PrintPage
        pd.Print()
        pd.Dispose()
    End Sub

    Sub imprimircB()
        ' Same pattern as imprimir, using the pass-ticket layout in prt_PrintPage_cb.
        Dim pd As New System.Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf Me.prt_PrintPage_cb
        pd.Print()
        pd.Dispose()
    End Sub
    Sub imprimircB_entrada()
        ' Same pattern, using the entrance layout in prt_PrintPage_cb_entrada, which also takes a
        ' new entrance number each time it runs.
        Dim pd As New System.Drawing.Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf Me.prt_PrintPage_cb_entrada
        pd.Print()
        pd.Dispose()
    End Sub
    Private Sub prt_PrintPage_cb(ByVal sender As Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Always True. The barcode branch below compares My.Settings.impr_ticket_enri with it, so
        ' that branch runs exactly when the setting is True.
        Dim ux_print_cb As Boolean = True
        Dim topMargin As Single
        Dim fontHeight_p As Single
        Dim yPos As Integer
        Dim newFont_p, newFont_titulo_cb, newFont_peq As Font
        ' yPos holds the running vertical position. Every DrawString passes it as y, with x
        ' fixed at 10 or 5. topMargin is summed alongside it, but nothing is drawn at it.
        topMargin = e.MarginBounds.Top
        yPos = e.MarginBounds.Left
        ' The fonts created in this handler are disposed at its end. newFont_p is later set to
        ' this same object, so it is disposed only once, through newFont_texto.
        Dim newFont_texto As New Font("Arial", 8, FontStyle.Regular)
        Dim newFont_titulo As New Font("Arial", 26, FontStyle.Bold)
        Dim newFont_barras As New Font("Arial", 6, FontStyle.Regular)
        Dim an_image, an_image_200, eje As Integer
        ' The logo is drawn only when tpv.impri_image reads "1"; any other text skips it, and the
        ' text then starts at 10.
        If tpv.impri_image.Text = "1" Then
            an_image = tpv.PictureBox3.Image.Width
            eje = 100
            'tamaño imagen
            If tpv.impri_image_200.Text = "1" Then
                ' Centres the logo across a 270-wide ticket by its drawn width, fixed at 200x100
                ' or 100x100 whatever the source size: (270 - 200) / 2 = 35, (270 - 100) / 2 = 85.
                an_image_200 = (270 - 200) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, an_image_200, 10, 200, 100)
            Else
                Dim an_image_100 As Integer
                an_image_100 = (270 - 100) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, an_image_100, 10, 100, 100)
            End If

            ' Text starts 20 below the logo's drawn height of 100, at 120.
            yPos = eje + 20

        Else
            yPos = 10
        End If
        newFont_p = newFont_texto
        fontHeight_p = newFont_p.GetHeight(e.Graphics)
        newFont_titulo_cb = New Font("Arial", 9, FontStyle.Bold)
        newFont_peq = New Font("Arial", 5, FontStyle.Regular)
        ' With a logo, the lines fall at 120 (title), 135, 150, 165, 180, 195 and 210 (phone),
        ' then 235 for the validity line.
        e.Graphics.DrawString("Cod. de Acceso Temporal / Pase / Entrada", newFont_titulo_cb, Brushes.Black, 10, yPos)
        topMargin = topMargin + newFont_titulo_cb.GetHeight(e.Graphics)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(form1.Nlocal.Text & " - " & tpv.Ntpv.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(Now.ToString, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(tpv.nempresa.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("NIF: " & tpv.nif.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(tpv.direccion.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 25
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Valido para: " & valor_limitacion.Text & " " & tipo_limitacion.Text, newFont_titulo_cb, Brushes.Black, 10, yPos)
        ' Only the exact spellings "Dias" and "dias" add the note and its 15 units; "DIAS" does
        ' not.
        If tipo_limitacion.Text = "Dias" Or tipo_limitacion.Text = "dias" Then
            yPos += 15
            topMargin = topMargin + fontHeight_p
            e.Graphics.DrawString("Los dias comienzan a contar tras su primer uso.", newFont_peq, Brushes.Black, 10, yPos)
        End If
        ' Continuing the trace without the note: 260 for the label and 275 for the code in
        ' 26-point bold. The scan line then falls at 320, leaving 45 units for the large code.
        yPos += 25
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Codigo N:", newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(el_codigo, newFont_titulo, Brushes.Black, 10, yPos)
        yPos += 45
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Pasar el codigo de barras por el lector.", newFont_p, Brushes.Black, 10, yPos)
        yPos += 5
        yPos += 15
        ' Each of the eight footer settings is drawn at x = 5 only when it is not empty, and only
        ' a drawn line advances yPos, so blank settings leave no gap.
        If My.Settings.tp1 <> "" Then
            e.Graphics.DrawString(My.Settings.tp1, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp2 <> "" Then
            e.Graphics.DrawString(My.Settings.tp2, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp3 <> "" Then
            e.Graphics.DrawString(My.Settings.tp3, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp4 <> "" Then
            e.Graphics.DrawString(My.Settings.tp4, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp5 <> "" Then
            e.Graphics.DrawString(My.Settings.tp5, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp6 <> "" Then
            e.Graphics.DrawString(My.Settings.tp6, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp7 <> "" Then
            e.Graphics.DrawString(My.Settings.tp7, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp8 <> "" Then
            e.Graphics.DrawString(My.Settings.tp8, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        e.Graphics.DrawString("GarriNo PRO 2  v." & form1.ver.Text, newFont_peq, Brushes.Black, 10, yPos)
        yPos += 10
        ' With the setting off, a single dot is placed 150 units lower at x = 100 in place of the
        ' barcode.
        If My.Settings.impr_ticket_enri = False Then
            yPos += 150
            e.Graphics.DrawString(".", newFont_peq, Brushes.Black, 100, yPos)
        ElseIf My.Settings.impr_ticket_enri = ux_print_cb Then
            ' GenerarBarrasImpresora receives el_codigo with Code 128 subset B. The bars drawn
            ' below are read from etiquetas.patron_barras.
            Dim btcB As New BarCode128
            btcB.GenerarBarrasImpresora(el_codigo, BarCode128.eTipoDeCódigo128.cC128_B, -1, -1, 10, 250, False, "System", 4)

            Dim barra As Short
            Dim linea As Short
            Dim l_tot_lin, Y_hor, an_lin_hor As Integer
            Dim an_lin As Single
            Dim penwhite As Pen
            Dim penblack As Pen
            l_tot_lin = 50
            an_lin_hor = 1
            ' Bars start 5 below the current line and are l_tot_lin = 50 tall, so they span yPos +
            ' 5 to yPos + 55.
            Y_hor = yPos + 5

            'dibujo lineas
            an_lin = 20
            penwhite = New Pen(Color.White, 2)
            penblack = New Pen(Color.Black, 2)
            ' Each character of etiquetas.patron_barras is read as a digit giving a run of 1-unit steps.
            ' Runs at odd positions are drawn black and runs at even positions white, with 2-wide
            ' pens starting at x = 20. A non-digit character gives Val 0 and draws nothing.
            For barra = 1 To Len(etiquetas.patron_barras)
                For linea = 1 To Val(Mid(etiquetas.patron_barras, barra, 1))

                    If barra Mod 2 = 0 Then
                        e.Graphics.DrawLine(penwhite, an_lin, Y_hor, an_lin, Y_hor + l_tot_lin)
                    Else
                        e.Graphics.DrawLine(penblack, an_lin, Y_hor, an_lin, Y_hor + l_tot_lin)
                    End If

                    an_lin = an_lin + an_lin_hor

                Next
            Next
            penwhite.Dispose() : penblack.Dispose()
            ' 65 is the 5-unit gap plus the 50-unit bar height plus 10, so the code text at x =
            ' 100 sits 10 units below the bars.
            yPos += 65
            e.Graphics.DrawString(el_codigo, newFont_peq, Brushes.Black, 100, yPos)

        End If
        yPos += 10

        newFont_texto.Dispose() : newFont_titulo.Dispose() : newFont_barras.Dispose()
        newFont_titulo_cb.Dispose() : newFont_peq.Dispose()
        ' Each PrintDocument prints one ticket, because this handler never asks for a second page.
        e.HasMorePages = False
    End Sub


    Private Sub prt_PrintPage_cb_entrada(ByVal sender As Object, _
       ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ux_print_cb As Boolean = True
        Dim topMargin As Single
        Dim fontHeight_p As Single
        Dim yPos As Integer
        Dim newFont_p, newFont_titulo_cb, newFont_titulo_e, newFont_peq As Font
        topMargin = e.MarginBounds.Top
        yPos = e.MarginBounds.Left
        Dim newFont_texto As New Font("Arial", 8, FontStyle.Regular)
        Dim newFont_titulo As New Font("Arial", 26, FontStyle.Bold)
        Dim newFont_barras As New Font("Arial", 6, FontStyle.Regular)
        Dim num As String
        If tpv.impri_image.Text = "1" Then
            Dim an_image, an_image_200, eje As Integer
            an_image = tpv.PictureBox3.Image.Width
            eje = 100
            'tamaño imagen
            If tpv.impri_image_200.Text = "1" Then
                an_image_200 = (270 - 200) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, an_image_200, 10, 200, 100)
            Else
                Dim an_image_100 As Integer
                an_image_100 = (270 - 100) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, an_image_100, 10, 100, 100)
            End If

            yPos = eje + 20
        Else
            yPos = 10
        End If
        newFont_p = newFont_texto
        fontHeight_p = newFont_p.GetHeight(e.Graphics)
        newFont_titulo_cb = New Font("Arial", 12, FontStyle.Bold)
        newFont_titulo_e = New Font("Arial", 9, FontStyle.Bold)
        newFont_peq = New Font("Arial", 5, FontStyle.Regular)
        ' Takes the next entrance number for the calendar in cod_Calendario_az1 and records it
        ' through UPDATE_nume_ult_entrada before drawing. Every rendering of this page therefore
        ' uses up a number.
        num = form1.nuevo_num_entrada(cod_Calendario_az1.Text)
        Dim num_autorizacion As String
        num_autorizacion = num
        ' Pads with zeros on the left to at least four characters, for display only: "7" prints as
        ' "0007" and "12345" stays as it is. The unpadded num is what goes back to form1.
        While Len(num_autorizacion) < 4
            num_autorizacion = "0" & num_autorizacion
        End While
        form1.UPDATE_nume_ult_entrada(num, cod_Calendario_az1.Text)
        ' With a logo: the number line is at 120 in 12-point bold, the company at 145 and the
        ' event at 180. Then come the competition at 205, the category at 220, the date and time
        ' at 235 and the price at 250, with the scan line at 295 and the barcode area from 310.
        e.Graphics.DrawString("Entrada        Nº:" & num_autorizacion, newFont_titulo_cb, Brushes.Black, 10, yPos)
        topMargin = topMargin + newFont_titulo_cb.GetHeight(e.Graphics)

        yPos += 25
        topMargin = topMargin + fontHeight_p
        ' The company name here comes from empresa.nempresa, whereas the other two layouts read
        ' tpv.nempresa.
        e.Graphics.DrawString(empresa.nempresa.Text, newFont_titulo_e, Brushes.Black, 10, yPos)
        yPos += 35
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(desc_evento.Text, newFont_titulo_e, Brushes.Black, 10, yPos)
        yPos += 25
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Competición: " & comp_Event.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Categoria: " & descripcion.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Fecha: " & fech_Evento.Text & "     Hora: " & hora_event.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        ' Precio.Text is printed exactly as typed, followed by fixed currency and tax text.
        e.Graphics.DrawString("Importe: " & Precio.Text & " €    IVA Incluido", newFont_p, Brushes.Black, 10, yPos)
        yPos += 45
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Pasar el codigo de barras por el lector.", newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        If My.Settings.impr_ticket_enri = False Then
            yPos += 150
            e.Graphics.DrawString(".", newFont_peq, Brushes.Black, 100, yPos)
        ElseIf My.Settings.impr_ticket_enri = ux_print_cb Then
            Dim btcB As New BarCode128
            btcB.GenerarBarrasImpresora(el_codigo, BarCode128.eTipoDeCódigo128.cC128_B, -1, -1, 10, 250, False, "System", 4)

            Dim barra As Short
            Dim linea As Short
            Dim l_tot_lin, Y_hor, an_lin_hor As Integer
            Dim an_lin As Single
            Dim penwhite As Pen
            Dim penblack As Pen
            ' These bars are taller than in the other layouts: 60 units from yPos + 5, so the
            ' later yPos += 75 is 5 + 60 + 10.
            l_tot_lin = 60
            an_lin_hor = 1
            Y_hor = yPos + 5

            'dibujo lineas
            an_lin = 20
            penwhite = New Pen(Color.White, 2)
            penblack = New Pen(Color.Black, 2)
            ' Uses the same digit-run drawing as prt_PrintPage_cb. For a pattern "213", black
            ' lines fall at x = 20 and 21, white at 22, and black at 23, 24 and 25. Because the
            ' pens are 2 wide and the steps 1 unit, neighbouring lines overlap.
            For barra = 1 To Len(etiquetas.patron_barras)
                For linea = 1 To Val(Mid(etiquetas.patron_barras, barra, 1))

                    If barra Mod 2 = 0 Then
                        e.Graphics.DrawLine(penwhite, an_lin, Y_hor, an_lin, Y_hor + l_tot_lin)
                    Else
                        e.Graphics.DrawLine(penblack, an_lin, Y_hor, an_lin, Y_hor + l_tot_lin)
                    End If

                    an_lin = an_lin + an_lin_hor

                Next
            Next
            penwhite.Dispose() : penblack.Dispose()
            yPos += 75
            e.Graphics.DrawString(el_codigo, newFont_peq, Brushes.Black, 100, yPos)

        End If
        yPos += 10

        ' Footer lines here use newFont_texto, the same object as newFont_p, at x = 5, again
        ' skipping empty settings.
        yPos += 15
        If My.Settings.tp1 <> "" Then
            e.Graphics.DrawString(My.Settings.tp1, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp2 <> "" Then
            e.Graphics.DrawString(My.Settings.tp2, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp3 <> "" Then
            e.Graphics.DrawString(My.Settings.tp3, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp4 <> "" Then
            e.Graphics.DrawString(My.Settings.tp4, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp5 <> "" Then
            e.Graphics.DrawString(My.Settings.tp5, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp6 <> "" Then
            e.Graphics.DrawString(My.Settings.tp6, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp7 <> "" Then
            e.Graphics.DrawString(My.Settings.tp7, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp8 <> "" Then
            e.Graphics.DrawString(My.Settings.tp8, newFont_texto, Brushes.Black, 5, yPos)
            yPos += 15
        End If

        yPos += 10
        ' The version and then the print time close the ticket; unlike the other two layouts, the
        ' timestamp goes at the bottom.
        e.Graphics.DrawString("GarriNo PRO 2  v." & form1.ver.Text, newFont_peq, Brushes.Black, 10, yPos)
        yPos += 10

        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(Now.ToString, newFont_peq, Brushes.Black, 10, yPos)
        yPos += 10

        newFont_texto.Dispose() : newFont_titulo.Dispose() : newFont_barras.Dispose()
        newFont_titulo_cb.Dispose() : newFont_titulo_e.Dispose() : newFont_peq.Dispose()
        e.HasMorePages = False
    End Sub
    Private Sub prt_PrintPage(ByVal sender As Object, _
           ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim ux_print_cb As Boolean = True
        Dim topMargin As Single
        Dim fontHeight_p As Single
        Dim yPos As Integer
        Dim newFont_p, newFont_titulo_cb, newFont_peq As Font
        topMargin = e.MarginBounds.Top
        yPos = e.MarginBounds.Left
        Dim newFont_texto As New Font("Arial", 8, FontStyle.Regular)
        Dim newFont_titulo As New Font("Arial", 26, FontStyle.Bold)
        Dim newFont_barras As New Font("Arial", 6, FontStyle.Regular)
        If tpv.impri_image.Text = "1" Then
            Dim an_image, an_image_200, eje As Integer
            an_image = tpv.PictureBox3.Image.Width
            eje = 100
            'tamaño imagen
            If tpv.impri_image_200.Text = "1" Then
                an_image_200 = (270 - 200) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, an_image_200, 10, 200, 100)
            Else
                Dim an_image_100 As Integer
                an_image_100 = (270 - 100) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, an_image_100, 10, 100, 100)
            End If

            yPos = eje + 20

        Else
            yPos = 10
        End If
        newFont_p = newFont_texto
        fontHeight_p = newFont_p.GetHeight(e.Graphics)
        newFont_titulo_cb = New Font("Arial", 9, FontStyle.Bold)
        newFont_peq = New Font("Arial", 5, FontStyle.Regular)
        ' The header matches the pass ticket's except for the title; without a logo the lines
        ' start at 10 instead of 120.
        e.Graphics.DrawString("Codigo de Acceso Temporal", newFont_titulo_cb, Brushes.Black, 10, yPos)
        topMargin = topMargin + newFont_titulo_cb.GetHeight(e.Graphics)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(form1.Nlocal.Text & " - " & tpv.Ntpv.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(Now.ToString, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(tpv.nempresa.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("NIF: " & tpv.nif.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(tpv.direccion.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, newFont_p, Brushes.Black, 10, yPos)
        yPos += 25
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Valido para: " & valor_limitacion.Text & " " & tipo_limitacion.Text, newFont_titulo_cb, Brushes.Black, 10, yPos)
        ' Uses the same exact-spelling test as the pass ticket, so only "Dias" or "dias" adds the
        ' note.
        If tipo_limitacion.Text = "Dias" Or tipo_limitacion.Text = "dias" Then
            yPos += 15
            topMargin = topMargin + fontHeight_p
            e.Graphics.DrawString("Los dias comienzan a contar tras su primer uso.", newFont_peq, Brushes.Black, 10, yPos)
        End If
        yPos += 25
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("Codigo N:", newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString(el_codigo, newFont_titulo, Brushes.Black, 10, yPos)
        yPos += 45
        topMargin = topMargin + fontHeight_p
        ' In place of the scan line, three keypad instructions follow the code at 15-unit steps.
        e.Graphics.DrawString("1º Presionar la Tecla 'Enter' del Terminal.", newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("2º Introducir el codigo.", newFont_p, Brushes.Black, 10, yPos)
        yPos += 15
        topMargin = topMargin + fontHeight_p
        e.Graphics.DrawString("3º Presionar la tecla Verde.", newFont_p, Brushes.Black, 10, yPos)
        yPos += 5
        yPos += 15
        If My.Settings.tp1 <> "" Then
            e.Graphics.DrawString(My.Settings.tp1, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp2 <> "" Then
            e.Graphics.DrawString(My.Settings.tp2, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp3 <> "" Then
            e.Graphics.DrawString(My.Settings.tp3, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp4 <> "" Then
            e.Graphics.DrawString(My.Settings.tp4, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp5 <> "" Then
            e.Graphics.DrawString(My.Settings.tp5, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp6 <> "" Then
            e.Graphics.DrawString(My.Settings.tp6, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp7 <> "" Then
            e.Graphics.DrawString(My.Settings.tp7, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        If My.Settings.tp8 <> "" Then
            e.Graphics.DrawString(My.Settings.tp8, newFont_p, Brushes.Black, 5, yPos)
            yPos += 15
        End If
        e.Graphics.DrawString("GarriNo PRO 2  v." & form1.ver.Text, newFont_peq, Brushes.Black, 10, yPos)
        yPos += 10
        If My.Settings.impr_ticket_enri = False Then
            yPos += 150
            e.Graphics.DrawString(".", newFont_peq, Brushes.Black, 100, yPos)
        ElseIf My.Settings.impr_ticket_enri = ux_print_cb Then
            Dim btcB As New BarCode128
            btcB.GenerarBarrasImpresora(el_codigo, BarCode128.eTipoDeCódigo128.cC128_B, -1, -1, 10, 250, False, "System", 4)

            Dim barra As Short
            Dim linea As Short
            Dim l_tot_lin, Y_hor, an_lin_hor As Integer
            Dim an_lin As Single
            Dim penwhite As Pen
            Dim penblack As Pen
            ' These are the shortest bars of the three layouts, 25 units tall, so the later yPos
            ' += 40 is 5 + 25 + 10.
            l_tot_lin = 25
            an_lin_hor = 1
            Y_hor = yPos + 5

            'dibujo lineas
            an_lin = 20
            penwhite = New Pen(Color.White, 2)
            penblack = New Pen(Color.Black, 2)
            For barra = 1 To Len(etiquetas.patron_barras)
                For linea = 1 To Val(Mid(etiquetas.patron_barras, barra, 1))

                    If barra Mod 2 = 0 Then
                        e.Graphics.DrawLine(penwhite, an_lin, Y_hor, an_lin, Y_hor + l_tot_lin)
                    Else
                        e.Graphics.DrawLine(penblack, an_lin, Y_hor, an_lin, Y_hor + l_tot_lin)
                    End If

                    an_lin = an_lin + an_lin_hor

                Next
            Next
            penwhite.Dispose() : penblack.Dispose()
            yPos += 40
            e.Graphics.DrawString(el_codigo, newFont_peq, Brushes.Black, 100, yPos)

        End If
        yPos += 10

        newFont_texto.Dispose() : newFont_titulo.Dispose() : newFont_barras.Dispose()
        newFont_titulo_cb.Dispose() : newFont_peq.Dispose()
        e.HasMorePages = False
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Uses the same creation loop as Button3, including the typed-code path and the sale line,
        ' but no page is printed for any code.
        If cantidad.Text = "" Then cantidad.Text = "1"
        For i As Integer = 1 To Int(cantidad.Text)
            existe_cod = 1
            If no_generar.Visible = False Then
                While existe_cod <> 0
                    el_codigo = ""
                    el_codigo = form1.GenerarCadena(Int(num_dig.Text) - 1)
                    existe_cod = form1.ex_cod_vale(el_codigo)
                End While
            Else
                While existe_cod <> 0
                    el_codigo = InputBox("Introduzca numero de codigo o pase tarjeta", "Codigo")
                    existe_cod = form1.ex_cod_vale(el_codigo)
                    If Not existe_cod = 0 Then MsgBox("Ese codigo ya fue creado, pruebe con otro.")
                End While
            End If
            ListBox2.Items.Add(el_codigo)
            form1.nuevo_codigo_acceso(el_codigo)

        Next
        ' The quantity is charged the same way as in Button3, even though no ticket was printed.
        If tipo.Text = "C" Then tpv.añadir_linea("C_AC_" & cod.Text, descripcion.Text, cantidad.Text, CDbl(cantidad.Text) * (CDbl(Precio.Text) + 0), "0", opciones.TaxRateBox.SelectedIndex, "0", "0")
        cantidad.Text = ""
        form1.insertar_notificacion("Creado codigo de acceso temporal sin imprimir", "0")
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Hides rather than closes, so the form instance, its control contents and el_codigo stay
        ' as they were for the next time it is shown.
        Me.Hide()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click 'Button15 = Imprimir entrada
        ' Entrance tickets: codes are always generated, whatever no_generar shows, and each
        ' carries the prefix "EN".
        If cantidad.Text = "" Then cantidad.Text = "1"
        For i As Integer = 1 To Int(cantidad.Text)
            existe_cod = 1
            While existe_cod <> 0
                el_codigo = ""
                ' The length argument is num_dig minus 3, two less than in Button3, with "EN" put
                ' in front; for num_dig "8" GenerarCadena receives 5.
                el_codigo = "EN" & form1.GenerarCadena(Int(num_dig.Text) - 3)
                existe_cod = form1.ex_cod_vale(el_codigo)
            End While

            ListBox2.Items.Add(el_codigo)
            form1.nuevo_codigo_acceso(el_codigo)
            ' Each ticket prints straight after its code is stored, and prt_PrintPage_cb_entrada
            ' draws a fresh entrance number for each of them.
            imprimircB_entrada()

        Next
        ' The same single sale line for the whole quantity as in Button3, read before cantidad is
        ' cleared.
        If tipo.Text = "C" Then tpv.añadir_linea("C_AC_" & cod.Text, descripcion.Text, cantidad.Text, CDbl(cantidad.Text) * (CDbl(Precio.Text) + 0), "0", opciones.TaxRateBox.SelectedIndex, "0", "0")
        cantidad.Text = ""
        form1.insertar_notificacion("Creado codigo de acceso temporal y entradas", "0")
    End Sub



    Private Sub Crear_codigos_de_acceso_temporal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
