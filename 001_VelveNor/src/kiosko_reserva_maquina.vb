Imports MySql.Data.MySqlClient

''' <summary>
''' Kiosk: the identified member (kiosko_datos_de_usuario) books a machine for today. dia, mes,
''' ano, hora and minuto are set by kiosko_datos_de_usuario.Button5 to the current time.
''' </summary>
Public Class kiosko_reserva_maquina
    Dim tipo_maquina As String
    Dim usuarios_limite As Integer = 1

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' Items are "id - descripcion".
        tipo_maquina = Split(ListBox1.SelectedItem.ToString, " ")(0)
        min_reserva.Text = form1.minutos_tipos_maquinas_reservar_kiosko(tipo_maquina)
        cod.Text = "-"
        n_pag_maquina.Text = "0"
        form1.llenar_maquinas_reservar_kiosko(n_pag_maquina.Text, tipo_maquina)
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If ListBox2.SelectedItem Is Nothing Then Exit Sub
        ' Items are "N_maquina - descripcion"; the booking stores the machine id.
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM maquinas where (N_maquina = @n_maquina) and (tipo_maquina = @tipo_maquina);", form1.dbCon)
        cmd.Parameters.AddWithValue("@n_maquina", Split(ListBox2.SelectedItem.ToString, " ")(0))
        cmd.Parameters.AddWithValue("@tipo_maquina", tipo_maquina)
        Dim dr As IDataReader = cmd.ExecuteReader()
        While dr.Read()
            cod.Text = dr("id")
            usuarios_limite = Int(dr("usuarios"))
        End While
        dr.Close()
        form1.dbCon.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Next page of five types; after the last page, the first.
        form1.llenartipos_maquinas_reservar_kiosko(CStr(Int(Label2.Text) + 1))
        If ListBox1.Items.Count = 0 Then
            Label2.Text = "0"
            form1.llenartipos_maquinas_reservar_kiosko(Label2.Text)
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        form1.llenar_maquinas_reservar_kiosko(CStr(Int(n_pag_maquina.Text) + 1), tipo_maquina)
        If ListBox2.Items.Count = 0 Then
            n_pag_maquina.Text = "0"
            form1.llenar_maquinas_reservar_kiosko(n_pag_maquina.Text, tipo_maquina)
        End If
    End Sub

    ''' <summary>Adds horas and minutos to the time shown, keeping minuto at two digits.</summary>
    Sub mover_hora(ByVal horas As Integer, ByVal minutos As Integer)
        Dim h As Integer = (Int(hora.Text) + horas + 24) Mod 24
        Dim m As Integer = (Int(minuto.Text) + minutos + 60) Mod 60
        hora.Text = h.ToString
        minuto.Text = Format(m, "00")
        Button13.Enabled = minuto.Text <> "00"
        Button15.Enabled = hora.Text <> "0"
        aviso.Text = ""
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        mover_hora(1, 0)
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        mover_hora(-1, 0)
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        mover_hora(0, 1)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        mover_hora(0, -1)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cod.Text = "-" Then
            aviso.Text = "Seleccione una maquina"
            Exit Sub
        End If
        ' Same rules as Reservas_maquinas.Button9: sanctions over the maximum, or the places
        ' already booked around this time plus this one over the machine's limit, refuse it.
        If Int(kiosko_datos_de_usuario.n_sanc.Text) > Int(opciones.max_sanciones.Text) Then
            aviso.Text = "Sobrepaso las sanciones permitidas este mes"
            Exit Sub
        End If
        If form1.comprobar_disponibilidad_maquinas() + 1 > usuarios_limite Then
            aviso.Text = "No Disponible. Pruebe con otra hora o maquina"
            Exit Sub
        End If

        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO reservas_maquinas (maquina,fecha,cod_cliente,nombre_cliente,apellidos_Cliente,telefono_cliente,Tipo_maquina,hora,numero_usuarios,asistio,local) values(@maquina,@fecha,@cod_cliente,@nombre_cliente,@apellidos_cliente,@telefono_cliente,@tipo_maquina,@hora,1,'0',@local)", form1.dbCon)
        cmd.Parameters.AddWithValue("@maquina", cod.Text)
        cmd.Parameters.AddWithValue("@fecha", ano.Text + "-" + mes.Text + "-" + dia.Text)
        cmd.Parameters.AddWithValue("@cod_cliente", kiosko_datos_de_usuario.ID.Text)
        cmd.Parameters.AddWithValue("@nombre_cliente", kiosko_datos_de_usuario.Nombre.Text)
        cmd.Parameters.AddWithValue("@apellidos_cliente", kiosko_datos_de_usuario.apellidos.Text)
        cmd.Parameters.AddWithValue("@telefono_cliente", kiosko_datos_de_usuario.Telefono.Text)
        cmd.Parameters.AddWithValue("@tipo_maquina", tipo_maquina)
        cmd.Parameters.AddWithValue("@hora", hora.Text + ":" + minuto.Text + ":00")
        cmd.Parameters.AddWithValue("@local", form1.Nlocal.Text)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Kiosko - Reserva de maquina " & cod.Text & " para " & kiosko_datos_de_usuario.Nombre.Text, "0")

        aviso.Text = ""
        Label2.Text = "0"
        Kiosko_operacion_realizada.Show()
        Me.Hide()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        aviso.Text = ""
        Label2.Text = "0"
        kiosko_datos_de_usuario.Show()
        Me.Hide()
    End Sub
End Class
