' Fills the numbered rows of the kios_vent_reservas_maquinas window with machine bookings read
' from the reservas_maquinas table for the date in its fecha field. Only bookings whose time of
' day is later than half an hour before the time in its hora field are placed. The query runs on
' the shared dbCon connection, which is closed and reopened first and closed again at the end.
' Matching rows fill slots 1 to 28 in time order, and the window's hay_segunda_pa flag tells
' whether a 15th slot was reached. A failed query is reported through insertar_notificacion and
' ends the method early.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    ''' <summary>
    ''' Needs dbCon to hold a connection object and the window's hora field to contain a time, since
    ''' both are used outside any Try. It only writes to the window's slot controls and flag and
    ''' returns nothing.
    ''' </summary>
    Public Sub comprobar_reservas_maquinas_ventana()
        ' Starts at 0, which is what the loop below sees when the selected item cannot be read.
        Dim longitudcompleta As Integer
        Try
            ' With nothing selected, SelectedItem is Nothing and ToString throws. The empty Catch
            ' then leaves longitudcompleta at 0, so the loop below runs no iterations.
            longitudcompleta = Len(reservas.ComboBox3.SelectedItem.ToString)
        Catch ex As Exception

        End Try

        ' Scans the selected text one character at a time with the 1-based Mid$ and stops at the
        ' first space. Text with no space runs the loop to its end without entering the If.
        For i = 1 To longitudcompleta
            Dim letra As String
            letra = Mid$(reservas.ComboBox3.SelectedItem.ToString, i, 1)
            If letra = " " Then
                Dim indicefinal As Integer
                indicefinal = i - 1
                Dim t2 As String
                t2 = Mid$(reservas.ComboBox3.SelectedItem.ToString, 1, indicefinal)
                Exit For
            End If
        Next
        ' dbCon is reused rather than created here. Closing it first means Open is never called on
        ' a connection that is already open, which ADO.NET rejects with an exception.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        ' Reset before the query runs, so the flag is False on the error exit and after any run
        ' that places 14 rows or fewer.
        kios_vent_reservas_maquinas.hay_segunda_pa = False
        Dim dbcmd As MySql.Data.MySqlClient.MySqlCommand
        Dim dataReader As IDataReader

        Dim siguiente1 As String
        Dim anterior1 As String

        Dim horainicio As DateTime
        dbcmd = New MySqlCommand()
        dbcmd.Connection = dbCon

        ' Left at its default of 0 and raised only for rows that pass the time filter, so after
        ' each increment it is the slot number the current row goes into.
        Dim cuantos As Integer
        Dim hora_reserva2 As DateTime
        ' The hour of the hora field is put on today's date, so half an hour before 00:10 is
        ' yesterday's 23:40. Text that does not parse as a time raises an exception here, outside any Try.
        hora_reserva2 = Today.Add(CDate(kios_vent_reservas_maquinas.hora.Text).TimeOfDay)

        siguiente1 = hora_reserva2.AddMinutes(30)
        ' Stored as text by implicit conversion. The comparison with horainicio in the loop
        ' converts it back to a date, so only this lower bound takes part in the filtering.
        anterior1 = hora_reserva2.AddMinutes(-30)


        ' All rows for the date arrive in time order (hora is text, and the kiosk writes "9:05:00"
        ' with no leading zero, so it is read as a time), and the half-hour filter below picks from
        ' them. Rows that pass beyond the 28th reach no Case in the Select Case and are not shown.
        dbcmd.CommandText = "SELECT * FROM reservas_maquinas where (fecha = @fecha) order by cast(hora as time);"
        ' The date goes in as the fecha field's text and MySQL compares it with the fecha column.
        ' Text in a form the column does not equal returns no rows, and the window is then left as
        ' it was apart from the flag.
        dbcmd.Parameters.AddWithValue("@fecha", kios_vent_reservas_maquinas.fecha.Text)
        dbcmd.CommandType = CommandType.Text

        Dim xid As String
        Try
            ' Only the call that runs the query is guarded. On failure the connection is closed
            ' before leaving, so the next call starts from the Close/Open pair above.
            dataReader = dbcmd.ExecuteReader
        Catch ex As Exception
            ' Err.Description carries the message of the exception just caught, so the
            ' notification holds the reason the query failed.
            insertar_notificacion("Error " & Err.Description, "0")
            dbCon.Close()
            Exit Sub
        End Try

        ' Rows come in time order, so slot numbers follow the booking times. The first passing row
        ' lands in slot 1, the next in slot 2, and so on.
        While dataReader.Read()
            ' Each row's time is put on the same date as hora_reserva2, so comparing it with the
            ' lower bound weighs only times of day. The date stored in the row does not enter the
            ' comparison.
            horainicio = hora_reserva2.Date.Add(CDate(dataReader("hora")).TimeOfDay)
            ' The comparison is strict and has no upper bound. With hora 10:00 the bound is 9:30,
            ' so a 9:30 booking is skipped while 9:31 and 18:00 are placed. With hora 00:10 the
            ' bound is yesterday's 23:40 and every row of the day passes, including one at 00:00.
            If horainicio > anterior1 Then
                cuantos = cuantos + 1
                xid = dataReader("id")
                With kios_vent_reservas_maquinas
                    ' Each Case writes one slot of seven controls whose names end in the slot
                    ' number. Slots numbered above the last value of cuantos are not written or
                    ' hidden by this method, so they keep whatever they showed before the call.
                    Select Case cuantos
                        Case 1
                            ' The fecha and hora columns are copied as they come from the reader,
                            ' so the slot shows the stored text of the time, for example 9:05:00,
                            ' not the parsed value used for filtering.
                            .f1.Text = dataReader("fecha")
                            .t1.Text = dataReader("hora")
                            ' First name and surname are always joined with one space between
                            ' them, whatever either column holds.
                            .u1.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            ' Machine type, machine and number of users go into the idtm, idm and
                            ' nusu controls of the same slot number.
                            .idtm1.Text = dataReader("Tipo_maquina")
                            .idm1.Text = dataReader("maquina")
                            .nusu1.Text = dataReader("numero_usuarios")
                            ' The r control of a slot is only ever made visible here, never
                            ' hidden, so a slot shown on an earlier call stays visible.
                            .r1.Visible = True
                        Case 2
                            .f2.Text = dataReader("fecha")
                            .t2.Text = dataReader("hora")
                            .u2.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm2.Text = dataReader("Tipo_maquina")
                            .idm2.Text = dataReader("maquina")
                            .nusu2.Text = dataReader("numero_usuarios")
                            .r2.Visible = True
                        Case 3
                            .f3.Text = dataReader("fecha")
                            .t3.Text = dataReader("hora")
                            .u3.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm3.Text = dataReader("Tipo_maquina")
                            .idm3.Text = dataReader("maquina")
                            .nusu3.Text = dataReader("numero_usuarios")
                            .r3.Visible = True
                        Case 4
                            .f4.Text = dataReader("fecha")
                            .t4.Text = dataReader("hora")
                            .u4.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm4.Text = dataReader("Tipo_maquina")
                            .idm4.Text = dataReader("maquina")
                            .nusu4.Text = dataReader("numero_usuarios")
                            .r4.Visible = True
                        Case 5
                            .f5.Text = dataReader("fecha")
                            .t5.Text = dataReader("hora")
                            .u5.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm5.Text = dataReader("Tipo_maquina")
                            .idm5.Text = dataReader("maquina")
                            .nusu5.Text = dataReader("numero_usuarios")
                            .r5.Visible = True
                        Case 6
                            .f6.Text = dataReader("fecha")
                            .t6.Text = dataReader("hora")
                            .u6.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm6.Text = dataReader("Tipo_maquina")
                            .idm6.Text = dataReader("maquina")
                            .nusu6.Text = dataReader("numero_usuarios")
                            .r6.Visible = True
                        Case 7
                            .f7.Text = dataReader("fecha")
                            .t7.Text = dataReader("hora")
                            .u7.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm7.Text = dataReader("Tipo_maquina")
                            .idm7.Text = dataReader("maquina")
                            .nusu7.Text = dataReader("numero_usuarios")
                            .r7.Visible = True

                        Case 8
                            .f8.Text = dataReader("fecha")
                            .t8.Text = dataReader("hora")
                            .u8.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm8.Text = dataReader("Tipo_maquina")
                            .idm8.Text = dataReader("maquina")
                            .nusu8.Text = dataReader("numero_usuarios")
                            .r8.Visible = True

                        Case 9
                            .f9.Text = dataReader("fecha")
                            .t9.Text = dataReader("hora")
                            .u9.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm9.Text = dataReader("Tipo_maquina")
                            .idm9.Text = dataReader("maquina")
                            .nusu9.Text = dataReader("numero_usuarios")
                            .r9.Visible = True

                        Case 10
                            .f10.Text = dataReader("fecha")
                            .t10.Text = dataReader("hora")
                            .u10.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm10.Text = dataReader("Tipo_maquina")
                            .idm10.Text = dataReader("maquina")
                            .nusu10.Text = dataReader("numero_usuarios")
                            .r10.Visible = True

                        Case 11
                            .f11.Text = dataReader("fecha")
                            .t11.Text = dataReader("hora")
                            .u11.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm11.Text = dataReader("Tipo_maquina")
                            .idm11.Text = dataReader("maquina")
                            .nusu11.Text = dataReader("numero_usuarios")
                            .r11.Visible = True

                        Case 12
                            .f12.Text = dataReader("fecha")
                            .t12.Text = dataReader("hora")
                            .u12.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm12.Text = dataReader("Tipo_maquina")
                            .idm12.Text = dataReader("maquina")
                            .nusu12.Text = dataReader("numero_usuarios")
                            .r12.Visible = True

                        Case 13
                            .f13.Text = dataReader("fecha")
                            .t13.Text = dataReader("hora")
                            .u13.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm13.Text = dataReader("Tipo_maquina")
                            .idm13.Text = dataReader("maquina")
                            .nusu13.Text = dataReader("numero_usuarios")
                            .r13.Visible = True

                        Case 14
                            .f14.Text = dataReader("fecha")
                            .t14.Text = dataReader("hora")
                            .u14.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            ' Slot 14 is the last slot written before the flag changes, so a run
                            ' that stops here leaves hay_segunda_pa False.
                            .idtm14.Text = dataReader("Tipo_maquina")
                            .idm14.Text = dataReader("maquina")
                            .nusu14.Text = dataReader("numero_usuarios")
                            .r14.Visible = True
                        Case 15
                            ' Set the first time a 15th passing row arrives and never cleared
                            ' inside the loop. It is True exactly when at least 15 rows passed the
                            ' filter on this call, including runs with more than 28 matches.
                            kios_vent_reservas_maquinas.hay_segunda_pa = True
                            .f15.Text = dataReader("fecha")
                            .t15.Text = dataReader("hora")
                            .u15.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm15.Text = dataReader("Tipo_maquina")
                            .idm15.Text = dataReader("maquina")
                            .nusu15.Text = dataReader("numero_usuarios")
                            .r15.Visible = True

                        Case 16
                            .f16.Text = dataReader("fecha")
                            .t16.Text = dataReader("hora")
                            .u16.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm16.Text = dataReader("Tipo_maquina")
                            .idm16.Text = dataReader("maquina")
                            .nusu16.Text = dataReader("numero_usuarios")
                            .r16.Visible = True

                        Case 17
                            .f17.Text = dataReader("fecha")
                            .t17.Text = dataReader("hora")
                            .u17.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm17.Text = dataReader("Tipo_maquina")
                            .idm17.Text = dataReader("maquina")
                            .nusu17.Text = dataReader("numero_usuarios")
                            .r17.Visible = True

                        Case 18
                            .f18.Text = dataReader("fecha")
                            .t18.Text = dataReader("hora")
                            .u18.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm18.Text = dataReader("Tipo_maquina")
                            .idm18.Text = dataReader("maquina")
                            .nusu18.Text = dataReader("numero_usuarios")
                            .r18.Visible = True

                        Case 19
                            .f19.Text = dataReader("fecha")
                            .t19.Text = dataReader("hora")
                            .u19.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm19.Text = dataReader("Tipo_maquina")
                            .idm19.Text = dataReader("maquina")
                            .nusu19.Text = dataReader("numero_usuarios")
                            .r19.Visible = True

                        Case 20
                            .f20.Text = dataReader("fecha")
                            .t20.Text = dataReader("hora")
                            .u20.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm20.Text = dataReader("Tipo_maquina")
                            .idm20.Text = dataReader("maquina")
                            .nusu20.Text = dataReader("numero_usuarios")
                            .r20.Visible = True

                        Case 21
                            .f21.Text = dataReader("fecha")
                            .t21.Text = dataReader("hora")
                            .u21.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm21.Text = dataReader("Tipo_maquina")
                            .idm21.Text = dataReader("maquina")
                            .nusu21.Text = dataReader("numero_usuarios")
                            .r21.Visible = True

                        Case 22
                            .f22.Text = dataReader("fecha")
                            .t22.Text = dataReader("hora")
                            .u22.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm22.Text = dataReader("Tipo_maquina")
                            .idm22.Text = dataReader("maquina")
                            .nusu22.Text = dataReader("numero_usuarios")
                            .r22.Visible = True

                        Case 23
                            .f23.Text = dataReader("fecha")
                            .t23.Text = dataReader("hora")
                            .u23.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm23.Text = dataReader("Tipo_maquina")
                            .idm23.Text = dataReader("maquina")
                            .nusu23.Text = dataReader("numero_usuarios")
                            .r23.Visible = True

                        Case 24
                            .f24.Text = dataReader("fecha")
                            .t24.Text = dataReader("hora")
                            .u24.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm24.Text = dataReader("Tipo_maquina")
                            .idm24.Text = dataReader("maquina")
                            .nusu24.Text = dataReader("numero_usuarios")
                            .r24.Visible = True

                        Case 25
                            .f25.Text = dataReader("fecha")
                            .t25.Text = dataReader("hora")
                            .u25.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm25.Text = dataReader("Tipo_maquina")
                            .idm25.Text = dataReader("maquina")
                            .nusu25.Text = dataReader("numero_usuarios")
                            .r25.Visible = True

                        Case 26
                            .f26.Text = dataReader("fecha")
                            .t26.Text = dataReader("hora")
                            .u26.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm26.Text = dataReader("Tipo_maquina")
                            .idm26.Text = dataReader("maquina")
                            .nusu26.Text = dataReader("numero_usuarios")
                            .r26.Visible = True

                        Case 27
                            .f27.Text = dataReader("fecha")
                            .t27.Text = dataReader("hora")
                            .u27.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm27.Text = dataReader("Tipo_maquina")
                            .idm27.Text = dataReader("maquina")
                            .nusu27.Text = dataReader("numero_usuarios")
                            .r27.Visible = True

                        Case 28
                            ' Slot 28 is the last one. A 29th or later passing row still raises
                            ' cuantos, but no Case matches it and nothing is written for it.
                            .f28.Text = dataReader("fecha")
                            .t28.Text = dataReader("hora")
                            .u28.Text = dataReader("nombre_cliente") & " " & dataReader("apellidos_Cliente")
                            .idtm28.Text = dataReader("Tipo_maquina")
                            .idm28.Text = dataReader("maquina")
                            .nusu28.Text = dataReader("numero_usuarios")
                            .r28.Visible = True

                    End Select

                End With
            End If

        End While
        ' The reader is not used after the loop. Closing dbCon next ends the work on the
        ' connection that was opened at the start of the method.
        dataReader = Nothing
        ' This leaves the shared connection closed on the normal path as well as on the error
        ' exit, which is the state the next call's Close/Open pair expects.
        dbCon.Close()
    End Sub
End Class
