' Fills two ticket listings from the MySQL tickets table by choosing one of several fixed SELECT
' statements from the filters passed in. Both methods follow the same path. They reset the shared
' dbCon connection and pick the query text through three If blocks, where a later match overwrites
' an earlier one. They then bind every filter and two date text boxes as parameters, fill a
' DataSet and bind its first table to a grid. In local, tpv, camarero and cliente, the string "0"
' means that filter is not chosen.
Imports MySql.Data.MySqlClient ' libreria para conectar mysql
Imports System.Drawing.Printing
Imports System.Management
Imports NITGEN.SDK.NBioBSP
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters take precedence in this order: cliente first, then camarero (only when local is
    ''' "0"), then local with or without tpv. Example: local="3", tpv="0", camarero="5",
    ''' cliente="0", anuladas=False selects the local-only query without voided tickets. The
    ''' camarero block needs local="0", so the camarero filter is not applied in that case.
    ''' </summary>
    Sub showgrid4(ByVal local As String, ByVal tpv As String, ByVal camarero As String, ByVal cliente As String, ByVal anuladas As Boolean)
        ' Closing first puts the shared connection into a closed state, so the Open below does not
        ' fail on a connection that an earlier caller left open.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        Dim tipo As Integer

        tipo = 1

        With listtick

            ' One command object gets whichever CommandText the blocks below assign last. The
            ' parameters are added only after that text is settled.
            Dim comando As New MySqlCommand()
            comando.Connection = dbCon
            ' The first block picks a date-only query, a local-only query or a local-plus-tpv
            ' query. The choice depends on which of local and tpv are set, and applies only while
            ' camarero and cliente are "0" or local is set.
            If local = "0" And camarero = "0" And cliente = "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (fecha between @fecha1 And @fecha2)"
                Else
                    ' The test anulado <> '1' also drops rows whose anulado is NULL, because a
                    ' comparison with NULL is not true in SQL.
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If

            ElseIf local <> "0" And tpv = "0" And cliente = "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If
            ElseIf local <> 0 And tpv <> 0 Then
                ' Comparing the String with the number 0 is a numeric comparison, so local and tpv
                ' must hold numeric text here. For example, tpv="00" fails this test as zero, but
                ' it also fails the string test tpv = "0" above, so neither branch assigns a
                ' query.
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If
            Else
            End If

            ' The second block overrides the first only when no local and no client is given. It
            ' restricts the rows to vendedor = camarero within the date range.
            If local = "0" And camarero <> "0" And cliente = "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If
                If local <> "0" And tpv = "0" Then
                    If anuladas = True Then
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero)and (local = @local)and (fecha between @fecha1 And @fecha2)"
                    Else
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero)and (local = @local)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                    End If
                ElseIf local <> 0 And tpv <> 0 Then
                    If anuladas = True Then
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)"
                    Else
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                    End If
                Else
                End If
            Else
            End If

            ' The last block wins over both earlier ones. When any client is set, only cliente and
            ' the date range filter the rows, and local, tpv and camarero are ignored.
            If cliente <> "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (cliente = @cliente) and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (cliente = @cliente) and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If

            End If

            ' These lines run for whichever query was chosen. Setting the connection again repeats
            ' the assignment made when the command was created.
            comando.CommandType = CommandType.Text
            comando.Connection = dbCon
            ' All six parameters are added whatever query was chosen. Each SQL text references
            ' only the ones its filter needs.
            comando.Parameters.AddWithValue("@local", local)
            comando.Parameters.AddWithValue("@tpv", tpv)
            comando.Parameters.AddWithValue("@camarero", camarero)
            comando.Parameters.AddWithValue("@cliente", cliente)
            ' Dates are passed as the raw text of the two boxes, so the range depends on how the
            ' fecha column compares with that text. BETWEEN includes both end dates.
            comando.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            comando.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

            ' The adapter reuses the command as its select command. Fill runs it on the connection
            ' opened above and puts the rows into the DataSet's first table.
            Dim da As New MySqlDataAdapter(comando)
            Dim ds As New DataSet
            da.Fill(ds)

            ' Binding replaces whatever the grid showed before with this call's result. Tables(0)
            ' exists because Fill creates a table even when the query returns no rows.
            .DataGrid4.DataSource = ds.Tables(0).DefaultView
            ' Closing here leaves dbCon closed for the next caller, which matches the
            ' close-then-open at the top of each method.
            dbCon.Close()
        End With

    End Sub

    ''' <summary>
    ''' Uses the same query selection and precedence as showgrid4. Dates come from vfechalistados1
    ''' and vfechalistados2, and the result goes to VDataGrid4, all reached through listusu. A
    ''' change to a filter rule or column list has to be made in both methods, or the two listings
    ''' will show different rows for the same filters.
    ''' </summary>
    Sub showgrid4_usu(ByVal local As String, ByVal tpv As String, ByVal camarero As String, ByVal cliente As String, ByVal anuladas As Boolean)
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        dbCon.Open()

        Dim tipo As Integer

        tipo = 1

        ' Members written with a leading dot inside this block are read from listusu, not from
        ' listtick.
        With listusu

            Dim comando As New MySqlCommand()
            comando.Connection = dbCon
            ' With no local, camarero or client given, only the date range, plus the anulado test
            ' when anuladas is False, limits the rows.
            If local = "0" And camarero = "0" And cliente = "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If

            ElseIf local <> "0" And tpv = "0" And cliente = "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If
            ElseIf local <> 0 And tpv <> 0 Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If
            Else
            End If

            ' This assignment overwrites the first block's choice whenever a camarero is given
            ' without a local or client.
            If local = "0" And camarero <> "0" And cliente = "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If
                If local <> "0" And tpv = "0" Then
                    If anuladas = True Then
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero)and (local = @local)and (fecha between @fecha1 And @fecha2)"
                    Else
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero)and (local = @local)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                    End If
                ElseIf local <> 0 And tpv <> 0 Then
                    If anuladas = True Then
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2)"
                    Else
                        comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (vendedor = @camarero) and (local = @local)and (tpv = @tpv)and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                    End If
                Else
                End If
            Else
            End If

            ' As in showgrid4, a client filter overrides everything chosen above. The camarero,
            ' local and tpv values are still bound as parameters but go unused.
            If cliente <> "0" Then
                If anuladas = True Then
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (cliente = @cliente) and (fecha between @fecha1 And @fecha2)"
                Else
                    comando.CommandText = "SELECT id,n_ticket,local,tpv,sesion,vendedor,cliente,f_pago,fecha,hora,importe_entregado_fp1,importe_entregado_fp2,importe_total,comedor,sala,anulado,f_pago_2 FROM tickets where (cliente = @cliente) and (fecha between @fecha1 And @fecha2) and ( anulado <> '1')"
                End If

            End If

            comando.CommandType = CommandType.Text
            comando.Connection = dbCon
            comando.Parameters.AddWithValue("@local", local)
            comando.Parameters.AddWithValue("@tpv", tpv)
            comando.Parameters.AddWithValue("@camarero", camarero)
            comando.Parameters.AddWithValue("@cliente", cliente)
            ' The date range for this listing comes from the v-prefixed boxes, so the two listings
            ' can use different periods.
            comando.Parameters.AddWithValue("@fecha1", .vfechalistados1.Text)
            comando.Parameters.AddWithValue("@fecha2", .vfechalistados2.Text)

            Dim da As New MySqlDataAdapter(comando)
            Dim ds As New DataSet
            da.Fill(ds)

            ' The rows go to VDataGrid4, so the listing shown through listtick is not changed by
            ' this call.
            .VDataGrid4.DataSource = ds.Tables(0).DefaultView
            dbCon.Close()
        End With

    End Sub
End Class
