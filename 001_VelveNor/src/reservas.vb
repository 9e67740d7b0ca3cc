Imports MySql.Data.MySqlClient

''' <summary>
''' Room bookings (reservas) in the pavilions (comedores) and their rooms (salas). panel1 lists
''' the bookings of a day and moves one to another room; Panel2 makes a new booking. The opener
''' (form1 menu) fills the pavilion combos (form1.llenarcomedores) and picks the panel.
''' </summary>
Public Class reservas
    Public occ As Boolean
    Dim id_reserva As String = ""

    Private Sub reservas_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If fechareservas.Text = "" Then fechareservas.Text = Now.ToString("yyyy-MM-dd")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Index 0 is "Todos los Pabellon".
        If ComboBox1.SelectedIndex <= 0 Then
            form1.showgridreservas_todos()
        Else
            form1.showgridreservas()
        End If
    End Sub

    Private Sub datagrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datagrid2.CellClick
        If e.RowIndex < 0 Then Exit Sub
        id_reserva = datagrid2.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        form1.llenarsalas_modi()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If id_reserva = "" Then MsgBox("Seleccione la reserva") : Exit Sub
        If ComboBox5.SelectedIndex <= 0 Then MsgBox("Escoja sala.") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("UPDATE reservas set comedor = @comedor, sala = @sala where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@comedor", CStr(ComboBox4.SelectedIndex))
        ' Items are "n_sala | descripcion | Comensales: n".
        cmd.Parameters.AddWithValue("@sala", Split(ComboBox5.SelectedItem.ToString, " ")(0))
        cmd.Parameters.AddWithValue("@id", id_reserva)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Reserva " & id_reserva & " cambiada de sala", "0")
        Button1_Click(sender, e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        form1.showgridbus_cli(que.Text)
    End Sub

    Private Sub DataGrid1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Columns id, nombre, apellidos, telefono (form1.showgridbus_cli).
        With DataGrid1.Rows(e.RowIndex)
            cod_cliente.Text = .Cells(0).Value.ToString
            nombre.Text = .Cells(1).Value.ToString
            apellidos.Text = .Cells(2).Value.ToString
            telefono.Text = .Cells(3).Value.ToString
        End With
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        form1.llenarsalas()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        form1.comprobarsalas()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If ComboBox3.SelectedIndex <= 0 Then MsgBox("Escoja sala.") : Exit Sub
        If nombre.Text = "" Then MsgBox("Introduzca el cliente") : Exit Sub
        form1.comprobarsalas()
        If occ Then Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO reservas (comedor,sala,fecha,hora,cod_cliente,nombre_cliente,apellidos_cliente,telefono_cliente,comensales,comentarios,local) values(@comedor,@sala,@fecha,@hora,@cod_cliente,@nombre_cliente,@apellidos_cliente,@telefono_cliente,@comensales,@comentarios,@local)", form1.dbCon)
        cmd.Parameters.AddWithValue("@comedor", CStr(ComboBox2.SelectedIndex))
        ' The room is the text before the first space, as comprobarsalas reads it.
        cmd.Parameters.AddWithValue("@sala", Split(ComboBox3.SelectedItem.ToString, " ")(0))
        cmd.Parameters.AddWithValue("@fecha", fechalistados1.Text)
        cmd.Parameters.AddWithValue("@hora", hora.Text)
        cmd.Parameters.AddWithValue("@cod_cliente", cod_cliente.Text)
        cmd.Parameters.AddWithValue("@nombre_cliente", nombre.Text)
        cmd.Parameters.AddWithValue("@apellidos_cliente", apellidos.Text)
        cmd.Parameters.AddWithValue("@telefono_cliente", telefono.Text)
        cmd.Parameters.AddWithValue("@comensales", comensales.Text)
        cmd.Parameters.AddWithValue("@comentarios", comentarios.Text)
        cmd.Parameters.AddWithValue("@local", form1.Nlocal.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Nueva reserva de sala para " & nombre.Text & " " & apellidos.Text, "0")
        MsgBox("Reserva guardada")
        cod_cliente.Text = ""
        nombre.Text = ""
        apellidos.Text = ""
        telefono.Text = ""
        comentarios.Text = ""
        Label14.Text = ""
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Hide()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Hide()
    End Sub
End Class
