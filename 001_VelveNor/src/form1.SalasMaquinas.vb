' Stores and reads reservation and kiosk records in a MySQL database, taking every input straight
' from controls on other forms (Kiosko_Comprar_Codigo_Acceso_Temporal, salas, reservas,
' kiosko_reserva_maquina). Every method shares the form-level connection dbCon: it closes dbCon if
' it is set, opens it, runs one command and closes it again. Results go back through other forms
' or a return value: Kiosko_Navegador.NOP, the room combo boxes, reservas.Label14 with the
' reservas.occ flag, and an integer user count. Failed reader queries are reported through
' insertar_notificacion.
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.DirectoryServices.AccountManagement
Imports System.Management
Imports System.DirectoryServices

Imports System.Web.HttpUtility


Imports NITGEN.SDK.NBioBSP

Imports System.Speech
Imports System.Media

Imports DxVBLib
Imports kpialib.kpiasp


Partial Public Class form1
    Inherits System.Windows.Forms.Form



#Region "html APPLET"


    ''' <summary>
    ''' Adds an unpaid row with pagado '0' and an empty Referencia_pago. ultcodigo_web is called
    ''' before the INSERT, and its result, not anything from the new row, is what ends up in
    ''' Kiosko_Navegador.NOP.
    ''' </summary>
    Public Sub insertar_codigo_acceso_para_web(ByVal codigo As String)
        Dim calendario As String
        Dim fechacod2 As String = Format(Now.Date, "yyyy/MM/dd")
        ' When the setting is "1", the calendar field's text is stored. Otherwise hz1's selected
        ' index is stored as text; for example, index 2 becomes "2".
        Dim Usar_calendario As Boolean = My.Settings.Usar_calendario = "1"
        If Usar_calendario Then
            calendario = Kiosko_Comprar_Codigo_Acceso_Temporal.cod_Calendario_az1.Text
        Else
            calendario = Kiosko_Comprar_Codigo_Acceso_Temporal.hz1.SelectedIndex
        End If

        Dim Tipo_limitacion As String
        Tipo_limitacion = Kiosko_Comprar_Codigo_Acceso_Temporal.tipo_limitacion.Text


        Dim horacod As String
        Dim minutocod As String
        Dim segundocod As String
        horacod = Now.Hour
        minutocod = Now.Minute
        segundocod = Now.Second
        ' Pads each part to two digits, so 9:5:7 becomes "09:05:07".
        If Len(horacod) = 1 Then horacod = "0" + horacod
        If Len(minutocod) = 1 Then minutocod = "0" + minutocod
        If Len(segundocod) = 1 Then segundocod = "0" + segundocod

        Dim horacod2 As String = horacod + ":" + minutocod + ":" + segundocod



        Dim ultcod As String = ultcodigo_web()

        ' The shared connection is closed first because opening a MySqlConnection that is already
        ' open throws.
        If Not (dbCon Is Nothing) Then
            dbCon.Close() ' usada la var global. 
        End If

        dbCon.Open()

        Dim cmd As New MySqlCommand
        cmd.CommandText = "INSERT INTO Codigos_de_Acceso_Temporales_a_pagar_por_webs (precio,codigo, fecha, hora ,puerta,calendario_horario,tipo_limite,valor_limite,valor_adicional,pagado,Referencia_pago) values(@precio,@codigo,@fecha,@hora,@puerta,@calendario,@tipo_limite,@valor_limite,@valor_adicional,'0','')"
        cmd.Parameters.AddWithValue("@precio", Kiosko_Comprar_Codigo_Acceso_Temporal.Precio.Text)
        ' The If(x, "") form turns Nothing into an empty string, so this parameter is never null.
        cmd.Parameters.AddWithValue("@codigo", If(codigo, ""))
        cmd.Parameters.AddWithValue("@fecha", fechacod2)
        cmd.Parameters.AddWithValue("@hora", horacod2)
        ' The door is saved as the combo box position, not its text, and is -1 when nothing is
        ' selected.
        cmd.Parameters.AddWithValue("@puerta", CStr(Kiosko_Comprar_Codigo_Acceso_Temporal.puerta_1.SelectedIndex))
        cmd.Parameters.AddWithValue("@calendario", If(calendario, ""))
        cmd.Parameters.AddWithValue("@tipo_limite", If(Tipo_limitacion, ""))
        cmd.Parameters.AddWithValue("@valor_limite", Kiosko_Comprar_Codigo_Acceso_Temporal.valor_limitacion.Text)
        cmd.Parameters.AddWithValue("@valor_adicional", Kiosko_Comprar_Codigo_Acceso_Temporal.valor_adicional.Text)
        cmd.CommandType = CommandType.Text
        cmd.Connection = dbCon
        cmd.ExecuteNonQuery()

        dbCon.Close()


        Kiosko_Navegador.NOP.Text = ultcod



    End Sub

#End Region

#Region "RESERVAS "
    ''' <summary>
    ''' n_comedor is saved as the dining-room combo's selected index. llenarsalas looks rooms up by
    ''' that same index, so the two lists must keep the same order.
    ''' </summary>
    Public Sub nuevasala()

        If Not (dbCon Is Nothing) Then
            dbCon.Close() ' usada la var global. 
        End If

        dbCon.Open()

        Dim cmdSel As New MySqlCommand

        cmdSel.CommandText = "INSERT INTO salas (n_comedor, n_sala,descripcion,n_comensales) values(@n_comedor,@n_sala,@descripcion,@n_comensales)"
        cmdSel.Parameters.AddWithValue("@n_comedor", CStr(salas.depsec.SelectedIndex))
        cmdSel.Parameters.AddWithValue("@n_sala", salas.n_sala.Text)
        cmdSel.Parameters.AddWithValue("@descripcion", salas.descseccion.Text)
        cmdSel.Parameters.AddWithValue("@n_comensales", salas.comensales.Text)

        cmdSel.CommandType = CommandType.Text
        cmdSel.Connection = dbCon

        cmdSel.ExecuteNonQuery()

        dbCon.Close()


    End Sub

    Public Sub llenarsalas()


        ' Index 0 is treated as "no dining room chosen" and leaves ComboBox3 as it is.
        If reservas.ComboBox2.SelectedIndex = 0 Then

        Else
            reservas.ComboBox3.Items.Clear()
            ' The placeholder takes index 0, so real rooms start at index 1.
            reservas.ComboBox3.Items.Add("Escoja sala.")
            reservas.ComboBox3.SelectedIndex = 0
            Dim dataReader As IDataReader

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim dbCmdd As New MySqlCommand
            dbCmdd.Connection = dbCon
            dbCmdd.CommandText = "SELECT * FROM salas where N_comedor = @n_comedor;"
            dbCmdd.Parameters.AddWithValue("@n_comedor", CStr(reservas.ComboBox2.SelectedIndex))
            dbCmdd.CommandType = CommandType.Text

            Try
                dataReader = dbCmdd.ExecuteReader

            Catch ex As Exception
                insertar_notificacion("Error " & Err.Description, "0")

                Exit Sub
            End Try

            ' Each item reads "n_sala | descripcion | Personas: n_comensales". comprobarsalas
            ' takes the text before the first space as the room number, so n_sala must not contain
            ' spaces.
            While dataReader.Read()

                reservas.ComboBox3.Items.Add(dataReader("n_sala") & " | " & CStr(dataReader("descripcion")) & " | " & "Personas: " & dataReader("n_comensales"))

            End While

            dataReader = Nothing
            dbCon.Close()
        End If

    End Sub


    ''' <summary>
    ''' Works like llenarsalas, but for the edit controls ComboBox4 and ComboBox5, and the label
    ''' reads "Comensales:".
    ''' </summary>
    Public Sub llenarsalas_modi()


        If reservas.ComboBox4.SelectedIndex = 0 Then

        Else
            reservas.ComboBox5.Items.Clear()
            reservas.ComboBox5.Items.Add("Escoja sala.")
            reservas.ComboBox5.SelectedIndex = 0
            Dim dataReader As IDataReader

            If Not (dbCon Is Nothing) Then
                dbCon.Close()
            End If

            dbCon.Open()

            Dim dbCmdd As New MySqlCommand
            dbCmdd.Connection = dbCon
            dbCmdd.CommandText = "SELECT * FROM salas where N_comedor = @n_comedor;"
            dbCmdd.Parameters.AddWithValue("@n_comedor", CStr(reservas.ComboBox4.SelectedIndex))
            dbCmdd.CommandType = CommandType.Text

            Try
                dataReader = dbCmdd.ExecuteReader

            Catch ex As Exception
                insertar_notificacion("Error " & Err.Description, "0")

                Exit Sub
            End Try

            While dataReader.Read()

                reservas.ComboBox5.Items.Add(dataReader("n_sala") & " | " & CStr(dataReader("descripcion")) & " | " & "Comensales: " & dataReader("n_comensales"))

            End While

            dataReader = Nothing
            dbCon.Close()
        End If

    End Sub


    ''' <summary>
    ''' Checks whether the room selected in ComboBox3 already has a booking for that dining room,
    ''' date and time. It shows the result in Label14 and sets reservas.occ.
    ''' </summary>
    Public Sub comprobarsalas()
        Dim sala_ocupada As Integer = 0
        Dim numero_sala As String

        Dim letra As String
        Dim longitudcompleta As Integer
        ' If no item is selected, ToString throws and the error is swallowed. The length then
        ' stays 0, the loop never runs, numero_sala stays Nothing, and the query searches for sala
        ' "".
        Try
            longitudcompleta = Len(reservas.ComboBox3.SelectedItem.ToString)

        Catch ex As Exception

        End Try

        ' Scans for the first space. "12 | Terraza | Personas: 8" gives "12", while the
        ' placeholder "Escoja sala." gives "Escoja".
        For t As Integer = 1 To longitudcompleta
            letra = Mid(reservas.ComboBox3.SelectedItem.ToString, t, 1)
            If letra = " " Then
                Dim indicefinal As Integer = t - 1
                numero_sala = Mid(reservas.ComboBox3.SelectedItem.ToString, 1, indicefinal)

                Exit For
            End If
        Next


        Dim dataReader As IDataReader
        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        dbCmd.CommandText = "SELECT * FROM reservas where (comedor = @comedor) and (sala = @sala) and (fecha = @fecha) and ( hora = @hora);"
        dbCmd.Parameters.AddWithValue("@comedor", CStr(reservas.ComboBox2.SelectedIndex))
        dbCmd.Parameters.AddWithValue("@sala", If(numero_sala, ""))
        dbCmd.Parameters.AddWithValue("@fecha", reservas.fechalistados1.Text)
        dbCmd.Parameters.AddWithValue("@hora", reservas.hora.Text)
        dbCmd.CommandType = CommandType.Text
        Try
            dataReader = dbCmd.ExecuteReader()

        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            ' A failed query is treated as occupied, so a caller that checks occ will not book.
            reservas.occ = True
            Exit Sub
        End Try
        ' Any single matching row is enough to mark the room occupied; the number of rows is not
        ' used.
        While dataReader.Read()

            sala_ocupada = 1

        End While

        dataReader = Nothing
        dbCon.Close()
        If sala_ocupada = 1 Then
            reservas.Label14.Text = "Ocupada"
            MsgBox("sala Ocupada a esa hora")
            insertar_notificacion("Sala ocupada a esa hora", "0")
            reservas.occ = True
        Else
            reservas.Label14.Text = "Libre"
            reservas.occ = False
        End If


    End Sub


#End Region

#Region "MAQUINAS"
    ''' <summary>
    ''' Sums Numero_usuarios over this machine's bookings on the given date that fall within
    ''' min_reserva minutes either side of the requested time. If the query fails, the error is
    ''' logged and passed on to the caller.
    ''' </summary>
    Public Function comprobar_disponibilidad_maquinas() As Integer
        Dim longitudcompleta As Integer
        Try
            longitudcompleta = Len(reservas.ComboBox3.SelectedItem.ToString)

        Catch ex As Exception

        End Try
        Dim numero_sala As String

        Dim letra As String
        For t As Integer = 1 To longitudcompleta
            letra = Mid(reservas.ComboBox3.SelectedItem.ToString, t, 1)
            If letra = " " Then
                Dim indicefinal As Integer = t - 1
                numero_sala = Mid(reservas.ComboBox3.SelectedItem.ToString, 1, indicefinal)

                Exit For
            End If
        Next

        Dim mydatareader As IDataReader
        Dim hora_resta As String
        Dim hora_suma As String

        If Not (dbCon Is Nothing) Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim dbCmd As New MySqlCommand
        dbCmd.Connection = dbCon
        Dim usuarios_reservados As Integer = 0
        Dim hora_pedida As New DateTime
        ' The requested time is built from the hour and minute fields, with seconds fixed at 00, on
        ' today's date, so min_reserva minutes before 00:10 can fall on the day before.
        hora_pedida = Today.Add(CDate(kiosko_reserva_maquina.hora.Text + ":" + kiosko_reserva_maquina.minuto.Text + ":" + "00").TimeOfDay)


        ' The window runs min_reserva minutes either side of the request. With 30 minutes at 10:00
        ' it is 09:30 to 10:30. Int drops any fractional part of the field.
        hora_suma = hora_pedida.AddMinutes(Int(kiosko_reserva_maquina.min_reserva.Text))

        hora_resta = hora_pedida.AddMinutes(-Int(kiosko_reserva_maquina.min_reserva.Text))


        dbCmd.CommandText = "SELECT * FROM reservas_maquinas where (maquina = @maquina) and (fecha = @fecha);"
        dbCmd.Parameters.AddWithValue("@maquina", kiosko_reserva_maquina.cod.Text)
        ' The date is joined from the text fields as typed, with no zero padding, so it must match
        ' the stored fecha in that exact form.
        dbCmd.Parameters.AddWithValue("@fecha", kiosko_reserva_maquina.ano.Text + "-" + kiosko_reserva_maquina.mes.Text + "-" + kiosko_reserva_maquina.dia.Text)
        dbCmd.CommandType = CommandType.Text
        Try
            mydatareader = dbCmd.ExecuteReader()

        Catch ex As Exception
            insertar_notificacion("Error " & Err.Description, "0")
            Throw
        End Try
        While mydatareader.Read()
            ' Each booking's time is placed on the same day as hora_pedida, so only the time of
            ' day is compared.
            Dim hora_reservada As DateTime = hora_pedida.Date.Add(CDate(mydatareader("hora")).TimeOfDay)

            ' Both bounds are strict. With 30 minutes at 10:00, a booking at exactly 10:30 or
            ' 09:30 is not counted.
            If hora_reservada > hora_resta And hora_reservada < hora_suma Then
                ' Adds up users, not bookings. Two bookings of 2 and 3 users inside the window
                ' return 5.
                usuarios_reservados = usuarios_reservados + Int(mydatareader("Numero_usuarios"))
            End If


        End While
        ' The reader is dropped before the shared connection is closed, so the next method can
        ' reopen dbCon.
        mydatareader = Nothing
        dbCon.Close()
        Return usuarios_reservados


    End Function
#End Region

End Class
