Imports MySql.Data.MySqlClient
''' <summary>
''' Edit one type of temporary access code (Tipos_Codigos_de_Acceso_Temporales, id in cod). Timer1
''' loads the row once the dialog is shown; Panel1 (calendar) is shown when calendars are used,
''' else the schedule list hz1 is used: its position is stored, as Alta stores it and
''' llenar_precio_tipo_codigo reads it.
''' </summary>
Public Class Modificar_tipo_de_codigo_de_Acceso_temporal
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM Tipos_Codigos_de_Acceso_Temporales where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", cod.Text)
        Dim cal As String = ""
        Dim r As MySqlDataReader = cmd.ExecuteReader()
        While r.Read()
            descripcion.Text = r("descripcion").ToString
            precio.Text = r("precio").ToString
            puerta.Text = r("puerta").ToString
            tipo_limitacion.Text = r("tipo_limite").ToString
            valor_limite.Text = r("valor_limite").ToString
            valor_adicional.Text = r("valor_adicional").ToString
            cal = r("calendario_horario").ToString
            puerta_2.Text = r("puerta_2").ToString
            n_dig_cod.Text = r("Maximos_digitos_codigo").ToString
            CheckBox1.Checked = (r("No_crear_codigo").ToString = "1")
        End While
        r.Close()
        form1.dbCon.Close()
        If Panel1.Visible Then
            form1.busqu_calendario_calendario_mod_tipo_codigos_az1(cal)
        Else
            If Val(cal) < hz1.Items.Count Then hz1.SelectedIndex = Val(cal)
        End If
    End Sub

    Private Sub Calendario_az1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calendario_az1.SelectedIndexChanged
        form1.busqu_calendarios_calendario_nombre_mod_tipo_codigo_Az1(Calendario_az1.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If descripcion.Text = "" Then MsgBox("Introduzca Descripcion") : Exit Sub
        Dim cal As String
        If Panel1.Visible Then
            If cod_Calendario_az1.Text = "0000" Then MsgBox("Seleccione Calendario de Activacion Automatica") : Exit Sub
            cal = cod_Calendario_az1.Text
        Else
            If hz1.SelectedIndex <= 0 Then MsgBox("Seleccione Horario de Activacion Automatica") : Exit Sub
            cal = CStr(hz1.SelectedIndex)
        End If
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("update Tipos_Codigos_de_Acceso_Temporales set descripcion = @descripcion, precio = @precio, puerta = @puerta, calendario_horario = @cal, tipo_limite = @tipo_limite, valor_limite = @valor_limite, valor_adicional = @valor_adicional, puerta_2 = @puerta_2, Maximos_digitos_codigo = @digitos, No_crear_codigo = @no_crear where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@descripcion", descripcion.Text)
        cmd.Parameters.AddWithValue("@precio", Val(Replace(precio.Text, ",", ".")))
        cmd.Parameters.AddWithValue("@puerta", puerta.Text)
        cmd.Parameters.AddWithValue("@cal", cal)
        cmd.Parameters.AddWithValue("@tipo_limite", tipo_limitacion.Text)
        cmd.Parameters.AddWithValue("@valor_limite", valor_limite.Text)
        cmd.Parameters.AddWithValue("@valor_adicional", valor_adicional.Text)
        cmd.Parameters.AddWithValue("@puerta_2", If(puerta_2.SelectedIndex > 0, puerta_2.Text, ""))
        cmd.Parameters.AddWithValue("@digitos", n_dig_cod.Text)
        cmd.Parameters.AddWithValue("@no_crear", If(CheckBox1.Checked, "1", "0"))
        cmd.Parameters.AddWithValue("@id", cod.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Modificado tipo de codigo de acceso temporal " & cod.Text, "0")
        form1.showgrid_tipos_codigos_De_acceso()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
