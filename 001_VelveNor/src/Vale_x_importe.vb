''' <summary>
''' Issues a voucher for a typed amount: it takes an amount and a valid-until date, prints a ticket
''' for the voucher and stores it as a row in the vales table. Button3 drives the sequence: it
''' checks both inputs, parses the amount into importetot, rewrites the amount text with two
''' decimals, then prints, saves and posts a notification. Printing must come before saving, because
''' prt_PrintPage reads n_vale.Text and guardar_vale replaces that text after the insert. The date
''' box ignores typing and is filled only from the MC2 calendar, which appears on click and hides
''' when it loses focus.
''' </summary>
Public Class Vale_x_importe
    ''' <summary>
    ''' Amount parsed by Button3. guardar_vale and prt_PrintPage both read it, so it must be set
    ''' before either of them runs.
    ''' </summary>
    Dim importetot As Double


    Private Sub importe_vale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importe_vale.Click

        ' The numeric-entry flag is set only around the entdatos call and cleared afterwards, so
        ' later entdatos calls start with it off.
        entrdat.modo_numeros = True

        entrdat.entdatos(importe_vale, Me, 0)

        entrdat.modo_numeros = False

        ' Dots become commas so the amount uses a comma as decimal separator before Button3 parses
        ' it with the current culture.
        importe_vale.Text = Replace(importe_vale.Text, ".", ",")

    End Sub

    Private Sub importe_vale_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles importe_vale.TextChanged

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A missing date only shows the message, and the Else branch holding all the remaining
        ' work is skipped.
        If fechalistados2.Text = "" Then

            MsgBox("Introduzca Fecha Valido Hasta")

        Else


            If importe_vale.Text = "" Then
                MsgBox("Introduzca Importe Vale")

                Exit Sub
            Else

                ' Text that is not a number is refused here, before anything is printed or saved.
                If Not Double.TryParse(importe_vale.Text, importetot) Then
                    MsgBox("Introduzca Importe Vale")
                    Exit Sub
                End If

                ' Len of the Double returned by Int gives its storage size, 8, not a digit count,
                ' so the loop scans the first eight characters of the amount's text.
                Dim Longitud As Integer = Len(Int(importetot))
                Dim I As Integer
                Dim Caracter, importe As String
                Dim a As Integer
                Dim usado As Boolean
                For I = 1 To Longitud
                    Caracter = Mid(importetot, I, 1)
                    ' From the first separator on, each non-blank character is counted in a, so a
                    ' ends up as one plus the number of decimals found. Mid past the end returns
                    ' an empty string, which the inner check skips.
                    If Caracter = "." Or Caracter = "," Or usado = True Then
                        If Caracter <> "" And Caracter <> " " Then

                            a = a + 1
                            usado = True

                            importe = importe + Caracter
                        End If

                    End If

                Next I


                ' The text is rebuilt from the parsed value and padded according to a: 25 gives
                ' a=0 and becomes 25,00; 12,5 gives a=2 and becomes 12,50; 12,34 gives a=3 and
                ' stays unchanged.
                importe_vale.Text = importetot

                If a = 2 Then
                    importe_vale.Text = importe_vale.Text + "0"
                End If

                If a = 1 Then
                    importe_vale.Text = importe_vale.Text + "00"
                End If
                If a = 0 Then
                    importe_vale.Text = importe_vale.Text + ",00"
                End If

                ' Printing runs before guardar_vale because the ticket reads n_vale.Text, and
                ' guardar_vale overwrites it after the insert.
                enviar_impi()
                guardar_vale()
                form1.insertar_notificacion("Añadido vale por importe ", "0")


            End If



        End If

    End Sub

    Sub enviar_impi()
        Dim prt As New System.Drawing.Printing.PrintDocument()
        AddHandler prt.PrintPage, AddressOf prt_PrintPage
        ' Print raises PrintPage through prt_PrintPage, which draws the whole ticket on a single
        ' page.
        prt.Print()
    End Sub

    Sub guardar_vale()

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand
        Dim sql As String
        Dim tabla_e As String
        tabla_e = "vales"


        ' The shared connection is closed if it exists and then opened again, so the insert runs
        ' on a freshly opened connection.
        If form1.dbCon Is Nothing = False Then
            form1.dbCon.Close()
        End If

        form1.dbCon.Open()

        ' cliente, usado and anulado are stored as the literal '0'. The other values go in as
        ' parameters, with the date in yyyy-MM-dd form from the calendar and the amount as
        ' importetot's text.
        sql = "INSERT INTO " & tabla_e & "(n_vale,local,tpv,sesion,vendedor,cliente,fecha,importe_total,usado,anulado) " & _
    "values( @n_vale,@local,@tpv,@sesion,@vendedor,'0',@fecha,@importe_total,'0','0')"

        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.CommandText = sql
        cmd.CommandType = CommandType.Text
        cmd.Connection = form1.dbCon
        cmd.Parameters.AddWithValue("@n_vale", n_vale.Text)
        cmd.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        cmd.Parameters.AddWithValue("@sesion", tpv.Nsesion.Text)
        cmd.Parameters.AddWithValue("@vendedor", tpv.codcam.Text)
        cmd.Parameters.AddWithValue("@fecha", fechalistados2.Text)
        cmd.Parameters.AddWithValue("@importe_total", CStr(importetot))
        cmd.ExecuteNonQuery()

        ' Once the row is inserted, the voucher screens are hidden and the tpv form is shown.
        vales.Hide()
        Me.Hide()
        tpv.Show()

        ' n_vale is refreshed from form1.ultvale() only after the ticket is printed and the row
        ' stored.
        n_vale.Text = form1.ultvale()
    End Sub

    Private Sub prt_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)


        Dim yMargen As Single = e.MarginBounds.Top
        Dim xPos As Single = e.MarginBounds.Left

        Dim primerafecha As Boolean = True
        Dim fecha As String
        Dim printFont As Font
        Dim lineHeight As Single
        Dim yPos As Integer

        printFont = New Font("Arial", 8, FontStyle.Regular)

        Dim nvale As String = n_vale.Text
        Dim mini As Integer         'Esta variable la usamos para mantener el cursor abajo de la imagen

        Dim tamaño As Integer      'Se usa para mantener el tamaño de la Imagen
        ' With an image, it is drawn at y=10 and 100 high, and the text starts at 120. Without
        ' one, the text starts at 10.
        If tpv.impri_image.Text = "1" Then

            tamaño = tpv.PictureBox3.Image.Width
            'Obtenemos el alto de la imagen
            mini = 100

            'Dibujamos la imagen
            If tpv.impri_image_200.Text <> "1" Then
                ' The image is drawn 100 wide, so (270 - 100) / 2 puts the left edge at 85.
                Dim Centro As Integer = (270 - 100) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, Centro, 10, 100, 100)
            Else
                ' A 200-wide image is centred at (270 - 200) / 2 = 35.
                Dim Centro As Integer = (270 - 200) / 2
                e.Graphics.DrawImage(tpv.PictureBox3.Image, Centro, 10, 200, 100)
            End If


            'Alteramos el cursor
            yPos = mini + 20


        Else
            'Si no hay imagen posicionamos el cursor en 10pixeles
            yPos = 10
        End If

        ' yMargen grows by the font heights, but each line is placed by yPos in fixed steps of 15.
        lineHeight = printFont.GetHeight(e.Graphics)
        Dim printFont2 As Font = New Font("Arial", 9, FontStyle.Bold)
        Dim printFont3 As Font = New Font("Arial", 5, FontStyle.Regular)

        e.Graphics.DrawString("Vale Nº: " & nvale, printFont2, Brushes.Black, 10, yPos)
        yMargen = yMargen + printFont2.GetHeight(e.Graphics)
        yPos = yPos + 15

        yMargen = yMargen + lineHeight

        e.Graphics.DrawString(form1.Nlocal.Text & " - Tpv Nº " & tpv.Ntpv.Text, printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        yMargen = yMargen + lineHeight
        e.Graphics.DrawString(Now.ToString(), printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        yMargen = yMargen + lineHeight
        e.Graphics.DrawString(tpv.nempresa.Text, printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        yMargen = yMargen + lineHeight
        e.Graphics.DrawString("NIF: " & tpv.nif.Text, printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        yMargen = yMargen + lineHeight
        e.Graphics.DrawString(tpv.direccion.Text, printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        yMargen = yMargen + lineHeight
        e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        yMargen = yMargen + lineHeight
        e.Graphics.DrawString("Le atendio: " & tpv.Nvend.Text, printFont, Brushes.Black, 10, yPos)
        yPos = yPos + 35


        Dim hoy As String
        yPos += 5

        hoy = Format(Now.Date, "yyyy/MM/dd")

        yPos = yPos + 15

        e.Graphics.DrawString("TOTAL IMPORTE VALE:", printFont2, Brushes.Black, 10, yPos)

        ' The amount is drawn at x=180 on the same line as its label, using the text padded by
        ' Button3.
        e.Graphics.DrawString(importe_vale.Text & " €", printFont2, Brushes.Black, 180, yPos)

        yPos = yPos + 20

        yPos = yPos + 5


        e.Graphics.DrawString("             VALIDO HASTA: " & fechalistados2.Text, printFont, Brushes.Black, 10, yPos)

        yPos = yPos + 25

        e.Graphics.DrawString("               GRACIAS POR SU VISITA", printFont, Brushes.Black, 10, yPos)

        yPos = yPos + 25
        e.Graphics.DrawString("GarriNo PRO 2 " & " v." & form1.ver.Text, printFont3, Brushes.Black, 40, yPos)

        yPos = yPos + 10


        ' Without the enriched option, a dot 150 units further down is the last thing drawn.
        If My.Settings.impr_ticket_enri = False Then
            yPos = yPos + 150
            e.Graphics.DrawString(".", printFont3, Brushes.Black, 100, yPos)


        ElseIf My.Settings.impr_ticket_enri = True Then

            ' The barcode text joins local (2 digits), terminal (2), session (4), voucher number
            ' (4) and the amount with its separators removed (at least 5), each left-padded with
            ' zeros. For example, local 3, terminal 1, session 27, voucher 45 and amount 12,5 give
            ' 03 01 0027 0045 00125.
            Dim sesio, terminal, Local, Numero, Total, Num_al As String

            Local = tpv.Nlocal.Text
            terminal = tpv.Ntpv.Text
            sesio = tpv.Nsesion.Text
            Numero = Int(n_vale.Text)

            Total = Replace(importetot, ".", "")

            Total = Replace(Total, ",", "")

            While Len(Local) < 2
                Local = "0" & Local
            End While

            While Len(terminal) < 2
                terminal = "0" & terminal
            End While

            While Len(sesio) < 4
                sesio = "0" & sesio
            End While
            While Len(Numero) < 4
                Numero = "0" & Numero
            End While

            While Len(Total) < 5
                Total = "0" & Total
            End While

            Dim generador As New BarCode128

            generador.GenerarBarrasImpresora(Local & terminal & sesio & Numero & Total, BarCode128.eTipoDeCódigo128.CODIGO_AUTOMATICO, -1, 2, 10, 250, False, "System", 4)

            Dim BarWidth As Integer
            Dim BarHeight As Integer
            Dim X As Single
            Dim Y As Integer
            BarHeight = 25
            BarWidth = 1
            Y = yPos + 5
            X = 10
            Dim penwhite, penblack As Pen
            penwhite = New Pen(Color.White, 2)
            penblack = New Pen(Color.Black, 2)


            ' Each digit of etiquetas.patron_barras is a run width in units. Odd positions are
            ' black runs and even positions white, drawn as 25-high lines starting at x=10 and
            ' spaced one unit apart, so the 2-wide pens overlap the next unit.
            For I As Short = 1 To Len(etiquetas.patron_barras)

                For j As Short = 1 To CShort(Val(Mid(etiquetas.patron_barras, I, 1)))
                    If (I Mod 2 = 0) Then ' Hay que pintar blanco
                        e.Graphics.DrawLine(penwhite, X, Y, X, Y + BarHeight)
                    Else
                        e.Graphics.DrawLine(penblack, X, Y, X, Y + BarHeight)

                    End If
                    X = X + BarWidth
                Next
            Next


            yPos = yPos + 40
            ' The readable form of the code is printed 40 below the line the bars start from.
            e.Graphics.DrawString(Local & terminal & sesio & Numero & Total, printFont3, Brushes.Black, 50, yPos)
        End If
        yPos = yPos + 10
        ' The ticket is always one page.
        e.HasMorePages = False


    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closing this way hides the form and saves nothing.
        Me.Hide()
    End Sub

    Private Sub fechalistados2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.Click
        MC2.Visible = True

    End Sub

    Private Sub fechalistados2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechalistados2.KeyPress
        ' Setting the key to an empty string turns it into a null character, so typing never edits
        ' the date and only the calendar fills it.
        e.KeyChar = ""
    End Sub

    Private Sub fechalistados2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechalistados2.TextChanged

    End Sub

    Private Sub MC2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateChanged

        ' Both calendar events write the same yyyy-MM-dd format that guardar_vale stores and the
        ' ticket prints.
        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub

    Private Sub MC2_DateSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC2.DateSelected

        fechalistados2.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub

    Private Sub MC2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC2.LostFocus

        ' The calendar stays visible only until it loses focus after fechalistados2 is clicked.
        MC2.Visible = False
    End Sub
End Class
