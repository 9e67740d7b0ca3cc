' Event handlers for the labour-calendar form. They print the calendar, open the time-slot editor,
' pick a paint colour, recolour selected cells of datagrid1, and read or write calendar rows in
' MySQL. The op_* handlers copy a swatch's colour and description into color_a_insertar and
' descripcion_q_Se_inserta, and Button22 then paints selected grid cells with that colour, so a
' swatch should be picked first. Database routines share form1.dbCon: each one closes it if it
' exists, opens it, runs parameterized commands and closes it again. Time-slot buttons pass a
' fixed slot number to form1 before showing Modificar_tramo_horario modally.
Imports MySql.Data.MySqlClient

Imports NBioBSPCOMLib
Partial Public Class Calendario_Laboral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the current calendar in landscape and records a notification naming the selected
    ''' calendar.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        espere.Visible = True
        ' Refresh forces the wait indicator to paint before Print blocks the UI thread.
        Refresh()
        ' The landscape setting must be in place before Print, because the page settings are read
        ' when printing starts.
        PrintDocument1.DefaultPageSettings.Landscape = True
        PrintDocument1.Print()
        ' calendario.SelectedItem is dereferenced here, so a calendar must be selected, or
        ' ToString fails after the page has already printed.
        form1.insertar_notificacion("Impreso calendario " & calendario.SelectedItem.ToString, "0")

        espere.Visible = False
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' The slot number is loaded through form1 first, so the dialog opens already holding that
        ' slot; ShowDialog then blocks until the editor is closed.
        form1.llenar_tramo_horario(11) 'mañana
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        form1.llenar_tramo_horario(12) 'tarde
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        form1.llenar_tramo_horario(13) 'tarde noche
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        form1.llenar_tramo_horario(14) 'noche
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub op_a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_a.Click
        ' The colour copied here is the one Button22 later paints into selected grid cells, and
        ' the description is shown beside it as the current choice.
        color_a_insertar.BackColor = op_a.BackColor
        descripcion_q_Se_inserta.Text = desc_op_a.Text

    End Sub

    Private Sub op_a_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_a.Paint

    End Sub

    Private Sub op_b_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_b.Click
        color_a_insertar.BackColor = op_b.BackColor
        descripcion_q_Se_inserta.Text = desc_op_b.Text

    End Sub

    Private Sub op_b_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_b.Paint

    End Sub

    Private Sub op_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_c.Click
        color_a_insertar.BackColor = op_c.BackColor
        descripcion_q_Se_inserta.Text = desc_op_c.Text

    End Sub

    Private Sub op_c_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_c.Paint

    End Sub

    Private Sub op_d_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_d.Click
        color_a_insertar.BackColor = op_d.BackColor
        descripcion_q_Se_inserta.Text = desc_op_d.Text

    End Sub

    Private Sub op_d_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_d.Paint

    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' The migration list is filled before the dialog opens, so the modal window shows current
        ' data.
        form1.llenar_listado_calendarios_migrar()
        migracion_calendario.ShowDialog()

    End Sub

    ''' <summary>
    ''' After a Yes/No confirmation, this deletes the calendar in two steps, then logs the deletion
    ''' and reloads the calendar list.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim resp = MsgBox("¿Esta seguro de que desea eliminar el calendario Codigo " & cod_calendario.Text & " - " & calendario.Text & " del año " & año_Calendario.Text & "?", vbYesNo + vbCritical)
        If resp = vbYes Then
            Dim sqlConsult As String
            ' An existing connection is closed first so that Open below starts from a closed state
            ' whatever the previous routine left behind.
            If (form1.dbCon Is Nothing) = False Then
                form1.dbCon.Close()
            End If


            form1.dbCon.Open()
            ' This removes only the calendario rows for this code and this year, for example code
            ' 5 and year 2024, leaving other years of code 5 in place.
            sqlConsult = "Delete from calendario where (CODIGO_CALENDARIO = @codigo) and (ANO = @ano);"

            Dim dbComm As MySqlCommand
            dbComm = New MySqlCommand
            With dbComm
                .CommandText = sqlConsult
                .CommandType = CommandType.Text
                .Connection = form1.dbCon
                .Parameters.AddWithValue("@codigo", cod_calendario.Text)
                .Parameters.AddWithValue("@ano", año_Calendario.Text)
                .ExecuteNonQuery()
            End With
            Dim dbComm3 As MySqlCommand
            Dim sqlConsult3 As String
            ' This second delete filters by code alone, so every LISTADO_calendarioS row with that
            ' code is removed, whatever its year.
            sqlConsult3 = "Delete from LISTADO_calendarioS  where codigo_calendario = @codigo;"

            dbComm3 = New MySqlCommand
            With dbComm3
                .CommandText = sqlConsult3
                .CommandType = CommandType.Text
                .Connection = form1.dbCon
                .Parameters.AddWithValue("@codigo", cod_calendario.Text)
                .ExecuteNonQuery()
            End With
            ' The connection is closed before the message box and the list reload, because
            ' llenar_listado_calendarios may use the same shared connection.
            form1.dbCon.Close()

            MsgBox("Calendario eliminado")
            ' Like the print handler, this reads calendario.SelectedItem, so it needs a selected
            ' item.
            form1.insertar_notificacion("Eliminado calendario  '" & cod_calendario.Text & " - " & calendario.SelectedItem.ToString, "0")
            form1.llenar_listado_calendarios()

        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Toggling the check box reloads the list through form1, so whatever filter the box drives
        ' takes effect immediately.
        form1.llenar_listado_calendarios()
    End Sub
    ''' <summary>
    ''' Paints the chosen colour into selected cells of the 12-row grid, one row per month, checking
    ''' only odd columns 1, 3, …, 79 (40 cells per row).
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        espere.Visible = True
        Refresh()
        Dim y As Integer
        Dim x As Integer

        For y = 0 To 11
            ' Step 2 from 1 visits only the odd column indices, so a selected cell at column 2 is
            ' never recoloured; the grid needs at least 80 columns and 12 rows, or the indexing
            ' throws.
            For x = 1 To 80 Step 2
                ' Cells whose background is white are skipped. For example, a selected cell at row
                ' 0, column 3 with a coloured background takes color_a_insertar.BackColor, while a
                ' selected white cell stays white.
                If datagrid1.Rows(y).Cells(x).Selected = True And datagrid1.Rows(y).Cells(x).Style.BackColor <> Color.White Then
                    datagrid1.Rows(y).Cells(x).Style.BackColor = color_a_insertar.BackColor
                End If

            Next

        Next
        espere.Visible = False
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' Both panels together form the event-editing area, and Button24 hides them again after
        ' saving.
        Panel1.Visible = True
        Panel2.Visible = True
    End Sub
    ''' <summary>
    ''' Writes the event fields from the four text boxes onto every LISTADO_calendarios row with the
    ''' current calendar code.
    ''' </summary>
    Sub actualizar_evento_calendario()
        Dim sqlConsult As String
        Dim dbComm As MySqlCommand

        If (form1.dbCon Is Nothing) = False Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        sqlConsult = "update LISTADO_calendarios set competicion_Evento = @competicion, descripcion_Evento = @descripcion,fecha_Evento = @fecha,hora_Evento = @hora where codigo_calendario = @codigo;"

        dbComm = New MySqlCommand
        With dbComm
            .CommandText = sqlConsult
            .CommandType = CommandType.Text
            .Connection = form1.dbCon
            .Parameters.AddWithValue("@competicion", compe_event.Text)
            .Parameters.AddWithValue("@descripcion", desc_Event.Text)
            ' Date and time are sent as the raw text-box strings, so their format is whatever the
            ' user typed.
            .Parameters.AddWithValue("@fecha", fech_Event.Text)
            .Parameters.AddWithValue("@hora", hora_Event.Text)
            .Parameters.AddWithValue("@codigo", cod_calendario.Text)
            .ExecuteNonQuery()
        End With

        form1.dbCon.Close()
    End Sub
    ''' <summary>
    ''' The event is saved before the panels are hidden, so an exception in the update leaves the
    ''' editing panels open.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        actualizar_evento_calendario()

        Panel1.Visible = False
        Panel2.Visible = False
    End Sub
    ''' <summary>
    ''' Sets numero_ultima_entrada_evento to '0' for all LISTADO_calendarios rows of the current
    ''' code; running it twice gives the same result.
    ''' </summary>
    Sub reset_n_entrada_evento_calendario()
        Dim sqlConsult As String
        Dim dbComm As MySqlCommand

        If (form1.dbCon Is Nothing) = False Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        ' The zero is written as a quoted string literal, and only the code is parameterized.
        sqlConsult = "update LISTADO_calendarios set numero_ultima_entrada_evento = '0' where codigo_calendario = @codigo;"

        dbComm = New MySqlCommand
        With dbComm
            .CommandText = sqlConsult
            .CommandType = CommandType.Text
            .Connection = form1.dbCon
            .Parameters.AddWithValue("@codigo", cod_calendario.Text)
            .ExecuteNonQuery()
        End With

        form1.dbCon.Close()
    End Sub
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        reset_n_entrada_evento_calendario()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        form1.llenar_tramo_horario(15) 'enfermo
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        form1.llenar_tramo_horario(16) 'falta justificada
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        form1.llenar_tramo_horario(17) 'deber
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        form1.llenar_tramo_horario(18) 'hvacaciones
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        form1.llenar_tramo_horario(19) 's/u
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        form1.llenar_tramo_horario(20) 'tarde antes
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        form1.llenar_tramo_horario(21) 'noche antes
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        form1.llenar_tramo_horario(22) 'libre
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' Buttons 34 to 39 follow the same pattern with slot numbers 23 to 28: load the slot
        ' through form1, then open the editor modally.
        form1.llenar_tramo_horario(23)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        form1.llenar_tramo_horario(24)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        form1.llenar_tramo_horario(25)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        form1.llenar_tramo_horario(26)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        form1.llenar_tramo_horario(27)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        form1.llenar_tramo_horario(28)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub op_e_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_e.Click
        color_a_insertar.BackColor = op_e.BackColor
        descripcion_q_Se_inserta.Text = desc_op_e.Text


    End Sub
    Private Sub op_e_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_e.Paint

    End Sub

    Private Sub op_f_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_f.Click
        ' Swatches e to r behave like op_a, each pairing its own back colour with the text of its
        ' desc_op_* label.
        color_a_insertar.BackColor = op_f.BackColor
        descripcion_q_Se_inserta.Text = desc_op_f.Text
    End Sub

    Private Sub op_g_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_g.Click
        color_a_insertar.BackColor = op_g.BackColor
        descripcion_q_Se_inserta.Text = desc_op_g.Text
    End Sub

    Private Sub op_h_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_h.Click
        color_a_insertar.BackColor = op_h.BackColor
        descripcion_q_Se_inserta.Text = desc_op_h.Text
    End Sub

    Private Sub op_i_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_i.Click
        color_a_insertar.BackColor = op_i.BackColor
        descripcion_q_Se_inserta.Text = desc_op_i.Text
    End Sub

    Private Sub op_j_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_j.Click
        color_a_insertar.BackColor = op_j.BackColor
        descripcion_q_Se_inserta.Text = desc_op_j.Text
    End Sub

    Private Sub op_k_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_k.Click
        color_a_insertar.BackColor = op_k.BackColor
        descripcion_q_Se_inserta.Text = desc_op_k.Text
    End Sub

    Private Sub op_l_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_l.Click
        color_a_insertar.BackColor = op_l.BackColor
        descripcion_q_Se_inserta.Text = desc_op_l.Text
    End Sub

    Private Sub op_m_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_m.Click
        color_a_insertar.BackColor = op_m.BackColor
        descripcion_q_Se_inserta.Text = desc_op_m.Text
    End Sub

    Private Sub op_n_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_n.Click
        color_a_insertar.BackColor = op_n.BackColor
        descripcion_q_Se_inserta.Text = desc_op_n.Text
    End Sub

    Private Sub op_o_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_o.Click
        color_a_insertar.BackColor = op_o.BackColor
        descripcion_q_Se_inserta.Text = desc_op_o.Text
    End Sub

    Private Sub op_p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_p.Click
        color_a_insertar.BackColor = op_p.BackColor
        descripcion_q_Se_inserta.Text = desc_op_p.Text
    End Sub

    Private Sub op_q_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_q.Click
        color_a_insertar.BackColor = op_q.BackColor
        descripcion_q_Se_inserta.Text = desc_op_q.Text
    End Sub

    Private Sub op_r_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_r.Click
        color_a_insertar.BackColor = op_r.BackColor
        descripcion_q_Se_inserta.Text = desc_op_r.Text
    End Sub

End Class
