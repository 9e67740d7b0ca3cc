Imports MySql.Data.MySqlClient

''' <summary>
''' Course and pass types (tipos_de_cursos): price, days, and the door and calendar (or schedule)
''' whose access the course grants. The openers fill the grid (form1.showgrid_tipo_cursos), the
''' next code (form1.ultid_tipos_de_cursos) and either the calendar lists (Panel1/Panel2) or the
''' schedule lists (hz1/hz1_mod), as My.Settings.Usar_calendario says.
''' </summary>
Public Class tipos_de_cursos

    ''' <summary>The calendar code, or the schedule index when calendars are not used.</summary>
    Function calendario_elegido(ByVal cod_cal As String, ByVal hz As ComboBox) As String
        If My.Settings.Usar_calendario = "1" Then Return cod_cal
        Return CStr(hz.SelectedIndex)
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If descripcion.Text = "" Then MsgBox("Introduzca Descripcion") : Exit Sub
        If Not IsNumeric(precio.Text) Or Not IsNumeric(dias.Text) Then MsgBox("Introduzca Precio y Dias") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO tipos_de_cursos (descripcion,precio,dias,activa_permiso,puerta_Asociada,puerta_Asociada_2,cod_calendario) values(@descripcion,@precio,@dias,@activa_permiso,@puerta,@puerta_2,@cod_calendario)", form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", descripcion.Text)
        cmd.Parameters.AddWithValue("@precio", CDbl(precio.Text))
        cmd.Parameters.AddWithValue("@dias", dias.Text)
        cmd.Parameters.AddWithValue("@activa_permiso", IIf(activa_permiso.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@puerta", puerta.Text)
        cmd.Parameters.AddWithValue("@puerta_2", puerta_2.Text)
        cmd.Parameters.AddWithValue("@cod_calendario", calendario_elegido(cod_Calendario_az1.Text, hz1))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nuevo tipo de curso: " & descripcion.Text, "0")
        MsgBox("Guardado")
        descripcion.Text = ""
        form1.showgrid_tipo_cursos()
        form1.ultid_tipos_de_cursos()
    End Sub

    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then Exit Sub
        cod_mod.Text = DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM tipos_de_cursos where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", cod_mod.Text)
        Dim dr As IDataReader = cmd.ExecuteReader()
        Dim cod_cal As String = "0"
        While dr.Read()
            descripcion_mod.Text = dr("descripcion").ToString
            precio_mod.Text = dr("precio").ToString
            dias_mod.Text = dr("dias").ToString
            activa_permiso_mod.Checked = dr("activa_permiso").ToString = "1"
            puerta_mod.Text = dr("puerta_Asociada").ToString
            puerta_2_mod.Text = dr("puerta_Asociada_2").ToString
            cod_cal = dr("cod_calendario").ToString
        End While
        dr.Close()
        form1.dbCon.Close()
        ' The calendar code fills its name through cod_calendario_az1_mod_TextChanged.
        If My.Settings.Usar_calendario = "1" Then
            cod_calendario_az1_mod.Text = cod_cal
        ElseIf IsNumeric(cod_cal) AndAlso Int(cod_cal) < hz1_mod.Items.Count Then
            hz1_mod.SelectedIndex = Int(cod_cal)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If cod_mod.Text = "" Then MsgBox("Seleccione Tipo a Modificar") : Exit Sub
        If Not IsNumeric(precio_mod.Text) Or Not IsNumeric(dias_mod.Text) Then MsgBox("Introduzca Precio y Dias") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("UPDATE tipos_de_cursos set descripcion = @descripcion, precio = @precio, dias = @dias, activa_permiso = @activa_permiso, puerta_Asociada = @puerta, puerta_Asociada_2 = @puerta_2, cod_calendario = @cod_calendario where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", descripcion_mod.Text)
        cmd.Parameters.AddWithValue("@precio", CDbl(precio_mod.Text))
        cmd.Parameters.AddWithValue("@dias", dias_mod.Text)
        cmd.Parameters.AddWithValue("@activa_permiso", IIf(activa_permiso_mod.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@puerta", puerta_mod.Text)
        cmd.Parameters.AddWithValue("@puerta_2", puerta_2_mod.Text)
        cmd.Parameters.AddWithValue("@cod_calendario", calendario_elegido(cod_calendario_az1_mod.Text, hz1_mod))
        cmd.Parameters.AddWithValue("@id", cod_mod.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Modificado tipo de curso: " & descripcion_mod.Text, "0")
        MsgBox("Guardado")
        form1.showgrid_tipo_cursos()
    End Sub

    Private Sub Calendario_az1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged
        If Calendario_az1.SelectedIndex > 0 Then form1.busqu_calendarios_calendario_nombre_tipo_curso_Az1(Calendario_az1.Text)
    End Sub

    Private Sub cod_Calendario_az1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_Calendario_az1.TextChanged
        If Len(cod_Calendario_az1.Text) = 4 And cod_Calendario_az1.Text <> "0000" Then form1.busqu_calendario_calendario_tipo_cursos_az1(cod_Calendario_az1.Text)
    End Sub

    Private Sub Calendario_az1_mod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az1_mod.SelectedIndexChanged
        If Calendario_az1_mod.SelectedIndex > 0 Then form1.busqu_calendarios_calendario_nombre_tipo_curso_Az1_mod(Calendario_az1_mod.Text)
    End Sub

    Private Sub cod_calendario_az1_mod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod_calendario_az1_mod.TextChanged
        If Len(cod_calendario_az1_mod.Text) = 4 And cod_calendario_az1_mod.Text <> "0000" Then form1.busqu_calendario_calendario_tipo_cursos_az1_mod(cod_calendario_az1_mod.Text)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
