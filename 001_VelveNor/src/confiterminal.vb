' Edits the terminal records of a form that shares its database connection and helper routines
' with form1. Selecting a row in DataGrid2 opens form1.dbCon and reads that terminal's row from
' the confiterminales table by ID. It fills the edit controls, closes the connection, then calls
' check_se_usa to set the terminal's "not used" checkbox from My.Settings. Adding (Button3) and
' saving (guardep) both check the description and IP, pass the work to form1, log a notification,
' store the not-used flag through no_se_usa and refresh form1's terminal list. The remaining
' handlers write single options to My.Settings and mirror them through
' form1.insertar_Configuracion or form1.UPDATE_CONFIGURACION.
Imports MySql.Data.MySqlClient
Public Class confiterminal

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance keeps its control values and shows
    ''' them again when reopened.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Adds a terminal from the add-side controls (descdepartamento, TextBox1, coddepartamento,
    ''' n_s_u). The description is checked before the IP, so only the first missing value is
    ''' reported.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If descdepartamento.Text = "" Then
            MsgBox("Introduzca Descripcion del Terminal")

        ElseIf TextBox1.Text = "" Then
            MsgBox("Introduzca la IP del Terminal")

        Else
            form1.nuevoterminal()
            form1.insertar_notificacion("Añadido el terminal: " + TextBox1.Text + " - " + descdepartamento.Text, "0")
            ' no_se_usa keys the flag by coddepartamento.Text, so this call must run before that
            ' box is cleared below. With the text "3", the flag lands in n_u_T3.
            no_se_usa(n_s_u.CheckState, coddepartamento.Text)
            form1.recuperar_confiterminales()
            ' Only the code and description are cleared; TextBox1 keeps the last IP typed.
            coddepartamento.Text = ""
            descdepartamento.Text = ""
        End If
    End Sub
    ''guardar si se usa o no
    Public Sub no_se_usa(ByVal valor As Boolean, ByVal term As String)
        ' Stores one terminal's not-used flag as "1" or "0" in the settings slot n_u_T1 to n_u_T15
        ' picked by term, then saves the settings. Callers pass a CheckState, which converts to
        ' Boolean: Unchecked gives False and "0", while Checked or Indeterminate gives True and
        ' "1". Term is matched as exact text, so "16", "" or " 3" matches no case and stores
        ' nothing, though Save still runs.
        Dim valor_n As String
        If valor = True Then
            valor_n = "1"
        Else
            valor_n = "0"
        End If

        Select Case term
            Case "1"
                My.Settings.n_u_T1 = valor_n
            Case "2"
                My.Settings.n_u_T2 = valor_n
            Case "3"
                My.Settings.n_u_T3 = valor_n
            Case "4"
                My.Settings.n_u_T4 = valor_n
            Case "5"
                My.Settings.n_u_T5 = valor_n
            Case "6"
                My.Settings.n_u_T6 = valor_n
            Case "7"
                My.Settings.n_u_T7 = valor_n
            Case "8"
                My.Settings.n_u_T8 = valor_n
            Case "9"
                My.Settings.n_u_T9 = valor_n
            Case "10"
                My.Settings.n_u_T10 = valor_n
            Case "11"
                My.Settings.n_u_T11 = valor_n
            Case "12"
                My.Settings.n_u_T12 = valor_n
            Case "13"
                My.Settings.n_u_T13 = valor_n
            Case "14"
                My.Settings.n_u_T14 = valor_n
            Case "15"
                My.Settings.n_u_T15 = valor_n
        End Select
        My.Settings.Save()
    End Sub
    ''' <summary>
    ''' Sets n_s_u_m from the stored flag of terminal term. It is checked only when that n_u_T slot
    ''' holds exactly "1", so "0" or an unset slot unchecks it. A term outside "1" to "15" leaves
    ''' the checkbox as it was, for example from the previously selected terminal.
    ''' </summary>
    Sub check_se_usa(ByVal valor As String, ByVal term As String)
        Dim valor_n As Boolean
        If valor = "1" Then
            valor_n = True
        Else
            valor_n = False
        End If
        Select Case term
            Case "1"
                If My.Settings.n_u_T1 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If

            Case "2"
                If My.Settings.n_u_T2 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "3"
                If My.Settings.n_u_T3 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "4"
                If My.Settings.n_u_T4 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "5"
                If My.Settings.n_u_T5 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "6"
                If My.Settings.n_u_T6 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "7"
                If My.Settings.n_u_T7 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "8"
                If My.Settings.n_u_T8 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "9"
                If My.Settings.n_u_T9 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "10"
                If My.Settings.n_u_T10 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "11"
                If My.Settings.n_u_T11 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "12"
                If My.Settings.n_u_T12 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "13"
                If My.Settings.n_u_T13 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "14"
                If My.Settings.n_u_T14 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
            Case "15"
                If My.Settings.n_u_T15 = "1" Then
                    n_s_u_m.Checked = True
                Else
                    n_s_u_m.Checked = False
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Loads the clicked terminal into the edit controls; header clicks (RowIndex -1) are ignored.
    ''' The row's first cell supplies the ID for the lookup. The same load is repeated in the
    ''' CellContentClick, CellContentDoubleClick and CellDoubleClick handlers, so any change to the
    ''' columns read here has to be made in all four.
    ''' </summary>
    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        Dim idc As Object
        If e.RowIndex < 0 Then Return
        idc = DataGrid2.Rows(e.RowIndex).Cells(0).Value()
        Dim cb As MySqlCommand
        Dim tar_pass As String = ""

        ' The shared connection is closed first, because Open below raises an error on a
        ' connection that is already open.
        If Not form1.dbCon Is Nothing Then

            form1.dbCon.Close()

        End If

        form1.dbCon.Open()
        ' Preset so that, when the row has no readable mac, the box shows this text rather than
        ' the previous terminal's value.
        MAC_m.Text = "001824______"

        cb = New MySqlCommand()
        cb.Connection = form1.dbCon
        ''descripcion terietnes
        cb.CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
        ' Str turns the cell value into text, and a non-negative number gets a leading space (7
        ' becomes " 7"). The value is sent as a query parameter rather than joined into the SQL
        ' text.
        cb.Parameters.AddWithValue("@id", Str(idc))
        cb.CommandType = CommandType.Text
        Dim reader As IDataReader
        ' The outer Try covers ExecuteReader and Read. Their errors are dropped, and the steps
        ' after it still run with whatever the controls already held.
        Try
            reader = cb.ExecuteReader()
            ' ID is expected to match one row. If several matched, each would overwrite the
            ' controls in turn and the last would remain.
            While reader.Read()

                ' Each optional column has its own Try with an empty Catch. A missing column, a
                ' NULL or a failed conversion leaves only that control unchanged, and reading
                ' continues.
                Try

                    MAC_m.Text = reader("mac")

                Catch ex As Exception
                End Try
                Try

                    ' Int truncates the stored type to a whole number. A value with no matching
                    ' item in ComboBox2 raises an error that the empty Catch absorbs, so the
                    ' previous selection stays.
                    ComboBox2.SelectedIndex = Int((reader("tipo")))

                Catch ex As Exception
                End Try
                Try

                    id_t_wl_n.Text = reader("ID_T_web_lin")

                Catch ex As Exception
                End Try
                Try
                    puerto_m.Text = reader("puerto")

                Catch ex As Exception
                End Try
                Try
                    rssi_m.Text = reader("rssi")

                Catch ex As Exception
                End Try
                ' The required columns share one Try. If any of them fails, the error text is
                ' shown and the handler returns at once, so the CheckBox3 update, the closing of
                ' dbCon and check_se_usa below are not reached. The next row selection closes
                ' dbCon before opening it again.
                Try
                    tar_pass = reader("tarjmaspass")
                    coddepartamenton.Text = reader("ID")
                    TextBox2.Text = reader("ip")
                    descdepartamenton.Text = reader("descripcion")
                    ' Within this class guardep is enabled only here, after a row has filled the
                    ' fields that the save path reads.
                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return
                End Try

            End While

        Catch ex As Exception


        End Try



        ' Only the exact text "1" checks CheckBox3. An empty value, "0" or a failed read leaves it
        ' unchecked.
        If tar_pass = "1" Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        form1.dbCon.Close()

        ' Runs after the reader loop so that coddepartamenton already holds the loaded ID. With ID
        ' 4, this shows the n_u_T4 flag.
        check_se_usa("", coddepartamenton.Text)
    End Sub


    ''' <summary>
    ''' Same load as DataGrid2_CellClick. A click on a cell's content raises both CellClick and
    ''' CellContentClick, so the row is read twice for that click.
    ''' </summary>
    Private Sub DataGrid2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentClick
        Dim idc As Object
        If e.RowIndex < 0 Then Return
        idc = DataGrid2.Rows(e.RowIndex).Cells(0).Value()
        Dim cb As MySqlCommand
        Dim tar_pass As String = ""

        If Not form1.dbCon Is Nothing Then

            form1.dbCon.Close()

        End If

        form1.dbCon.Open()
        MAC_m.Text = "001824______"

        cb = New MySqlCommand()
        cb.Connection = form1.dbCon
        ''descripcion terietnes


        cb.CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
        cb.Parameters.AddWithValue("@id", Str(idc))
        cb.CommandType = CommandType.Text
        Dim reader As IDataReader
        Try
            reader = cb.ExecuteReader()
            While reader.Read()

                Try

                    MAC_m.Text = reader("mac")

                Catch ex As Exception
                End Try
                Try

                    ComboBox2.SelectedIndex = Int((reader("tipo")))

                Catch ex As Exception
                End Try
                Try

                    puerto_m.Text = reader("puerto")

                Catch ex As Exception
                End Try
                Try

                    id_t_wl_n.Text = reader("ID_T_web_lin")

                Catch ex As Exception
                End Try
                Try
                    rssi_m.Text = reader("rssi")

                Catch ex As Exception
                End Try
                Try
                    tar_pass = reader("tarjmaspass")
                    coddepartamenton.Text = reader("ID")
                    TextBox2.Text = reader("ip")
                    descdepartamenton.Text = reader("descripcion")
                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return
                End Try

            End While

        Catch ex As Exception


        End Try



        If tar_pass = "1" Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        form1.dbCon.Close()

        check_se_usa("", coddepartamenton.Text)
    End Sub

    ''' <summary>
    ''' Saves the edited terminal from the edit-side controls. Like Button3, it checks the
    ''' description before the IP and reports only the first gap.
    ''' </summary>
    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click


        If descdepartamenton.Text = "" Then
            MsgBox("Introduzca Descripcion del Terminal")
        ElseIf TextBox2.Text = "" Then
            MsgBox("Introduzca la IP del Terminal")
        Else
            form1.guardarterminal()
            form1.insertar_notificacion("Modificado el terminal " + TextBox2.Text + " - " + descdepartamenton.Text, "0")
            ' The flag is stored under the ID held in coddepartamenton, so changing that box
            ' changes which n_u_T slot is written.
            no_se_usa(n_s_u_m.CheckState, coddepartamenton.Text)
            form1.recuperar_confiterminales()
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the form gains focus. Val reads the leading number of the code: "15" gives
    ''' 15, which is above 14, so adding is disabled and Label7 is shown. An empty code or one
    ''' without digits gives 0 and changes nothing. In this class Button3 is only ever disabled
    ''' here.
    ''' </summary>
    Private Sub confiterminal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If Val(coddepartamento.Text) > 14 Then
            Button3.Enabled = False
            Label7.Visible = True
        End If
    End Sub

    Private Sub confiterminal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Same load as DataGrid2_CellClick, raised when cell content is double-clicked. The
    ''' single-click handlers also fire for that gesture, so the row is read more than once.
    ''' </summary>
    Private Sub DataGrid2_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentDoubleClick
        Dim idc As Object
        If e.RowIndex < 0 Then Return
        idc = DataGrid2.Rows(e.RowIndex).Cells(0).Value()
        Dim cb As MySqlCommand
        Dim tar_pass As String = ""

        If Not form1.dbCon Is Nothing Then

            form1.dbCon.Close()

        End If

        form1.dbCon.Open()
        MAC_m.Text = "001824______"

        cb = New MySqlCommand()
        cb.Connection = form1.dbCon
        ''descripcion terietnes


        cb.CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
        cb.Parameters.AddWithValue("@id", Str(idc))
        cb.CommandType = CommandType.Text
        Dim reader As IDataReader
        Try
            reader = cb.ExecuteReader()
            While reader.Read()

                Try

                    MAC_m.Text = reader("mac")

                Catch ex As Exception
                End Try
                Try

                    puerto_m.Text = reader("puerto")

                Catch ex As Exception
                End Try
                Try

                    id_t_wl_n.Text = reader("ID_T_web_lin")

                Catch ex As Exception
                End Try
                Try
                    rssi_m.Text = reader("rssi")

                Catch ex As Exception
                End Try
                Try

                    ComboBox2.SelectedIndex = Int((reader("tipo")))

                Catch ex As Exception
                End Try

                Try
                    tar_pass = reader("tarjmaspass")
                    coddepartamenton.Text = reader("ID")
                    TextBox2.Text = reader("ip")
                    descdepartamenton.Text = reader("descripcion")
                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return
                End Try

            End While

        Catch ex As Exception


        End Try



        If tar_pass = "1" Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        form1.dbCon.Close()

        check_se_usa("", coddepartamenton.Text)
    End Sub

    ''' <summary>
    ''' Same load again, for a double-click anywhere in a cell.
    ''' </summary>
    Private Sub DataGrid2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellDoubleClick
        Dim idc As Object
        If e.RowIndex < 0 Then Return
        idc = DataGrid2.Rows(e.RowIndex).Cells(0).Value()
        Dim cb As MySqlCommand
        Dim tar_pass As String = ""

        If Not form1.dbCon Is Nothing Then

            form1.dbCon.Close()

        End If

        form1.dbCon.Open()
        MAC_m.Text = "001824______"

        cb = New MySqlCommand()
        cb.Connection = form1.dbCon
        ''descripcion terietnes


        cb.CommandText = "SELECT * FROM `confiterminales` WHERE `ID`=@id;"
        cb.Parameters.AddWithValue("@id", Str(idc))
        cb.CommandType = CommandType.Text
        Dim reader As IDataReader
        Try
            reader = cb.ExecuteReader()
            While reader.Read()

                Try

                    MAC_m.Text = reader("mac")

                Catch ex As Exception
                End Try
                Try

                    ComboBox2.SelectedIndex = Int((reader("tipo")))

                Catch ex As Exception
                End Try

                Try

                    puerto_m.Text = reader("puerto")

                Catch ex As Exception
                End Try
                Try

                    id_t_wl_n.Text = reader("ID_T_web_lin")

                Catch ex As Exception
                End Try
                Try
                    rssi_m.Text = reader("rssi")

                Catch ex As Exception
                End Try
                Try
                    tar_pass = reader("tarjmaspass")
                    coddepartamenton.Text = reader("ID")
                    TextBox2.Text = reader("ip")
                    descdepartamenton.Text = reader("descripcion")
                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Return
                End Try

            End While

        Catch ex As Exception


        End Try



        If tar_pass = "1" Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        form1.dbCon.Close()

        check_se_usa("", coddepartamenton.Text)
    End Sub

    ''' <summary>
    ''' Writes "1" or "0" to form1's configuration under the fixed key 26. CheckedChanged also fires
    ''' when code sets Checked, so setting this box from code writes the value too.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            form1.UPDATE_CONFIGURACION("1", 26)

        Else

            form1.UPDATE_CONFIGURACION("0", 26)
        End If

    End Sub

    ''' <summary>
    ''' ShowDialog blocks this form until tipo_term is closed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        tipo_term.ShowDialog()

    End Sub

    Private Sub coddepartamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coddepartamento.TextChanged

    End Sub

    Private Sub CheckBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.GotFocus

    End Sub

    ''' <summary>
    ''' Checked stores "1" in mod_Es, and unchecked stores an empty string rather than the "0" that
    ''' CheckBox5 uses. The setting is saved first and then passed to form1.insertar_Configuracion
    ''' as mod_es.dp, so both places receive the same value.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            My.Settings.mod_Es = "1"

        Else
            My.Settings.mod_Es = ""

        End If
        My.Settings.Save()
        form1.insertar_Configuracion("mod_es.dp", My.Settings.mod_Es, True)

    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Starts the helper program from the Resources folder under form1.AppPath, minimized but
    ''' focused, without waiting for it to finish. If it cannot start, for instance because the file
    ''' is absent, the full exception text is both shown and logged as a notification.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            Shell(form1.AppPath + "\Resources\" + "Ksearch.exe", AppWinStyle.MinimizedFocus)
        Catch ex As Exception
            MsgBox("Error " + ex.ToString())
            form1.insertar_notificacion("Error " + ex.ToString(), "0")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as CheckBox4 but with "1" and "0": saves the setting, then forwards it as
    ''' mod_long_tarj.dp.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            My.Settings.modifi_long_tarj = "1"
        Else
            My.Settings.modifi_long_tarj = "0"
        End If
        My.Settings.Save()
        form1.insertar_Configuracion("mod_long_tarj.dp", My.Settings.modifi_long_tarj, True)
    End Sub

    ''' <summary>
    ''' Stores long_max.Text exactly as typed (for example "12"), saves it and forwards it as
    ''' mod_long_tarj_cant.dp. The text is not checked for being a number here.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        My.Settings.modifi_long_tarj_cant = long_max.Text
        My.Settings.Save()
        form1.insertar_Configuracion("mod_long_tarj_cant.dp", My.Settings.modifi_long_tarj_cant, True)
    End Sub
End Class
