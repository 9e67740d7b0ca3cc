' Loads working-time slot data from the MySQL table tramo_horario into two forms, using the shared
' connection dbCon. llenar_tramos_horarios runs one query per id from 1 to 28 and puts each alias
' into the matching desc_op_ control on Calendario_Laboral. It then colours that form's op_
' controls from application settings. llenar_tramo_horario loads one row into the edit fields of
' Modificar_tramo_horario. It takes its colour from the matching Calendario_Laboral op_ control,
' so it shows the intended colour only after the first method has set those colours. Both methods
' open dbCon themselves and close it when they finish, so dbCon must already exist before either
' is called.
Imports MySql.Data.MySqlClient
Imports Interop.NBioBSPCOMLib.NBioBSPCOM
Imports System.Security.Cryptography

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Fills the 28 alias labels and colour controls of Calendario_Laboral, one database round trip
    ''' per slot.
    ''' </summary>
    Public Sub llenar_tramos_horarios()
        With Calendario_Laboral

            ' Slot ids map to control suffixes in order: 1–10 become 0–9 and 11–28 become a–r. For
            ' example, id 11 fills desc_op_a and id 28 fills desc_op_r.
            For i As Integer = 1 To 28
                ' Closes any previous use of the connection before Open. Calling Open on a
                ' connection that is already open raises an exception.
                If Not dbCon Is Nothing Then dbCon.Close()

                'Nos conectamos y ejecutamos la consulta
                dbCon.Open()

                Dim cmd As New MySqlCommand
                cmd.Connection = dbCon

                ' The id is the loop counter, so the query only ever asks for values 1 through 28.
                cmd.CommandText = "SELECT * FROM tramo_horario where id = '" & CStr(i) & "';"
                cmd.CommandType = CommandType.Text
                cmd.Connection = dbCon

                ' If no row has this id, the While body never runs and that label keeps whatever
                ' text it had before.
                Dim dr As MySqlDataReader = cmd.ExecuteReader()
                ' If several rows share the id, each one overwrites the label, so the last row
                ' read wins.
                While dr.Read()
                    Select Case i
                        Case 1
                            .desc_op_0.Text = dr.Item("alias")
                        Case 2
                            .desc_op_1.Text = dr.Item("alias")
                        Case 3
                            .desc_op_2.Text = dr.Item("alias")
                        Case 4
                            .desc_op_3.Text = dr.Item("alias")
                        Case 5
                            .desc_op_4.Text = dr.Item("alias")
                        Case 6
                            .desc_op_5.Text = dr.Item("alias")
                        Case 7
                            .desc_op_6.Text = dr.Item("alias")
                        Case 8
                            .desc_op_7.Text = dr.Item("alias")
                        Case 9
                            .desc_op_8.Text = dr.Item("alias")
                        Case 10
                            .desc_op_9.Text = dr.Item("alias")
                        Case 11
                            .desc_op_a.Text = dr.Item("alias")
                        Case 12
                            .desc_op_b.Text = dr.Item("alias")
                        Case 13
                            .desc_op_c.Text = dr.Item("alias")
                        Case 14
                            .desc_op_d.Text = dr.Item("alias")
                        Case 15
                            .desc_op_e.Text = dr.Item("alias")
                        Case 16
                            .desc_op_f.Text = dr.Item("alias")
                        Case 17
                            .desc_op_g.Text = dr.Item("alias")
                        Case 18
                            .desc_op_h.Text = dr.Item("alias")
                        Case 19
                            .desc_op_i.Text = dr.Item("alias")
                        Case 20
                            .desc_op_j.Text = dr.Item("alias")
                        Case 21
                            .desc_op_k.Text = dr.Item("alias")
                        Case 22
                            .desc_op_l.Text = dr.Item("alias")
                        Case 23
                            .desc_op_m.Text = dr.Item("alias")
                        Case 24
                            .desc_op_n.Text = dr.Item("alias")
                        Case 25
                            .desc_op_o.Text = dr.Item("alias")
                        Case 26
                            .desc_op_p.Text = dr.Item("alias")
                        Case 27
                            .desc_op_q.Text = dr.Item("alias")
                        Case 28
                            .desc_op_r.Text = dr.Item("alias")


                    End Select

                End While
                ' Closing the connection also ends the open reader, which lets the next iteration
                ' open dbCon again.
                dbCon.Close()
                ' This runs on every pass, but the net effect is that the first calendar entry is
                ' selected once the loop ends.
                .calendario.SelectedIndex = 0
            Next

            ' Colours come from user settings in the same order as the aliases: color_t1 goes to
            ' op_0 and color_t28 goes to op_r. The loaded aliases and these colours together form
            ' the legend for each slot.
            Calendario_Laboral.op_0.BackColor = My.Settings.color_t1
            Calendario_Laboral.op_1.BackColor = My.Settings.color_t2
            Calendario_Laboral.op_2.BackColor = My.Settings.color_t3
            Calendario_Laboral.op_3.BackColor = My.Settings.color_t4
            Calendario_Laboral.op_4.BackColor = My.Settings.color_t5
            Calendario_Laboral.op_5.BackColor = My.Settings.color_t6
            Calendario_Laboral.op_6.BackColor = My.Settings.color_t7
            Calendario_Laboral.op_7.BackColor = My.Settings.color_t8
            Calendario_Laboral.op_8.BackColor = My.Settings.color_t9
            Calendario_Laboral.op_9.BackColor = My.Settings.color_t10
            Calendario_Laboral.op_a.BackColor = My.Settings.color_t11
            Calendario_Laboral.op_b.BackColor = My.Settings.color_t12
            Calendario_Laboral.op_c.BackColor = My.Settings.color_t13
            Calendario_Laboral.op_d.BackColor = My.Settings.color_t14
            Calendario_Laboral.op_e.BackColor = My.Settings.color_t15
            Calendario_Laboral.op_f.BackColor = My.Settings.color_t16
            Calendario_Laboral.op_g.BackColor = My.Settings.color_t17
            Calendario_Laboral.op_h.BackColor = My.Settings.color_t18
            Calendario_Laboral.op_i.BackColor = My.Settings.color_t19
            Calendario_Laboral.op_j.BackColor = My.Settings.color_t20
            Calendario_Laboral.op_k.BackColor = My.Settings.color_t21
            Calendario_Laboral.op_l.BackColor = My.Settings.color_t22
            Calendario_Laboral.op_m.BackColor = My.Settings.color_t23
            Calendario_Laboral.op_n.BackColor = My.Settings.color_t24
            Calendario_Laboral.op_o.BackColor = My.Settings.color_t25
            Calendario_Laboral.op_p.BackColor = My.Settings.color_t26
            Calendario_Laboral.op_q.BackColor = My.Settings.color_t27
            Calendario_Laboral.op_r.BackColor = My.Settings.color_t28

        End With

    End Sub

    ''' <summary>
    ''' Fills the edit form for a single slot given its id as text. It reads the alias, the id, two
    ''' entry/exit time pairs and the working-day flag.
    ''' </summary>
    Public Sub llenar_tramo_horario(ByVal id As String)

        With Modificar_tramo_horario

            ' Same close-then-open pattern as the bulk loader, so a connection left open elsewhere
            ' does not make Open fail.
            If Not dbCon Is Nothing Then dbCon.Close()

            'Nos conectamos y ejecutamos la consulta
            dbCon.Open()

            Dim cmd As New MySqlCommand
            cmd.Connection = dbCon

            ' The id is passed as a parameter, so the query text stays the same for any input.
            cmd.CommandText = "SELECT * FROM tramo_horario where id = @id;"
            cmd.Parameters.AddWithValue("@id", id)
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon

            Dim dr As MySqlDataReader = cmd.ExecuteReader()
            While dr.Read()
                .ali.Text = dr.Item("alias")
                ' Shows the id as stored in the row, not the argument text, so an argument such as
                ' "07" is displayed as the stored value.
                .Numnhorario.Text = dr.Item("id")
                ' he1/hs1 and he2/hs2 are placed in the first and second entry/exit field pairs.
                ' Their values are copied as text without any format check.
                .hentr1_0.Text = dr.Item("he1")
                .hsal1_0.Text = dr.Item("hs1")
                .hentr2_0.Text = dr.Item("he2")
                .hsal2_0.Text = dr.Item("hs2")
                ' Only a value equal to "0" leaves the working-day box unchecked. Any other value,
                ' such as "1" or "2", checks it.
                If dr.Item("laborable") = "0" Then
                    .labo_0.Checked = False
                Else
                    .labo_0.Checked = True
                End If

                ' The String id is compared with Integer cases, so it is converted to a number
                ' first. "5" and "05" both match Case 5. A non-numeric id fails at this
                ' comparison.
                Select Case id
                    Case 1
                        ' The slot's colour is copied from the calendar control with the same
                        ' suffix mapping as the bulk loader, so id 12 takes the colour of op_b. If
                        ' the id is outside 1–28, no case matches and op_0 keeps its earlier
                        ' colour.
                        .op_0.BackColor = Calendario_Laboral.op_0.BackColor
                    Case 2
                        .op_0.BackColor = Calendario_Laboral.op_1.BackColor
                    Case 3
                        .op_0.BackColor = Calendario_Laboral.op_2.BackColor
                    Case 4
                        .op_0.BackColor = Calendario_Laboral.op_3.BackColor
                    Case 5
                        .op_0.BackColor = Calendario_Laboral.op_4.BackColor
                    Case 6
                        .op_0.BackColor = Calendario_Laboral.op_5.BackColor
                    Case 7
                        .op_0.BackColor = Calendario_Laboral.op_6.BackColor
                    Case 8
                        .op_0.BackColor = Calendario_Laboral.op_7.BackColor
                    Case 9
                        .op_0.BackColor = Calendario_Laboral.op_8.BackColor
                    Case 10
                        .op_0.BackColor = Calendario_Laboral.op_9.BackColor
                    Case 11
                        .op_0.BackColor = Calendario_Laboral.op_a.BackColor
                    Case 12
                        .op_0.BackColor = Calendario_Laboral.op_b.BackColor
                    Case 13
                        .op_0.BackColor = Calendario_Laboral.op_c.BackColor
                    Case 14
                        .op_0.BackColor = Calendario_Laboral.op_d.BackColor
                    Case 15
                        .op_0.BackColor = Calendario_Laboral.op_e.BackColor
                    Case 16
                        .op_0.BackColor = Calendario_Laboral.op_f.BackColor
                    Case 17
                        .op_0.BackColor = Calendario_Laboral.op_g.BackColor
                    Case 18
                        .op_0.BackColor = Calendario_Laboral.op_h.BackColor
                    Case 19
                        .op_0.BackColor = Calendario_Laboral.op_i.BackColor
                    Case 20
                        .op_0.BackColor = Calendario_Laboral.op_j.BackColor
                    Case 21
                        .op_0.BackColor = Calendario_Laboral.op_k.BackColor
                    Case 22
                        .op_0.BackColor = Calendario_Laboral.op_l.BackColor
                    Case 23
                        .op_0.BackColor = Calendario_Laboral.op_m.BackColor
                    Case 24
                        .op_0.BackColor = Calendario_Laboral.op_n.BackColor
                    Case 25
                        .op_0.BackColor = Calendario_Laboral.op_o.BackColor
                    Case 26
                        .op_0.BackColor = Calendario_Laboral.op_p.BackColor
                    Case 27
                        .op_0.BackColor = Calendario_Laboral.op_q.BackColor
                    Case 28
                        .op_0.BackColor = Calendario_Laboral.op_r.BackColor
                End Select
            End While
            ' Releases the connection and its reader so the next loader call can open dbCon again.
            dbCon.Close()

        End With

    End Sub

End Class
