' Edits one work calendar and keeps the selected calendar, the code box and the grid in step.
' Choosing a name in calendario or typing a four-character code in cod_calendario asks form1 to
' load that calendar. Either box falling back to its placeholder ("Seleccione Calendario" or
' "0000") clears datagrid1 and disables Button14. The op_0 to op_9 swatches set the colour and
' description held in color_a_insertar and descripcion_q_Se_inserta. The numbered buttons have
' form1 fill a time slot and then open Modificar_tramo_horario modally, and the remaining buttons
' save, save as a new calendar, or hide the form.
Imports MySql.Data.MySqlClient
Partial Public Class Calendario_Laboral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renames the calendar whose code is shown in cod_calendario. Both the name and the code are
    ''' bound as parameters, so quotes in the name are stored as data. An existing connection is
    ''' closed first because MySqlConnection.Open throws on a connection that is already open.
    ''' </summary>
    Public Sub actualizar_nombre_calendario(ByVal nuevo As String)

        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()

        End If

        form1.dbCon.Open()
        Dim txt_cmbd As String

        ' The SQL text is built only from fixed literals; the caller's values reach the server
        ' through @nuevo and @codigo.
        txt_cmbd = "update " + "LISTADO_calendarioS" & " set " & "NOMBRE_CALENDARIO" & " = @nuevo" & " where " & "codigo_calendario" & " = @codigo;"

        Dim cmdDB As New MySqlCommand(txt_cmbd)
        cmdDB.Parameters.AddWithValue("@nuevo", nuevo)
        cmdDB.Parameters.AddWithValue("@codigo", cod_calendario.Text)
        cmdDB.CommandType = CommandType.Text
        cmdDB.Connection = form1.dbCon
        ' The Finally block closes the shared form1 connection and disposes the command even when
        ' the update throws. The exception still propagates to the caller.
        Try
            cmdDB.ExecuteNonQuery()
        Finally
            form1.dbCon.Close()
            cmdDB.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Runs COLOREAR once and then disables itself, so later ticks do not repeat it until something
    ''' enables Timer1 again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        COLOREAR()
        Timer1.Enabled = False
    End Sub

    Private Sub calendario_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles calendario.KeyPress

    End Sub


    ''' <summary>
    ''' The placeholder text means no calendar is chosen. Any other text is treated as a calendar
    ''' name and loaded through form1.
    ''' </summary>
    Private Sub calendario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendario.SelectedIndexChanged
        Try
            If calendario.Text <> "Seleccione Calendario" Then
                ' Refresh paints the wait label before the synchronous load blocks the UI thread.
                ' Without it the label would not appear until the load had finished.
                espere.Visible = True
                Me.Refresh()
                form1.busqu_calendarios_calendario_nombre(calendario.Text)
                Button14.Enabled = True
                espere.Visible = False
            Else
                ' Setting "0000" raises cod_calendario_TextChanged when the text actually changes,
                ' and that handler takes its reset branch as well.
                cod_calendario.Text = "0000"
                datagrid1.DataSource = Nothing

                Button14.Enabled = False
            End If

        Catch ex As Exception
            espere.Visible = False
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub cod_calendario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_calendario.TextChanged

        ' Only a code of exactly four characters other than "0000" loads a calendar. For example,
        ' "0012" loads, while "12", "00123" or "0000" reset the form.
        If Len(cod_calendario.Text) = 4 And cod_calendario.Text <> "0000" Then
            form1.busqu_calendario_calendario(cod_calendario.Text)
            Button14.Enabled = True
        Else
            ' Writing the placeholder back keeps the name box consistent with a code that selects
            ' nothing.
            calendario.Text = "Seleccione Calendario"
            ' A clicked day scrolls Mono's grid to its column, and Mono keeps that scroll once the
            ' columns are gone, so its next paint indexes a removed column: back to the first cell.
            If datagrid1.RowCount > 0 Then datagrid1.CurrentCell = datagrid1(0, 0)
            datagrid1.DataSource = Nothing

            Button14.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance and its loaded calendar remain for the
    ''' next time it is shown. Both panels are hidden first.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Panel1.Visible = False
        Panel2.Visible = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' A swatch click copies its back colour and its matching desc_op label text into the insertion
    ''' preview. op_1 to op_9 repeat this pattern with their own controls.
    ''' </summary>
    Private Sub op_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_0.Click
        color_a_insertar.BackColor = op_0.BackColor
        descripcion_q_Se_inserta.Text = desc_op_0.Text
    End Sub

    Private Sub op_0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_0.LostFocus
    End Sub

    Private Sub op_0_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_0.Paint

    End Sub

    Private Sub op_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_1.Click
        color_a_insertar.BackColor = op_1.BackColor
        descripcion_q_Se_inserta.Text = desc_op_1.Text
    End Sub

    Private Sub op_1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_1.Paint

    End Sub

    Private Sub op_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_2.Click
        color_a_insertar.BackColor = op_2.BackColor
        descripcion_q_Se_inserta.Text = desc_op_2.Text
    End Sub

    Private Sub op_2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_2.Paint

    End Sub

    Private Sub op_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_3.Click
        color_a_insertar.BackColor = op_3.BackColor
        descripcion_q_Se_inserta.Text = desc_op_3.Text
    End Sub

    Private Sub op_3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_3.Paint

    End Sub

    Private Sub op_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_4.Click
        color_a_insertar.BackColor = op_4.BackColor
        descripcion_q_Se_inserta.Text = desc_op_4.Text
    End Sub

    Private Sub op_4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_4.Paint

    End Sub

    Private Sub op_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_5.Click
        color_a_insertar.BackColor = op_5.BackColor
        descripcion_q_Se_inserta.Text = desc_op_5.Text
    End Sub

    Private Sub op_5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_5.Paint

    End Sub


    Private Sub op_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_6.Click
        color_a_insertar.BackColor = op_6.BackColor
        descripcion_q_Se_inserta.Text = desc_op_6.Text
    End Sub

    Private Sub op_6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_6.Paint

    End Sub

    Private Sub op_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_7.Click
        color_a_insertar.BackColor = op_7.BackColor
        descripcion_q_Se_inserta.Text = desc_op_7.Text
    End Sub

    Private Sub op_7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_7.Paint

    End Sub

    Private Sub op_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_8.Click
        color_a_insertar.BackColor = op_8.BackColor
        descripcion_q_Se_inserta.Text = desc_op_8.Text
    End Sub

    Private Sub op_8_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_8.Paint

    End Sub

    Private Sub op_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_9.Click
        color_a_insertar.BackColor = op_9.BackColor
        descripcion_q_Se_inserta.Text = desc_op_9.Text
    End Sub

    Private Sub op_9_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_9.Paint

    End Sub

    ''' <summary>
    ''' Each button passes a fixed slot number to form1.llenar_tramo_horario before the dialog
    ''' opens, so the dialog shows that slot's data.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        form1.llenar_tramo_horario(1)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.llenar_tramo_horario(2)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.llenar_tramo_horario(3)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        form1.llenar_tramo_horario(4)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    ''' <summary>
    ''' The slot numbers do not follow the button numbers: Button9 and Button10 give slots 5 and 6,
    ''' while Button5 to Button8 give slots 7 to 10.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        form1.llenar_tramo_horario(5)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        form1.llenar_tramo_horario(6)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        form1.llenar_tramo_horario(7)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        form1.llenar_tramo_horario(8)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        form1.llenar_tramo_horario(9)
        Modificar_tramo_horario.ShowDialog()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        form1.llenar_tramo_horario(10)
        Modificar_tramo_horario.ShowDialog()

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The wait label is shown and painted before guardar runs. This gives the user feedback
        ' during the blocking save.
        espere.Visible = True
        Me.Refresh()
        guardar()
        ' The notification records the current code and the selected calendar item. The literal
        ' "0" is passed as the second argument.
        form1.insertar_notificacion("Guardado cambios en calendario laboral   '" + cod_calendario.Text + " - " + calendario.SelectedItem.ToString, "0")
        espere.Visible = False
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        ' The code comes from form1.ultcalendario and is left-padded with zeros to four
        ' characters. For example, "7" becomes "0007", which matches the four-character rule in
        ' cod_calendario_TextChanged. Longer values are left unchanged.
        Guardar_como_Nuevo_Calendario.cod_calendario.Text = form1.ultcalendario()
        While Len(Guardar_como_Nuevo_Calendario.cod_calendario.Text) < 4

            Guardar_como_Nuevo_Calendario.cod_calendario.Text = "0" + Guardar_como_Nuevo_Calendario.cod_calendario.Text

        End While
        ' The new calendar's proposed name is the current name with "_Nuevo" appended, and the
        ' year is copied across.
        Guardar_como_Nuevo_Calendario.calendario.Text = calendario.Text + "_Nuevo"
        Guardar_como_Nuevo_Calendario.año_Calendario.Text = año_Calendario.Text
        Guardar_como_Nuevo_Calendario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closing also hides Panel1 and Panel2, so they start hidden the next time this form is shown.
    ''' </summary>
    Private Sub Calendario_Laboral_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Panel1.Visible = False
        Panel2.Visible = False
    End Sub

    Private Sub Calendario_Laboral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
