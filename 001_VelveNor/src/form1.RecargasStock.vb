' Client lookup for the point-of-sale screens, balance top-ups and the grids for ticket analysis,
' ingredient stock and article labels. Most methods close the shared dbCon and reopen it before
' querying, so each starts from an open connection no matter what the last caller left behind.
' CodeSearch_tpv copies one usuarios row into the tpv and Carta_Virtual fields, or into
' crear_factura when modo_rellenar_dat_fact is set, then acts on tpv.tipooperacion. recargar
' writes a recharge line to l_tickets, adds the amount to the client's saldo, prints a receipt and
' writes the matching header row to tickets.
Imports MySql.Data.MySqlClient
Imports System.DirectoryServices
Imports System.net.Mail

Imports System.Management

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Command field that recargar replaces with a new MySqlCommand before each of its three
    ''' writes.
    ''' </summary>
    Dim cm As MySqlCommand

    ''' <summary>
    ''' Returns True once a client row has been copied with no exception, and False when no row
    ''' matches, a copy throws, the query fails or cod is "----". The nombre argument is not read.
    ''' </summary>
    Function CodeSearch_tpv(ByVal xSearch As String, ByVal nombre As String, ByVal cod As String) As Boolean
        Dim reader2 As MySqlDataReader
        ' "----" skips the database entirely and jumps to the closing label, so the result stays
        ' at its default False.
        If cod = "----" Then
            GoTo tomarnumero
        End If
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim leerdatos As MySqlCommand = New MySqlCommand
        leerdatos.Connection = dbCon
        leerdatos.CommandText = "SELECT * FROM usuarios where id = @id;"
        leerdatos.Parameters.AddWithValue("@id", xSearch)
        leerdatos.CommandType = CommandType.Text
        ' When the query fails, the error is logged and shown as a notification, the connection is
        ' closed and the function leaves with False before any form field changes.
        Try
            reader2 = leerdatos.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            gestion_de_error(ex.ToString)
            dbCon.Close()
            GoTo fin
        End Try
        ' Clears both forms first, so a search that finds no row leaves zeros and blanks instead
        ' of the previous client's data.
        Try
            tpv.saldo.Text = "0"
            tpv.codcli.Text = "0"
            tpv.puntos.Text = "0"
            tpv.tcli.Text = "0"
            tpv.APEL_CLI.Text = ""
            tpv.DIRECC_CLI.Text = ""
            tpv.DNI_CLI.Text = ""
            tpv.ncli.Text = ""
            tpv.tel_cli.Text = ""
            tpv.scli.Text = "0"
            Carta_Virtual.saldo.Text = "0"
            Carta_Virtual.codcli.Text = "0"
            Carta_Virtual.puntos.Text = "0"
            Carta_Virtual.tcli.Text = "0"
            Carta_Virtual.APEL_CLI.Text = ""
            Carta_Virtual.DIRECC_CLI.Text = ""
            Carta_Virtual.DNI_CLI.Text = ""
            Carta_Virtual.ncli.Text = ""
            Carta_Virtual.tel_cli.Text = ""
            Carta_Virtual.scli.Text = "0"
        Catch ex As Exception

        End Try
        While reader2.Read()
            Try
                ' A null column turns into DBNull, and assigning it to Text throws. Only direccion
                ' and dni have their own empty Try blocks. A null anywhere else drops to the outer
                ' Catch, which sets the result to False.
                tpv.Ncliente.Text = reader2("nombre")
                With tpv
                    .saldo.Text = reader2("saldo")
                    .codcli.Text = reader2("id")
                    .puntos.Text = reader2("puntos")
                    .tcli.Text = reader2("tipo_cliente")

                    .activoc.Text = reader2("activo")
                    .APEL_CLI.Text = reader2("apellidos")
                    Try
                        .DIRECC_CLI.Text = reader2("direccion")
                    Catch ex As Exception
                    End Try
                    Try
                        .DNI_CLI.Text = reader2("dni")
                    Catch ex As Exception
                    End Try
                    .ncli.Text = reader2("nombre")
                    .tel_cli.Text = reader2("telefono")
                    .scli.Text = reader2("saldo")

                    ' In invoice-fill mode the row goes to crear_factura and the flag is cleared
                    ' so this happens only once. The jump to datoscargados then skips
                    ' Carta_Virtual, the inactive warning and the operation dispatch, and the
                    ' result is never set to True on this path.
                    If modo_rellenar_dat_fact = True Then
                        crear_factura.ID_CLI.Text = reader2("id")
                        crear_factura.APE_CLI.Text = reader2("apellidos")
                        Try
                            crear_factura.DNI_CLI.Text = reader2("dni")
                        Catch ex As Exception
                        End Try
                        Try
                            crear_factura.DIRECC_CLI.Text = reader2("direccion")
                        Catch ex As Exception
                        End Try

                        crear_factura.N_CLI.Text = reader2("nombre")
                        crear_factura.tel_cli.Text = reader2("telefono")
                        modo_rellenar_dat_fact = False
                        GoTo datoscargados
                    End If
                    ' activo "0" marks an inactive client. The cashier is warned and a
                    ' notification is logged, but loading still goes on.
                    If .activoc.Text = "0" Then
                        MsgBox(" Cliente Inactivo")
                        insertar_notificacion("Cliente Inactivo", "0")
                    End If
                    CodeSearch_tpv = True
                End With
                With Carta_Virtual
                    .saldo.Text = reader2("saldo")
                    .codcli.Text = reader2("id")
                    .puntos.Text = reader2("puntos")
                    .tcli.Text = reader2("tipo_cliente")

                    .activoc.Text = reader2("activo")
                    .APEL_CLI.Text = reader2("apellidos")
                    Try
                        .DIRECC_CLI.Text = reader2("direccion")
                    Catch ex As Exception
                    End Try
                    Try
                        .DNI_CLI.Text = reader2("dni")
                    Catch ex As Exception
                    End Try
                    .ncli.Text = reader2("nombre")
                    .tel_cli.Text = reader2("telefono")
                    .scli.Text = reader2("saldo")

                    If modo_rellenar_dat_fact = True Then
                        crear_factura.ID_CLI.Text = reader2("id")
                        crear_factura.APE_CLI.Text = reader2("apellidos")
                        Try
                            crear_factura.DNI_CLI.Text = reader2("dni")
                        Catch ex As Exception
                        End Try
                        Try
                            crear_factura.DIRECC_CLI.Text = reader2("direccion")
                        Catch ex As Exception
                        End Try

                        crear_factura.N_CLI.Text = reader2("nombre")
                        crear_factura.tel_cli.Text = reader2("telefono")
                        modo_rellenar_dat_fact = False
                        GoTo datoscargados
                    End If
                    ' The tpv.activoc test keeps the warning from appearing a second time when the
                    ' tpv block above has already shown it for the same client.
                    If .activoc.Text = "0" AndAlso tpv.activoc.Text <> "0" Then
                        MsgBox(" Cliente Inactivo")
                        insertar_notificacion("Cliente inactivo", "0")

                    End If
                    CodeSearch_tpv = True
                End With

            Catch ex As Exception
                CodeSearch_tpv = False
            End Try
        End While
        ' Runs whether or not a row was found. Only "Venta" checks that a client was loaded before
        ' finishing payment. "Recarga" and "Comprobacion" always continue, "Modificacion" loads
        ' the id into the edit dialog and shows it modally, and "ident" does nothing.
        Select Case tpv.tipooperacion.Text
            Case "Venta"
                If CodeSearch_tpv = True Then
                    tpv.finalizar_pago_huella()
                End If
            Case "Recarga"
                tpv.cont_rec()
            Case "Comprobacion"
                tpv.cont_compo()
            Case "Modificacion"
                moddatoclitpv.cargardatoscliente(xSearch)
                moddatoclitpv.ShowDialog()
            Case "ident"

        End Select
datoscargados:
        reader2.Close()
        reader2 = Nothing

        dbCon.Close()
fin:
        Exit Function
' Reached only through the "----" jump.
tomarnumero:
    End Function

    ''' <summary>
    ''' Order matters here: the line item, then read and update the balance, then print the receipt,
    ''' then the ticket header. Both inserts get their N_ticket from ultticket() at different
    ''' moments, so the two rows share a number only if it has not changed in between.
    ''' </summary>
    Sub recargar(ByVal id_cli As String, ByVal n_cli As String, ByVal id_cama As String, ByVal n_cama As String, ByVal cant As String, ByVal ndtpv As String, ByVal loc As String)

        Dim ahora As String
        ' The date is stored as text such as "2024/03/07", and the same value goes into both
        ' inserts.
        ahora = Format(Now.Date(), "yyyy/MM/dd")
        tpv.Nsesion.Text = (ultsesion())
        tpv.Nlocal.Text = Nlocal.Text
        tpv.Ntpv.Text = ntpv.Text
        tpv.Nticket.Text = (ultticket())

        Dim lahoraActual, saldo_act_cli, s_actual_cli As String

        ' Each part is padded to two digits, so 9:5:3 becomes "09:05:03".
        lahoraActual = Now.Hour.ToString()
        If Len(lahoraActual) = 1 Then
            lahoraActual = "0" & lahoraActual
        End If
        Dim minutoActuaL As String = Now.Minute.ToString()
        If Len(minutoActuaL) = 1 Then
            minutoActuaL = "0" & minutoActuaL
        End If
        Dim segundoactual As String = Now.Second.ToString()
        If Len(segundoactual) = 1 Then
            segundoactual = "0" & segundoactual
        End If
        Dim horaactual As String = lahoraActual & ":" & minutoActuaL & ":" & segundoactual

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        With tpv
            ' The recharge line item uses fixed values: code 'Rec', quantity 1, zero net price and
            ' discount, and the amount as both the VAT-inclusive price and the total.
            sql = "INSERT INTO l_tickets(N_ticket,cod_art,desc_Art,num_Art,Cod_cliente,Nombre_cliente,fecha,hora,Cod_Camarero,Nombre_camarero,tarifa,precio_SIVA,precio_CIVA,dto,TOTAL_IMPORTE_SDTO,TOTAL_IMPORTE) values( " _
                         & "@N_ticket,'Rec','Recarga','1',@Cod_cliente,@Nombre_cliente,@fecha,@hora,@Cod_Camarero,@Nombre_camarero," & _
                         "@tarifa,'0',@cant,'0','0',@cant )"
        End With
        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@N_ticket", tpv.Nticket.Text)
        ' If(x, "") passes an empty string instead of Nothing for missing names and ids.
        cm.Parameters.AddWithValue("@Cod_cliente", If(id_cli, ""))
        cm.Parameters.AddWithValue("@Nombre_cliente", If(n_cli, ""))
        cm.Parameters.AddWithValue("@fecha", ahora)
        cm.Parameters.AddWithValue("@hora", horaactual)
        cm.Parameters.AddWithValue("@Cod_Camarero", If(id_cama, ""))
        cm.Parameters.AddWithValue("@Nombre_camarero", If(n_cama, ""))
        cm.Parameters.AddWithValue("@tarifa", tpv.ntarifa.Text)
        ' Nothing becomes 0 here, but cant must already be numeric text. The empty-string default
        ' further down is applied only after this insert has run.
        cm.Parameters.AddWithValue("@cant", CDbl(If(cant, "0")))
        cm.ExecuteNonQuery()

        Dim reader As MySqlDataReader
        Dim leerdatos As MySqlCommand = New MySqlCommand

        leerdatos.Connection = dbCon
        leerdatos.CommandText = "SELECT * FROM `usuarios` WHERE `id`=@id;"
        leerdatos.Parameters.AddWithValue("@id", id_cli)
        leerdatos.CommandType = CommandType.Text
        reader = leerdatos.ExecuteReader()

        ' If several rows come back, the last one wins. If none do, saldo_act_cli stays Nothing,
        ' which VB treats as equal to "", so the check below makes it "0".
        While reader.Read()
            saldo_act_cli = reader("saldo")
        End While
        If saldo_act_cli = "" Then
            saldo_act_cli = "0"
        End If
        If cant = "" Then
            cant = "0"
        End If
        ' Example: saldo "12.5" plus cant "10" gives 22.5, which is held as text in s_actual_cli
        ' and converted back with CDbl for the update.
        s_actual_cli = CDbl(saldo_act_cli) + CDbl(cant)
        reader.Close()
        reader = Nothing
        Dim sql3 = "update usuarios set saldo= @saldo Where ID = @id"
        cm = New MySqlCommand
        cm.CommandText = sql3
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@saldo", CDbl(s_actual_cli))
        cm.Parameters.AddWithValue("@id", id_cli)
        cm.ExecuteNonQuery()

        ' The receipt fields must be set before imprimir_cosa_a_alguien, which prints them, with
        ' the new balance as the saldo figure.
        tpv.titulo_c = "Recarga de Saldo"
        tpv.importe_c = cant
        tpv.concepto_c = "Recarga"
        tpv.a_aquien_c = n_cli

        tpv.importe_n_saldo_c = s_actual_cli
        tpv.imprimir_cosa_a_alguien()

        tpv.Nsesion.Text = (ultsesion())
        tpv.Nlocal.Text = Nlocal.Text
        tpv.Ntpv.Text = ntpv.Text
        tpv.Nticket.Text = (ultticket())

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        With tpv
            ' Header for the recharge: cash payment, tendered amount equal to the total, no
            ' change, tipo 'Recarga'. The seller is the logged-in ID_Usuario, not the id_cama
            ' passed in.
            sql = "INSERT INTO tickets(N_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_devuelto,importe_entregado_fp2,importe_total,tipo) values( " _
                         & "@N_ticket,@local,@tpv,@sesion,@vendedor,@cliente,'Contado',@fecha,@hora,@cant,'0','0',@cant,'Recarga' )"
        End With
        cm = New MySqlCommand
        cm.CommandText = sql
        cm.CommandType = CommandType.Text
        cm.Connection = dbCon
        cm.Parameters.AddWithValue("@N_ticket", tpv.Nticket.Text)
        cm.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cm.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        cm.Parameters.AddWithValue("@sesion", tpv.Nsesion.Text)
        cm.Parameters.AddWithValue("@vendedor", If(ID_Usuario, ""))
        cm.Parameters.AddWithValue("@cliente", If(id_cli, ""))
        cm.Parameters.AddWithValue("@fecha", ahora)
        cm.Parameters.AddWithValue("@hora", horaactual)
        cm.Parameters.AddWithValue("@cant", CDbl(cant))
        cm.ExecuteNonQuery()

        dbCon.Close()

        ' Refreshes the session and ticket numbers for the next sale, shows a summary of the new
        ' balance, amount and client name, then resets tpv to its default client via
        ' cliente_Defecto.
        tpv.Nsesion.Text = (ultsesion())
        tpv.Nlocal.Text = Nlocal.Text
        tpv.Ntpv.Text = ntpv.Text
        tpv.Nticket.Text = (ultticket())
        tpv.ascli.Text = s_actual_cli
        tpv.atotal.Text = cant
        tpv.ancli.Text = n_cli
        tpv.cliente_Defecto()
    End Sub


    ''' <summary>
    ''' Loads every row of tickets into analisis_Saldos.DataGrid4 with no filter. Its result is a
    ''' read-only view of the filled DataSet.
    ''' </summary>
    Public Sub showgridanalisis()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim w As Integer = 1
        With analisis_Saldos
            Dim MyAdp4 As MySqlDataAdapter
            Dim ds4 As DataSet
            Dim sql As MySqlCommand = New MySqlCommand
            sql.Connection = dbCon
            sql.CommandText = "SELECT * FROM tickets "
            sql.CommandType = CommandType.Text
            sql.Connection = dbCon
            MyAdp4 = New MySqlDataAdapter(sql)
            ds4 = New DataSet
            MyAdp4.Fill(ds4)
            .DataGrid4.DataSource = ds4.Tables(0).DefaultView
        End With

        dbCon.Close()
    End Sub

    ''' <summary>
    ''' Searches ingredients by substring of descripcion and shows the ID, description and the nine
    ''' stock columns in cons_stock.DataGrid5.
    ''' </summary>
    Sub showgridbus_compro_stock(ByVal que As String)
        With cons_stock
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim MyAdp As MySqlDataAdapter
            Dim ds As DataSet
            Dim sql As MySqlCommand = New MySqlCommand
            sql.Connection = dbCon
            sql.CommandText = ("SELECT ID,descripcion,stock,stock2,stock3,stock4,stock5,stock6,stock7,stock8,stock9 FROM ingredientes where (descripcion like @que);")
            ' The wildcards go into the parameter value, so que "har" becomes "%har%", and an
            ' empty que matches every non-null description.
            sql.Parameters.AddWithValue("@que", "%" & que & "%")
            sql.CommandType = CommandType.Text
            sql.Connection = dbCon
            MyAdp = New MySqlDataAdapter(sql)
            Try
                ds = New DataSet
                MyAdp.Fill(ds)
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
                dbCon.Close()
                Exit Sub
            End Try

            .DataGrid5.DataSource = ds.Tables(0).DefaultView
            ' Widths are set by position and follow the 11 selected columns: ID 50, description
            ' 250 and each stock column 55. The SELECT list and these indexes have to change
            ' together.
            .DataGrid5.Columns(0).Width = 50
            .DataGrid5.Columns(1).Width = 250
            .DataGrid5.Columns(2).Width = 55
            .DataGrid5.Columns(3).Width = 55
            .DataGrid5.Columns(4).Width = 55
            .DataGrid5.Columns(5).Width = 55
            .DataGrid5.Columns(6).Width = 55
            .DataGrid5.Columns(7).Width = 55
            .DataGrid5.Columns(8).Width = 55
            .DataGrid5.Columns(9).Width = 55
            .DataGrid5.Columns(10).Width = 55
        End With


        dbCon.Close()
    End Sub

    Sub showgridbus_list_Art_eti(ByVal que As String)
        With etiquetas

            ' dbCon is not opened here. MySqlDataAdapter.Fill opens a closed connection itself and
            ' closes it again afterwards.
            Dim MyAdp As MySqlDataAdapter
            Dim ds As DataSet
            Dim sql As MySqlCommand = New MySqlCommand
            sql.Connection = dbCon
            sql.CommandText = ("SELECT * FROM articulos where (descripcion like @que) or (fabricante like @que);")
            sql.Parameters.AddWithValue("@que", "%" & que & "%")
            sql.CommandType = CommandType.Text
            sql.Connection = dbCon
            MyAdp = New MySqlDataAdapter(sql)
            Try
                ds = New DataSet
                MyAdp.Fill(ds)
                .DataGrid5.DataSource = ds.Tables(0).DefaultView
            Catch ex As Exception
                MsgBox("Error" & ex.ToString)
                insertar_notificacion("Error al buscar showgrid list art eti " & ex.ToString, "0")
                gestion_de_error(ex.ToString)
            End Try


        End With

    End Sub
End Class
