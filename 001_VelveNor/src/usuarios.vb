''' <summary>
''' Lists users in DataGrid4 and is the starting point for adding, editing, deleting, exporting and
''' importing them. Clicking a grid row stores its id and name in a_modificar and desc_a_modificar,
''' and every edit and delete handler reads that pair. The add handlers and the edit handlers set up
''' the altausuario or listusu form from My.Settings, optionally start Tarjetas_KRD13M, and then
''' open that form modally. Deleting removes the row from the usuarios table, calls NSDK_DelUser,
''' runs form1.cmdSaveDB_Click and reloads the grid through form1.showgrid. Searches pass que.Text
''' and a filter code to form1.showgridbus_usu, and the filter code comes from CheckBox1 and
''' CheckBox3.
''' </summary>
Public Class Usuarios
    ''' <summary>
    ''' Set to the form itself when the instance is created. Nothing in this class reads it again.
    ''' </summary>
    Public reclamado_por As Form = Me
    ''' <summary>
    ''' Declared here but not read or written by any method in this class.
    ''' </summary>
    Public respuesta As String
    ''' <summary>
    ''' Not used by this class. Every database call here goes through form1.dbCon instead.
    ''' </summary>
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Trimmed id of the last clicked grid row. An empty string means no row has been chosen yet,
    ''' and each edit and delete handler stops with a message in that case.
    ''' </summary>
    Public a_modificar As String = ""
    ''' <summary>
    ''' Trimmed text of column 1 of the clicked row. It is only used in the delete confirmation and
    ''' the notification text.
    ''' </summary>
    Public desc_a_modificar As String

    ''' <summary>
    ''' Gets altausuario ready and opens it for a new user. ToolStripMenuItem1_Click and
    ''' Añadir_Click run the same steps in the same order.
    ''' </summary>
    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Pre-fills the date field with today in year-month-day form. For example, the fifth of
        ' March of a year is written as that year followed by -03-05.
        altausuario.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        form1.llenardepartamentos()
        form1.llenarseccionesalta()
        ' cmdLoadDB_Click is called unless the setting is exactly "1". It is not wrapped in a Try
        ' here, so an exception from it stops the handler before the form opens.
        If My.Settings.no_hue_alta <> "1" Then
            Form1.cmdLoadDB_Click()
        End If
        ' The button is enabled only when a printer name is set and is not "Ninguna". The code
        ' never disables it, so an earlier enable stays in force.
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
            altausuario.dd.Enabled = True
        End If
        form1.llenartipo_cliente()
        form1.ultid()
        ' When con_hex_alta is "1", both convert buttons are disabled and relabelled to say the
        ' conversion happens on save. Any other value enables them for manual conversion.
        If My.Settings.con_hex_alta = "1" Then
            altausuario.Button7.Text = "Conversion Automatizada al Guardar"
            altausuario.Button7.Enabled = False

            altausuario.Button8.Text = "Conversion Automatizada al Guardar"
            altausuario.Button8.Enabled = False
        Else
            altausuario.Button7.Text = "Convertir a HEX"
            altausuario.Button7.Enabled = True

            altausuario.Button8.Text = "Convertir a HEX"
            altausuario.Button8.Enabled = True
        End If

        ' The setting chooses between calendar panels and schedule panels. Only the list that
        ' matches the visible panels is filled: calendars when the setting is "1", schedule
        ' numbers otherwise.
        If My.Settings.Usar_calendario = ("1") Then
            altausuario.Panel1_Calendario.Visible = True
            altausuario.Panel2_horario.Visible = False

            altausuario.Panel4_calendario.Visible = True
            altausuario.Panel3_horario.Visible = False
            form1.llenar_listado_calendarios_alta()
        Else
            form1.llenarnumhorariosalta()

            altausuario.Panel1_Calendario.Visible = False
            altausuario.Panel2_horario.Visible = True

            altausuario.Panel4_calendario.Visible = False
            altausuario.Panel3_horario.Visible = True
        End If

        ' Int converts the stored port setting to the combo index. An unparsable value or an index
        ' outside the combo's range throws, and the empty Catch swallows it. Every step after the
        ' failing one is then skipped, while the dialog still opens.
        If My.Settings.Usa_KRD13_m = "1" Then
            Try
                Tarjetas_KRD13M.iniciar_todo()
                Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
                Tarjetas_KRD13M.abrir_com()
                ' The flag is set before Timer2 starts, so the timer already sees that this is an
                ' add session. The edit paths set list_usu and start Timer4 instead.
                Tarjetas_KRD13M.alta_usu = True
                ' Show followed straight away by Hide creates and loads the form's window without
                ' leaving it on screen, so its timer can run in the background.
                Tarjetas_KRD13M.Show()
                Tarjetas_KRD13M.Hide()
                Tarjetas_KRD13M.Timer2.Enabled = True
            Catch ex As Exception
            End Try
        End If


        ' Modal: this handler does not return until altausuario is closed.
        altausuario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Gets listusu ready for the user held in a_modificar and opens it. ToolStripMenuItem2_Click
    ''' runs the same steps. Modificar_Click runs them without the locales and vendedores fills.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Stops if no grid row has been clicked yet.
        If a_modificar = "" Then
            MsgBox("Seleccione Usuario a Modificar")
            Exit Sub
        End If
        form1.llenardepartamentos()
        form1.llenarseccioneslistado()
        form1.llenartipos_cursos_listado_cli()
        form1.llenarlocales_usu()
        form1.llenar_vendedores_usu()
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
            listusu.boton.Enabled = True
        End If
        If My.Settings.con_hex_list = "1" Then
            listusu.Button9.Text = "Conversion Automatizada al Guardar"
            listusu.Button9.Enabled = False

            listusu.Button8.Text = "Conversion Automatizada al Guardar"
            listusu.Button8.Enabled = False
        Else
            listusu.Button9.Text = "Convertir a HEX"
            listusu.Button9.Enabled = True

            listusu.Button8.Text = "Convertir a HEX"
            listusu.Button8.Enabled = True
        End If
        ' Unlike the add path, any failure of cmdLoadDB_Click is ignored here, so the edit form
        ' opens even without that load.
        Try
            form1.cmdLoadDB_Click()
        Catch ex As Exception
        End Try

        If My.Settings.Usar_calendario = ("1") Then
            listusu.Panel1_Calendario.Visible = True
            listusu.Panel2_horario.Visible = False

            listusu.Panel4_calendario.Visible = True
            listusu.Panel3_horario.Visible = False

            form1.llenar_listado_calendarios_list()
        Else
            ' The schedule-number fill is the same call the add path uses.
            form1.llenarnumhorariosalta()
            listusu.Panel1_Calendario.Visible = False
            listusu.Panel2_horario.Visible = True

            listusu.Panel4_calendario.Visible = False
            listusu.Panel3_horario.Visible = True
        End If
        ' The selected id reaches listusu only through its cod text box, and it is written before
        ' Timer1 is enabled.
        listusu.cod.Text = a_modificar
        listusu.Timer1.Enabled = True
        form1.llenartipo_cliente()

        If My.Settings.Usa_KRD13_m = "1" Then
            Try
                Tarjetas_KRD13M.iniciar_todo()
                Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
                Tarjetas_KRD13M.abrir_com()
                Tarjetas_KRD13M.list_usu = True
                Tarjetas_KRD13M.Show()
                Tarjetas_KRD13M.Hide()
                Tarjetas_KRD13M.Timer4.Enabled = True
            Catch ex As Exception
            End Try
        End If
        listusu.ShowDialog()
    End Sub

    ''' <summary>
    ''' Records the id and name of the clicked row. RowIndex is -1 for the header row, so header
    ''' clicks change nothing. An empty first cell also leaves the previous selection as it was.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex >= 0 Then
            Dim valor = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If valor.ToString = "" Then Exit Sub
            Dim vcodigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            ' Str puts a leading space before a non-negative number, so Trim is needed. For
            ' example, id 15 becomes " 15" and then "15", and that string is what the SQL
            ' parameter and CInt receive later.
            a_modificar = Str(vcodigo)
            a_modificar = a_modificar.Trim
            ' Convert.ToString turns a cell with no value into an empty string, so Trim does not
            ' fail on it.
            desc_a_modificar = Convert.ToString(DataGrid4.Rows(e.RowIndex).Cells(1).Value)
            desc_a_modificar = desc_a_modificar.Trim
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same logic as CellClick. A click on cell content raises both events, so the same values are
    ''' simply stored twice.
    ''' </summary>
    Private Sub DataGrid4_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        If e.RowIndex >= 0 Then
            Dim valor = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            If valor.ToString = "" Then Exit Sub
            Dim vcodigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
            a_modificar = Str(vcodigo)
            a_modificar = a_modificar.Trim
            desc_a_modificar = Convert.ToString(DataGrid4.Rows(e.RowIndex).Cells(1).Value)
            desc_a_modificar = desc_a_modificar.Trim
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Reruns the search on every keystroke.
    ''' </summary>
    Private Sub que_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles que.TextChanged
        ' The filter code is "1" when CheckBox1 is checked and "0" otherwise. A checked CheckBox3
        ' overrides either with "2", so with both boxes checked the code is "2".
        Dim filtro_inactivos As String
        If CheckBox1.Checked = True Then
            filtro_inactivos = "1"
        Else
            filtro_inactivos = "0"
        End If
        If CheckBox3.Checked = True Then
            filtro_inactivos = "2"
        Else
        End If
        form1.showgridbus_usu(que.Text, filtro_inactivos)
    End Sub
    ''' <summary>
    ''' Shared form of the search, called by both checkbox handlers. que_TextChanged and
    ''' Button22_Click repeat the same logic inline.
    ''' </summary>
    Public Sub realizar_busqueda()
        Dim filtro_inactivos As String
        If CheckBox1.Checked = True Then
            filtro_inactivos = "1"
        Else
            filtro_inactivos = "0"
        End If
        If CheckBox3.Checked = True Then
            filtro_inactivos = "2"
        Else
        End If
        form1.showgridbus_usu(que.Text, filtro_inactivos)
    End Sub

    ''' <summary>
    ''' Manual search button, using the same filter rules as que_TextChanged.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim filtro_inactivos As String
        If CheckBox1.Checked = True Then
            filtro_inactivos = "1"
        Else
            filtro_inactivos = "0"
        End If
        If CheckBox3.Checked = True Then
            filtro_inactivos = "2"
        Else
        End If
        form1.showgridbus_usu(que.Text, filtro_inactivos)
    End Sub

    ''' <summary>
    ''' Deletes the selected user after a Yes/No confirmation. EliminarToolStripMenuItem_Click runs
    ''' the same steps. Eliminar_Click skips the notification.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Usuario a Eliminar")
            Exit Sub
        End If
        Dim dialogR As DialogResult = MessageBox.Show("¿Desea eliminar al usuario " & desc_a_modificar & " con ID " & a_modificar & " ?", "GarriNo - Eliminacion de Usuario", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If dialogR = Windows.Forms.DialogResult.Yes Then

            ' The shared connection is closed first so that Open does not throw on a connection
            ' that is already open.
            If form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If

            form1.dbCon.Open()
            Dim mysqlExecute As String
            ' The id is passed as a parameter rather than joined into the SQL text.
            mysqlExecute = "DELETE FROM usuarios WHERE id = @id;"
            Dim mysqlComm As New MySql.Data.MySqlClient.MySqlCommand
            mysqlComm.CommandText = mysqlExecute
            mysqlComm.CommandType = CommandType.Text
            mysqlComm.Connection = Form1.dbCon
            mysqlComm.Parameters.AddWithValue("@id", a_modificar)
            mysqlComm.ExecuteNonQuery()
            form1.dbCon.Close()

            ' After the table row is deleted, the same id is removed through NSDK_DelUser. CInt
            ' works on the trimmed text, for example "15" becomes 15. A non-numeric id would throw
            ' here, after the row is already deleted.
            NSDK.NSDK_DelUser(CInt(a_modificar))

            ' cmdSaveDB_Click runs only after both removals, and form1.showgrid then reloads the
            ' grid. a_modificar is not cleared, so it still holds the deleted id.
            form1.cmdSaveDB_Click()
            ' Logs the deletion with the user's name and id, passing "0" as the second argument.
            form1.insertar_notificacion("Eliminado usuario : " & desc_a_modificar & " con ID " & a_modificar, "0")
            MsgBox("Datos Eliminado")
            form1.showgrid()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Exports whatever DataGrid4 currently shows, so any active search filter also limits the
    ''' export.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        form1.Exportar(DataGrid4)
    End Sub

    ''' <summary>
    ''' Same add sequence as Button1_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click

        altausuario.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        form1.llenardepartamentos()
        form1.llenarseccionesalta()

        If My.Settings.no_hue_alta <> "1" Then
            Form1.cmdLoadDB_Click()
        End If
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
            altausuario.dd.Enabled = True
        End If
        form1.llenartipo_cliente()
        form1.ultid()
        If My.Settings.con_hex_alta = "1" Then
            altausuario.Button7.Text = "Conversion Automatizada al Guardar"
            altausuario.Button7.Enabled = False
            altausuario.Button8.Text = "Conversion Automatizada al Guardar"
            altausuario.Button8.Enabled = False
        Else
            altausuario.Button7.Text = "Convertir a HEX"
            altausuario.Button7.Enabled = True
            altausuario.Button8.Text = "Convertir a HEX"
            altausuario.Button8.Enabled = True
        End If

        If My.Settings.Usar_calendario = ("1") Then
            altausuario.Panel1_Calendario.Visible = True
            altausuario.Panel2_horario.Visible = False

            altausuario.Panel4_calendario.Visible = True
            altausuario.Panel3_horario.Visible = False
            form1.llenar_listado_calendarios_alta()
        Else
            form1.llenarnumhorariosalta()

            altausuario.Panel1_Calendario.Visible = False
            altausuario.Panel2_horario.Visible = True

            altausuario.Panel4_calendario.Visible = False
            altausuario.Panel3_horario.Visible = True
        End If

        If My.Settings.Usa_KRD13_m = "1" Then
            Try
                Tarjetas_KRD13M.iniciar_todo()
                Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
                Tarjetas_KRD13M.abrir_com()
                Tarjetas_KRD13M.alta_usu = True
                Tarjetas_KRD13M.Show()
                Tarjetas_KRD13M.Hide()
                Tarjetas_KRD13M.Timer2.Enabled = True
            Catch ex As Exception
            End Try
        End If
        altausuario.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same edit sequence as Button2_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Usuario a Modificar")
            Exit Sub
        End If
        form1.llenardepartamentos()
        form1.llenarseccioneslistado()
        form1.llenartipos_cursos_listado_cli()
        form1.llenarlocales_usu()
        form1.llenar_vendedores_usu()
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
            listusu.boton.Enabled = True
        End If
        If My.Settings.con_hex_list = "1" Then
            listusu.Button9.Text = "Conversion Automatizada al Guardar"
            listusu.Button9.Enabled = False
            listusu.Button8.Text = "Conversion Automatizada al Guardar"
            listusu.Button8.Enabled = False
        Else
            listusu.Button9.Text = "Convertir a HEX"
            listusu.Button9.Enabled = True
            listusu.Button8.Text = "Convertir a HEX"
            listusu.Button8.Enabled = True
        End If
        Try
            form1.cmdLoadDB_Click()
        Catch ex As Exception
        End Try

        If My.Settings.Usar_calendario = ("1") Then
            listusu.Panel1_Calendario.Visible = True
            listusu.Panel2_horario.Visible = False

            listusu.Panel4_calendario.Visible = True
            listusu.Panel3_horario.Visible = False
            form1.llenar_listado_calendarios_list()

        Else
            form1.llenarnumhorariosalta()

            listusu.Panel1_Calendario.Visible = False
            listusu.Panel2_horario.Visible = True

            listusu.Panel4_calendario.Visible = False
            listusu.Panel3_horario.Visible = True
        End If

        listusu.cod.Text = a_modificar
        listusu.Timer1.Enabled = True
        form1.llenartipo_cliente()

        If My.Settings.Usa_KRD13_m = "1" Then
            Try
                Tarjetas_KRD13M.iniciar_todo()
                Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
                Tarjetas_KRD13M.abrir_com()
                Tarjetas_KRD13M.list_usu = True
                Tarjetas_KRD13M.Show()
                Tarjetas_KRD13M.Hide()
                Tarjetas_KRD13M.Timer4.Enabled = True
            Catch ex As Exception
            End Try
        End If
        listusu.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same delete sequence as Button3_Click, including the notification.
    ''' </summary>
    Private Sub EliminarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EliminarToolStripMenuItem.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Usuario a Eliminar")
            Exit Sub
        End If
        Dim dialogR As DialogResult = MessageBox.Show("¿Desea eliminar al usuario " & desc_a_modificar & " con ID " & a_modificar & " ?", "GarriNo - Eliminacion de Usuario", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If dialogR = Windows.Forms.DialogResult.Yes Then

            If form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If

            form1.dbCon.Open()
            Dim mysqlExecute As String
            mysqlExecute = "DELETE FROM usuarios WHERE id = @id;"
            Dim mysqlComm As New MySql.Data.MySqlClient.MySqlCommand
            mysqlComm.CommandText = mysqlExecute
            mysqlComm.CommandType = CommandType.Text
            mysqlComm.Connection = Form1.dbCon
            mysqlComm.Parameters.AddWithValue("@id", a_modificar)
            mysqlComm.ExecuteNonQuery()
            form1.dbCon.Close()


            NSDK.NSDK_DelUser(CInt(a_modificar))

            form1.cmdSaveDB_Click()
            form1.insertar_notificacion("Eliminado usuario : " & desc_a_modificar & " con ID " & a_modificar, "0")
            MsgBox("Datos Eliminado")
            form1.showgrid()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same export as Button6_Click.
    ''' </summary>
    Private Sub ExportarmeAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarmeAExcelToolStripMenuItem.Click
        form1.Exportar(DataGrid4)
    End Sub

    ''' <summary>
    ''' A third entry point to the same export.
    ''' </summary>
    Private Sub ExportarAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarAExcelToolStripMenuItem.Click
        form1.Exportar(DataGrid4)
    End Sub

    ''' <summary>
    ''' Same delete sequence, except that no notification is recorded.
    ''' </summary>
    Private Sub Eliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eliminar.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Usuario a Eliminar")
            Exit Sub
        End If
        Dim dialogR As DialogResult = MessageBox.Show("¿Desea eliminar al usuario " & desc_a_modificar & " con ID " & a_modificar & " ?", "GarriNo - Eliminacion de Usuario", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If dialogR = Windows.Forms.DialogResult.Yes Then

            If form1.dbCon IsNot Nothing Then
                Form1.dbCon.Close()
            End If

            form1.dbCon.Open()
            Dim mysqlExecute As String
            mysqlExecute = "DELETE FROM usuarios WHERE id = @id;"
            Dim mysqlComm As New MySql.Data.MySqlClient.MySqlCommand
            mysqlComm.CommandText = mysqlExecute
            mysqlComm.CommandType = CommandType.Text
            mysqlComm.Connection = Form1.dbCon
            mysqlComm.Parameters.AddWithValue("@id", a_modificar)
            mysqlComm.ExecuteNonQuery()
            form1.dbCon.Close()


            NSDK.NSDK_DelUser(CInt(a_modificar))

            form1.cmdSaveDB_Click()
            MsgBox("Datos Eliminado")
            form1.showgrid()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Edit sequence without llenarlocales_usu and llenar_vendedores_usu. Those lists keep whatever
    ''' an earlier call filled in.
    ''' </summary>
    Private Sub Modificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modificar.Click
        If a_modificar = "" Then
            MsgBox("Seleccione Usuario a Modificar")
            Exit Sub
        End If
        form1.llenardepartamentos()
        form1.llenarseccioneslistado()
        form1.llenartipos_cursos_listado_cli()
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
            listusu.boton.Enabled = True
        End If
        If My.Settings.con_hex_list = "1" Then
            listusu.Button9.Text = "Conversion Automatizada al Guardar"
            listusu.Button9.Enabled = False

            listusu.Button8.Text = "Conversion Automatizada al Guardar"
            listusu.Button8.Enabled = False

        Else
            listusu.Button9.Text = "Convertir a HEX"
            listusu.Button9.Enabled = True

            listusu.Button8.Text = "Convertir a HEX"
            listusu.Button8.Enabled = True
        End If
        Try
            form1.cmdLoadDB_Click()
        Catch ex As Exception
        End Try

        If My.Settings.Usar_calendario = ("1") Then
            listusu.Panel1_Calendario.Visible = True
            listusu.Panel2_horario.Visible = False

            listusu.Panel4_calendario.Visible = True
            listusu.Panel3_horario.Visible = False
            form1.llenar_listado_calendarios_list()
        Else
            form1.llenarnumhorariosalta()

            listusu.Panel1_Calendario.Visible = False
            listusu.Panel2_horario.Visible = True

            listusu.Panel4_calendario.Visible = False
            listusu.Panel3_horario.Visible = True
        End If

        listusu.cod.Text = a_modificar
        listusu.Timer1.Enabled = True
        form1.llenartipo_cliente()

        If My.Settings.Usa_KRD13_m = "1" Then
            Try
                Tarjetas_KRD13M.iniciar_todo()
                Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
                Tarjetas_KRD13M.abrir_com()
                Tarjetas_KRD13M.list_usu = True
                Tarjetas_KRD13M.Show()
                Tarjetas_KRD13M.Hide()
                Tarjetas_KRD13M.Timer4.Enabled = True
            Catch ex As Exception
            End Try
        End If

        listusu.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same add sequence as Button1_Click.
    ''' </summary>
    Private Sub Añadir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Añadir.Click
        altausuario.faltaalta.Text = Format(Now.Date, "yyyy-MM-dd")
        form1.llenardepartamentos()
        form1.llenarseccionesalta()

        If My.Settings.no_hue_alta <> "1" Then
            Form1.cmdLoadDB_Click()
        End If
        If My.Settings.impresora <> "" And My.Settings.impresora <> "Ninguna" Then
            altausuario.dd.Enabled = True
        End If
        form1.llenartipo_cliente()
        form1.ultid()
        If My.Settings.con_hex_alta = "1" Then
            altausuario.Button7.Text = "Conversion Automatizada al Guardar"
            altausuario.Button7.Enabled = False

            altausuario.Button8.Text = "Conversion Automatizada al Guardar"
            altausuario.Button8.Enabled = False
        Else
            altausuario.Button7.Text = "Convertir a HEX"
            altausuario.Button7.Enabled = True

            altausuario.Button8.Text = "Convertir a HEX"
            altausuario.Button8.Enabled = True
        End If

        If My.Settings.Usar_calendario = ("1") Then
            altausuario.Panel1_Calendario.Visible = True
            altausuario.Panel2_horario.Visible = False

            altausuario.Panel4_calendario.Visible = True
            altausuario.Panel3_horario.Visible = False
            form1.llenar_listado_calendarios_alta()
        Else
            form1.llenarnumhorariosalta()

            altausuario.Panel1_Calendario.Visible = False
            altausuario.Panel2_horario.Visible = True

            altausuario.Panel4_calendario.Visible = False
            altausuario.Panel3_horario.Visible = True
        End If

        If My.Settings.Usa_KRD13_m = "1" Then
            Try
                Tarjetas_KRD13M.iniciar_todo()
                Tarjetas_KRD13M.cSelCOM.SelectedIndex = Int(My.Settings.Puerto_KRD13m)
                Tarjetas_KRD13M.abrir_com()
                Tarjetas_KRD13M.alta_usu = True
                Tarjetas_KRD13M.Show()
                Tarjetas_KRD13M.Hide()
                Tarjetas_KRD13M.Timer2.Enabled = True
            Catch ex As Exception
            End Try
        End If

        altausuario.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance and its a_modificar selection are
    ''' still there the next time it is shown.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens the Excel import dialog modally.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Importar_desde_excel.ShowDialog()
    End Sub

    Private Sub ImportarDesdeExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportarDesdeExcelToolStripMenuItem.Click
        Importar_desde_excel.ShowDialog()
    End Sub

    ''' <summary>
    ''' First reloads the grid through showgridbus_usu_basico with the current search text, then
    ''' exports it. Afterwards the grid keeps showing that basic result instead of the filtered
    ''' search.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        form1.showgridbus_usu_basico(que.Text)
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        form1.showgridbus_usu_basico(que.Text)
        form1.Exportar(DataGrid4)
    End Sub

    ''' <summary>
    ''' Reruns the search with the new filter code.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        realizar_busqueda()
    End Sub

    ''' <summary>
    ''' Runs on every change, checking or unchecking. It fills the PC list first and then shows
    ''' enviar_a_pc without blocking.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        form1.llenar_PC_en_RED_combo()
        enviar_a_pc.Show()
    End Sub

    ''' <summary>
    ''' Opens the absences dialog modally. AusenciasDeUsuariosToolStripMenuItem_Click does the same.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Ausencias_de_usuarios.ShowDialog()
    End Sub

    Private Sub AusenciasDeUsuariosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusenciasDeUsuariosToolStripMenuItem.Click
        Ausencias_de_usuarios.ShowDialog()
    End Sub

    Private Sub Usuarios_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Checking CheckBox3 forces filter code "2", and unchecking it falls back to CheckBox1's code.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        realizar_busqueda()
    End Sub

    Private Sub Opciones_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Opciones.Opening

    End Sub
End Class
