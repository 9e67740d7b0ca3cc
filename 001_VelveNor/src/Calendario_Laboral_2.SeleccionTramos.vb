' Lets the user pick a work calendar by name or four-digit code, choose a colour option to paint
' with, open the time-slot editor for slots 1 to 10, and save the calendar or copy it under a new
' code. Lookups, slot loading, saving and notifications go through form1 and other forms, while
' actualizar_nombre_calendario writes a renamed calendar straight to MySQL over the shared
' form1.dbCon connection. The code box and the name selector keep each other in step: an
' incomplete code or the placeholder name clears the grid and disables Button14. Timer1 acts as a
' one-shot trigger for colorear.
Imports System.Drawing.Color
Imports System.Data
Imports MySql.Data.MySqlClient
Partial Public Class Calendario_Laboral_2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renames the LISTADO_calendarioS row whose codigo_calendario equals the code box text. Both
    ''' values go in as parameters, so quotes in the new name are sent as data rather than as SQL.
    ''' If no row has that code, the update changes nothing and raises no error.
    ''' </summary>
    Public Sub actualizar_nombre_calendario(ByVal nuevo As String)
        ' Closing first means the Open below does not fail on a connection that an earlier call
        ' left open.
        If form1.dbCon Is Nothing = False Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        Dim sqlComm As MySqlCommand
        Dim Sql As String = "update LISTADO_calendarioS set NOMBRE_CALENDARIO = @nuevo where codigo_calendario = @codigo;"
        sqlComm = New MySqlCommand
        sqlComm.CommandText = Sql
        sqlComm.Parameters.AddWithValue("@nuevo", nuevo)
        sqlComm.Parameters.AddWithValue("@codigo", cod_calendario.Text)

        sqlComm.CommandType = CommandType.Text

        sqlComm.Connection = form1.dbCon

        ' If this throws, the Close below is skipped. The next call closes the connection at its
        ' start before reopening it.
        sqlComm.ExecuteNonQuery()

        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Runs colorear once, then switches the timer off. Each new repaint needs Timer1 enabled
    ''' again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        colorear()

        Timer1.Enabled = False
    End Sub

    Private Sub calendario_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    End Sub


    Private Sub calendario_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)


        Try

            ' "Seleccione Calendario" is the placeholder meaning no calendar is chosen. Any other
            ' text is looked up by name.
            If calendario.Text <> "Seleccione Calendario" Then

                espere.Visible = True
                ' Refresh paints the wait indicator before the lookup blocks the UI thread.
                ' Without it, the indicator would never appear.
                Me.Refresh()
                form1.busqu_calendarios_calendario_nombre(calendario.Text)
                Button14.Enabled = True
                espere.Visible = False
            Else

                ' "0000" marks that no calendar is loaded. cod_calendario_TextChanged treats it
                ' the same as an incomplete code.
                cod_calendario.Text = "0000"
                datagrid1.DataSource = Nothing
                Button14.Enabled = False

            End If

        Catch excepcion As Exception

            ' On any failure the form returns to its empty state, with no grid and Button14
            ' disabled, before the message is shown.
            espere.Visible = False
            datagrid1.DataSource = Nothing
            Button14.Enabled = False
            System.Windows.Forms.MessageBox.Show(excepcion.Message)

        End Try

    End Sub

    Private Sub cod_calendario_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' A lookup runs only once the code is exactly four characters and not "0000". Typing
        ' "0012" triggers it on the fourth character, while "001" or "0000" resets the name
        ' selector and clears the grid.
        If (Len(cod_calendario.Text) = 4 And cod_calendario.Text <> "0000") = True Then
            form1.busqu_calendario_calendario(cod_calendario.Text)
            Button14.Enabled = True

        Else

            calendario.Text = "Seleccione Calendario"
            datagrid1.DataSource = Nothing
            Button14.Enabled = False

        End If


    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Panel1.Visible = False
        Panel2.Visible = False
        ' The form is hidden rather than closed, so it keeps its state for the next time it is
        ' shown. The panels are hidden first so they start hidden then.
        Me.Hide()


    End Sub

    ''' <summary>
    ''' op_0_Click selects option 0. Each option click copies that option's colour and description into
    ''' the preview that will be inserted.
    ''' </summary>
    Private Sub op_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_0.BackColor
        descripcion_q_Se_inserta.Text = desc_op_0.Text

    End Sub

    Private Sub op_0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub op_0_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_1.BackColor
        descripcion_q_Se_inserta.Text = desc_op_1.Text

    End Sub

    Private Sub op_1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_2.BackColor
        descripcion_q_Se_inserta.Text = desc_op_2.Text

    End Sub

    Private Sub op_2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_3.BackColor
        descripcion_q_Se_inserta.Text = desc_op_3.Text

    End Sub

    Private Sub op_3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_4.BackColor
        descripcion_q_Se_inserta.Text = desc_op_4.Text

    End Sub

    Private Sub op_4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_5.BackColor
        descripcion_q_Se_inserta.Text = desc_op_5.Text

    End Sub

    Private Sub op_5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_6.BackColor
        descripcion_q_Se_inserta.Text = desc_op_6.Text

    End Sub

    Private Sub op_6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub op_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_7.BackColor
        descripcion_q_Se_inserta.Text = desc_op_7.Text

    End Sub

    Private Sub op_7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' op_8 is the only option whose handlers are attached here by a Handles clause.
    ''' </summary>
    Private Sub op_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles op_8.Click

        color_a_insertar.BackColor = op_8.BackColor
        descripcion_q_Se_inserta.Text = desc_op_8.Text

    End Sub

    Private Sub op_8_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles op_8.Paint

    End Sub

    Private Sub op_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        color_a_insertar.BackColor = op_9.BackColor
        descripcion_q_Se_inserta.Text = desc_op_9.Text

    End Sub

    Private Sub op_9_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Each time-slot button loads one slot into the editor, from 1 to 10. Buttons do not map to
    ''' slots in numeric order: Button1 to Button4 give slots 1 to 4, Button9 and Button10 give
    ''' slots 5 and 6, and Button5 to Button8 give slots 7 to 10.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        form1.llenar_tramo_horario(1)
        ' ShowDialog blocks until the editor closes. That is why the slot must be filled before
        ' the call.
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
        espere.Visible = True
        ' Forces the wait indicator to paint before guardar blocks the UI thread.
        Me.Refresh()
        guardar()
        ' The notification records the calendar's code and the text of the selected name after the
        ' save has run.
        form1.insertar_notificacion("Guardado cambios en calendario laboral   '" & cod_calendario.Text & " - " & calendario.SelectedItem.ToString, "0")
        espere.Visible = False

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        ' Pads the next calendar code with leading zeros to four characters, so "7" becomes
        ' "0007", matching the four-character codes the code box looks up. A value that is already
        ' four or more characters is left as it is.
        Guardar_como_Nuevo_Calendario.cod_calendario.Text = form1.ultcalendario
        While Len(Guardar_como_Nuevo_Calendario.cod_calendario.Text) < 4
            Guardar_como_Nuevo_Calendario.cod_calendario.Text = "0" & Guardar_como_Nuevo_Calendario.cod_calendario.Text
        End While
        ' Proposes the current name with "_Nuevo" appended and copies the year, so the dialog
        ' opens prefilled as a copy of the loaded calendar.
        Guardar_como_Nuevo_Calendario.calendario.Text = calendario.Text & "_Nuevo"
        Guardar_como_Nuevo_Calendario.año_Calendario.Text = año_Calendario.Text
        Guardar_como_Nuevo_Calendario.ShowDialog()

    End Sub

    Private Sub Calendario_Laboral_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hides the panels on close, as Button12 does, so they start hidden the next time the form
        ' opens.
        Panel1.Visible = False
        Panel2.Visible = False
    End Sub

    Private Sub Calendario_Laboral_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
