' Books machines and manages existing machine reservations. Choosing a machine type in ComboBox2
' fills the machine list through form1, and choosing a machine in ComboBox3 loads its row from the
' MySQL maquinas table. Button9 checks the user's sanction count and the machine's capacity before
' Button10 can save the booking through form1, which can be followed by a printed ticket. The
' buttons must be used in order: Button9 becomes enabled only once id_usu changes from "-", and
' Button10 only after a passing check. Button1, Button3 and Button10 disable both again. The
' reservation list in datagrid2 is filled by form1, and this form uses it to mark attendance and
' issue sanctions.
Imports MySql.Data.MySqlClient
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing.Text.TextRenderingHint
Public Class Reservas_maquinas

    ''' <summary>
    ''' Shows Panel1, hides Panel2 and puts the new-reservation fields back to their placeholders,
    ''' so a half-filled booking cannot be saved later.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = True
        Panel2.Visible = False

        Button10.Enabled = False
        aviso.Visible = False
        aviso2.Visible = False
        ComboBox2.SelectedItem = 0
        ComboBox2.SelectedItem = 0
        Button9.Enabled = False
        ' Default time written by every reset path, and printed on the ticket followed by ":00".
        hora.Text = "0800"
        id_usu.Text = "-"
        usu.Text = "-"
        apell_usu.Text = "-"
    End Sub

    Private Sub fechareservas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fechareservas.Click
        mc2.Visible = True
    End Sub
    ''' <summary>
    ''' Replaces each typed character, so the date text only changes through the mc2 calendar or
    ''' Button4.
    ''' </summary>
    Private Sub fechareservas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fechareservas.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub mc2_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles mc2.DateChanged
        ' The yyyy-MM-dd format keeps this field in the same form as the one Button4 writes.
        fechareservas.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub
    ''' <summary>
    ''' The calendar stays open only while it has focus, and each click on fechareservas reopens it.
    ''' </summary>
    Private Sub mc2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mc2.LostFocus
        mc2.Visible = False

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        fechareservas.Text = Now.ToString("yyyy-MM-dd")
    End Sub

    ''' <summary>
    ''' Same reset as Button1, then hides the form instead of closing it, so the same instance can
    ''' be shown again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Button10.Enabled = False
        aviso.Visible = False
        aviso2.Visible = False
        ComboBox2.SelectedItem = 0
        ComboBox2.SelectedItem = 0
        Button9.Enabled = False
        hora.Text = "0800"
        id_usu.Text = "-"
        usu.Text = "-"
        apell_usu.Text = "-"
        Me.Hide()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' ComboBox1 index 0 selects the listing of every machine; any other index uses the other
        ' form1 listing method.
        If ComboBox1.SelectedIndex <> 0 Then
            form1.showgridreservas_maquinas()
        Else
            form1.showgridreservas_todos_maquinas()

        End If

    End Sub

    ''' <summary>
    ''' Marks attendance for each grid row whose first cell is selected, passing that cell's value
    ''' to form1, then reloads the grid the same way Button8 does.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim n, i As Integer
        ' RowCount - 1 is the last row index, so the loop visits every row; an empty grid gives -1
        ' and the loop runs zero times.
        n = datagrid2.RowCount - 1

        For i = 0 To n

            If datagrid2.Rows(i).Cells(0).Selected = True Then
                form1.UPDATE_asistio_reserva_maquina(datagrid2.Rows(i).Cells(0).Value.ToString)
            End If

        Next
        If ComboBox1.SelectedIndex <> 0 Then
            form1.showgridreservas_maquinas()
        Else
            form1.showgridreservas_todos_maquinas()

        End If
    End Sub

    ''' <summary>
    ''' Issues a sanction for each row painted red, but only when form1.ex_sancion returns 0 for
    ''' that row's first-column value, so pressing the button twice does not add a second sanction
    ''' for the same row.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim n, i As Integer
        n = datagrid2.RowCount - 1


        For i = 0 To n

            If datagrid2.Rows(i).DefaultCellStyle.BackColor = Color.Red Then

                If form1.ex_sancion(datagrid2.Rows(i).Cells(0).Value) = 0 Then

                    ' Passes columns 1 and 2 plus the column 0 value, the same value that was
                    ' given to ex_sancion.
                    form1.Añadir_sancion(datagrid2.Rows(i).Cells(1).Value, datagrid2.Rows(i).Cells(2).Value, datagrid2.Rows(i).Cells(0).Value)
                End If
            End If
        Next
        ' Shown even when no row was red, so it does not mean a sanction was added.
        MsgBox("Sanciones Realizadas")

    End Sub

    ''' <summary>
    ''' Opens the new-reservation panel with today's date already filled in, in the same yyyy-MM-dd
    ''' form the calendar writes.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel1.Visible = False
        Panel2.Visible = True
        fecha_n_reserva.Text = Microsoft.VisualBasic.Format(Now.Date, "yyyy-MM-dd")
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Mono clears the selection on SelectedItem = 0 (the resets below), where .NET left it.
        If ComboBox2.SelectedIndex < 0 Then Exit Sub

        Dim letra_un As String
        Dim i As Integer
        Dim tipo_maquina As String

        ' Takes the text before the first space as the machine type; for example, "5 Cinta" gives
        ' "5".
        For i = 1 To Len(ComboBox2.SelectedItem.ToString)
            letra_un = Microsoft.VisualBasic.Mid(ComboBox2.SelectedItem.ToString, i, 1)

            If letra_un = " " Then
                tipo_maquina = Microsoft.VisualBasic.Mid(ComboBox2.SelectedItem.ToString, 1, i - 1)
                Exit For
            End If


        Next
        ' The reserved minutes come from the type, not from the machine, and the ticket prints
        ' this value.
        min_reserva.Text = form1.minutos_tipos_maquinas_reservar_kiosko(tipo_maquina)


        ' Refills the machine list for this type, which in turn fires ComboBox3's selection
        ' handler.
        form1.llenar_maquinas(tipo_maquina)

    End Sub

    Private Sub MC1_DateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MC1.DateChanged
        fecha_n_reserva.Text = e.Start.ToString("yyyy-MM-dd")

    End Sub
    Private Sub fecha_n_reserva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecha_n_reserva.Click
        MC1.Visible = True
    End Sub

    ''' <summary>
    ''' Same key suppression as fechareservas, so the date only comes from MC1 or from Button2.
    ''' </summary>
    Private Sub fecha_n_reserva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles fecha_n_reserva.KeyPress
        e.KeyChar = ""
    End Sub
    Private Sub fecha_n_reserva_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fecha_n_reserva.TextChanged


    End Sub
    Private Sub MC1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC1.LostFocus
        MC1.Visible = False
    End Sub

    ''' <summary>
    ''' Tags the shared search dialog with "Reserva_maquina" before opening it modally.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        busqu_cli.tipo_consulta = "Reserva_maquina"
        busqu_cli.ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks in two steps. A user whose sanction count n_sanc exceeds opciones.max_sanciones is
    ''' refused without the capacity check. Otherwise the booking is accepted when existing
    ''' reservations plus Personas stay within usuarios_limite.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        ' Strictly greater than: a user with exactly max_sanciones sanctions still passes.
        If Int(n_sanc.Text) > Int(opciones.max_sanciones.Text) Then
            aviso.Text = "No Disponible"
            aviso.ForeColor = Color.DarkRed
            aviso.Visible = True
            aviso2.Text = "El usuario sobrepaso las sanciones permitidas este mes"
            aviso2.ForeColor = Color.DarkRed
            aviso2.Visible = True
            Button10.Enabled = False

        Else
            ' With a limit of 3, 2 existing reservations and Personas 1, the check is 3 > 3, which
            ' is false, so the booking is available.
            If form1.comprobar_disponibilidad_maquinas_manual() + Int(Personas.Text) > Int(usuarios_limite.Text) Then
                aviso.Text = "No Disponible"
                aviso.ForeColor = Color.DarkRed
                aviso.Visible = True
                aviso2.Text = "Pruebe con otra hora o maquina"
                aviso2.ForeColor = Color.DarkRed
                aviso2.Visible = True
                Button10.Enabled = False
            Else
                aviso.Text = "Disponible"
                aviso.ForeColor = Color.DarkGreen
                aviso.Visible = True
                aviso2.Visible = False
                Button10.Enabled = True

            End If
            ' Counters are refreshed whether or not the check passed; with the example above,
            ' n_reser shows 2 and n_dispo shows 1.
            n_reser.Text = form1.comprobar_disponibilidad_maquinas_manual()
            n_dispo.Text = Int(usuarios_limite.Text) - form1.comprobar_disponibilidad_maquinas_manual()
        End If
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim letra_un As String
        Dim i As Integer
        Dim id_maquina As String

        ' Same first-space split as ComboBox2; the leading token is the machine ID passed to
        ' cargar_datos.
        For i = 1 To Len(ComboBox3.SelectedItem.ToString)
            letra_un = Microsoft.VisualBasic.Mid(ComboBox3.SelectedItem.ToString, i, 1)

            If letra_un = " " Then
                id_maquina = Microsoft.VisualBasic.Mid(ComboBox3.SelectedItem.ToString, 1, i - 1)
                Exit For
            End If


        Next
        cargar_datos(id_maquina)
    End Sub

    ''' <summary>
    ''' Resets the machine fields, then fills them from the maquinas row with the given ID using its
    ''' own open and close of form1.dbCon3. The capacity resets to "1" rather than "-" so that
    ''' Button9's Int(usuarios_limite.Text) still has a number when no row matches.
    ''' </summary>
    Public Sub cargar_datos(ByVal id_maquina As String)
        If id_maquina = "" Then Exit Sub 'cuando vaciamos combos...

        cod.Text = "-"
        descripcion.Text = "-"
        nu_maquina.Text = "-"
        usuarios_limite.Text = "1"
        tipo_maquina.Text = "-"
        n_reser.Text = "-"
        n_dispo.Text = "-"

        Dim sqlCommand As MySqlCommand
        Dim sqlReader As IDataReader
        Dim sqlQuery As String


        If form1.dbCon3 IsNot Nothing Then
            form1.dbCon3.Close()
        End If
        form1.dbCon3.Open()


        sqlCommand = New MySqlCommand

        sqlCommand.Connection = form1.dbCon3
        sqlQuery = "SELECT * FROM `maquinas` WHERE `ID`=@id;"

        sqlCommand.CommandText = sqlQuery
        sqlCommand.CommandType = CommandType.Text
        ' The ID is sent as a parameter instead of being joined into the SQL text.
        sqlCommand.Parameters.AddWithValue("@id", id_maquina)

        sqlReader = sqlCommand.ExecuteReader()

        ' If several rows matched, the fields would hold the last one read.
        While sqlReader.Read

            cod.Text = sqlReader("id")
            descripcion.Text = sqlReader("descripcion")
            nu_maquina.Text = sqlReader("N_maquina")
            usuarios_limite.Text = sqlReader("usuarios")
            ' A tipo_maquina value that Int cannot convert is skipped, leaving "-" in the field.
            Try
                tipo_maquina.Text = Int(sqlReader("tipo_maquina"))

            Catch

            End Try

        End While


        form1.dbCon3.Close()

    End Sub

    ''' <summary>
    ''' Saves through form1 first, so the reservation is stored whether or not the ticket is
    ''' printed. Afterwards it returns to Panel1 and runs the reset, which also clears the n_reser
    ''' and n_dispo counters.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        form1.Guardar_reserva_maquina_manual()
        If MsgBox("¿Desea Imprimir la Reserva ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) = MsgBoxResult.Yes Then
            imprimir()
        Else
        End If


        Panel1.Visible = True
        Panel2.Visible = False

        Button10.Enabled = False
        Button9.Enabled = False
        aviso.Visible = False
        aviso2.Visible = False
        ComboBox2.SelectedItem = 0
        ComboBox2.SelectedItem = 0
        n_reser.Text = "-"
        n_dispo.Text = "-"
        hora.Text = "0800"
        id_usu.Text = "-"
        usu.Text = "-"
        apell_usu.Text = "-"
    End Sub

    ''' <summary>
    ''' A new PrintDocument is built on each call and sent to its default printer; Print raises
    ''' prt_PrintPage for the page.
    ''' </summary>
    Sub imprimir()


        Dim prt = New PrintDocument


        AddHandler prt.PrintPage, AddressOf prt_PrintPage

        prt.Print()

    End Sub
    ''' <summary>
    ''' Draws the whole ticket on one page in a single column at x 10, moving yPos down by 15 units
    ''' per line. Text comes from this form's fields, from form1 and tpv, and from up to eight
    ''' promotional settings.
    ''' </summary>
    Private Sub prt_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim impri As Boolean = True

        Dim yPos As Single = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim arialFont2 As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim arialFont As Font = New Font("Arial", 26, FontStyle.Bold)
        Dim arialFont3 As Font = New Font("Arial", 6, FontStyle.Regular)

        ' The logo is drawn only when impri_image is "1". The left offset centres its drawn
        ' width, 100 or 200 whatever the source size, in 270 units: 85 or 35.
        If tpv.impri_image.Text = "1" Then
            Dim ancho As Integer = tpv.PictureBox3.Image.Width
            Dim alto As Integer = 100

            If tpv.impri_image_200.Text <> "1" Then
                Dim marge As Integer = ((270 - 100) / 2)

                e.Graphics.DrawImage(tpv.PictureBox3.Image, marge, 10, 100, 100)
            Else
                Dim marge As Integer = ((270 - 200) / 2)
                e.Graphics.DrawImage(tpv.PictureBox3.Image, marge, 10, 200, 100)
            End If
            ' With a logo drawn from y 10 to 110, text starts at 120, leaving a gap of 10; without
            ' a logo it starts at 10.
            yPos = alto + 20
        Else
            yPos = 10
        End If

        Dim linesPerPage As Single = 0

        ' Calculate the number of lines per page.
        arialFont = arialFont2
        ' From here on arialFont is the 8-point regular font, so all lines drawn with it share
        ' that size.
        linesPerPage = arialFont.GetHeight(e.Graphics)

        'tamano letra titulo
        Dim fontTitle As New Font("Arial", 8, FontStyle.Regular)
        Dim fontTotal As New Font("Arial", 5, FontStyle.Regular)

        ' Imprime titulo
        e.Graphics.DrawString("Reserva de Maquina", fontTitle, Brushes.Black, 10, yPos)
        topMargin = topMargin + (fontTitle.GetHeight(e.Graphics))
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)
        e.Graphics.DrawString(form1.Nlocal.Text + " - " & tpv.Ntpv.Text, arialFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)
        ' Imprime fecha del sistema 
        e.Graphics.DrawString((Now).ToString, arialFont, Brushes.Black, 10, yPos)

        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)
        ' Imprime nombre de empresa 

        e.Graphics.DrawString(tpv.nempresa.Text, arialFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)
        ' Imprime numero de empresa 

        e.Graphics.DrawString("NIF: " & tpv.nif.Text, arialFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)
        ' imprime direccion de la empresa

        e.Graphics.DrawString(tpv.direccion.Text, arialFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        ' imprimir telefono empresa 

        e.Graphics.DrawString("TFNO: " & tpv.telefono.Text, arialFont, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        ' imprimir cliente 
        e.Graphics.DrawString("Tipo de Maquina:", fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        ' Prints the full combo text, including what follows the type token split off in
        ' ComboBox2's handler.
        e.Graphics.DrawString(ComboBox2.SelectedItem, fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString("Maquina:", fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString(ComboBox3.SelectedItem, fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString("Datos de Reserva", fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString(usu.Text, fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString(apell_usu.Text, fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        ' Uses the reservation's own date and time, whereas the line drawn with Now shows when the
        ' ticket was printed.
        e.Graphics.DrawString("El dia " & fecha_n_reserva.Text & " a las " & hora.Text & ":00", fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString("Tiempo reservado: " & min_reserva.Text & " minutos", fontTitle, Brushes.Black, 10, yPos)
        yPos = yPos + 15
        topMargin = topMargin + (linesPerPage)

        e.Graphics.DrawString("Si no asiste a la reserva puede ser sancionado.", fontTotal, Brushes.Black, 10, yPos)

        yPos = yPos + 5
        yPos = yPos + 15
        'textos promocionales

        If My.Settings.tp1 <> "" Then
            e.Graphics.DrawString(My.Settings.tp1, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp2 <> "" Then
            e.Graphics.DrawString(My.Settings.tp2, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp3 <> "" Then
            e.Graphics.DrawString(My.Settings.tp3, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp4 <> "" Then
            e.Graphics.DrawString(My.Settings.tp4, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp5 <> "" Then
            e.Graphics.DrawString(My.Settings.tp5, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp6 <> "" Then
            e.Graphics.DrawString(My.Settings.tp6, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp7 <> "" Then
            e.Graphics.DrawString(My.Settings.tp7, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If
        If My.Settings.tp8 <> "" Then
            e.Graphics.DrawString(My.Settings.tp8, arialFont, Brushes.Black, 5, yPos)
            yPos = yPos + 15
        Else
        End If

        e.Graphics.DrawString("GarriNo PRO 2  v." & form1.ver.Text, fontTotal, Brushes.Black, 10, yPos)

        yPos = yPos + 10

        'corta papel
        If My.Settings.impr_ticket_enri = False Then

            yPos = yPos + 150
            e.Graphics.DrawString(".", fontTotal, Brushes.Black, 100, yPos)
        ElseIf My.Settings.impr_ticket_enri = impri Then

        End If

        yPos = yPos + 10
        ' False ends the print job after this one page.
        e.HasMorePages = False
        Exit Sub
    End Sub
    Private Sub Reservas_maquinas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub id_usu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles id_usu.Click

    End Sub

    ''' <summary>
    ''' This only enables Button9; the reset paths in Button1, Button3 and Button10 disable it again.
    ''' </summary>
    Private Sub id_usu_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles id_usu.TextChanged
        ' "-" is the placeholder the reset paths write, so any other value means a user has been
        ' filled in.
        If id_usu.Text <> "-" Then
            Button9.Enabled = True
        End If

    End Sub

    Private Sub hora_MaskInputRejected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles hora.MaskInputRejected

    End Sub
End Class
