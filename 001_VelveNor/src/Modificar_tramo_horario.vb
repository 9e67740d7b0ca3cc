''' <summary>
''' A form for editing one time slot. Saving checks that an alias was entered and replaces empty
''' masked time boxes with 00:00. It then writes the alias, two entry/exit pairs and the workday
''' flag to the TRAMO_HORARIO row whose id is in Numnhorario. The write uses a parameterized MySQL
''' command on the connection shared through form1. After that it logs a notification, asks form1 to
''' refill its slot list, closes the connection and closes the form. A separate color picker stores
''' the chosen color in a per-slot user setting and repaints the matching swatch on
''' Calendario_Laboral.
''' </summary>
Public Class Modificar_tramo_horario

    ''' <summary>
    ''' Cancel closes the form without touching the database or settings.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saving is delegated to modificar_linea, which closes the form itself once the update
    ''' succeeds.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        modificar_linea()
    End Sub

    ''' <summary>
    ''' Everything is read straight from the form's controls, and nothing is returned; the only
    ''' outputs are the updated row, the notification, the refreshed list and the closed form.
    ''' </summary>
    Sub modificar_linea()
        ' An empty alias stops the save before the connection is touched, so the form stays open
        ' for correction.
        If ali.Text = "" Then
            MsgBox(" Introduzca alias")
            Exit Sub
        End If
        ' A time box left empty (only the mask's ":" in its text) is saved as 00:00 instead of
        ' the bare mask.
        If Trim(hentr1_0.Text) = ":" Then
            hentr1_0.Text = "00:00"
        End If
        If Trim(hsal1_0.Text) = ":" Then
            hsal1_0.Text = "00:00"
        End If
        If Trim(hentr2_0.Text) = ":" Then
            hentr2_0.Text = "00:00"
        End If
        If Trim(hsal2_0.Text) = ":" Then
            hsal2_0.Text = "00:00"
        End If

        ' Closing first means Open is not called on a connection that is already open, since
        ' ADO.NET connections reject that.
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()

        ' The checkbox is stored as the string "1" for a workday and "0" otherwise.
        Dim laborable As String
        If labo_0.Checked Then
            laborable = "1"
        Else
            laborable = "0"
        End If
        ' Times go in as the text shown in the boxes, for example "08:30", or "00:00" for a box
        ' left empty above.
        Dim qry As String = "update TRAMO_HORARIO set ALIAS=@alias,HE1=@he1, HS1 = @hs1,HE2=@he2, HS2 = @hs2, LABORABLE =@laborable where id = @id"
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand()
        cmd.CommandText = qry
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@alias", ali.Text)
        cmd.Parameters.AddWithValue("@he1", hentr1_0.Text)
        cmd.Parameters.AddWithValue("@hs1", hsal1_0.Text)
        cmd.Parameters.AddWithValue("@he2", hentr2_0.Text)
        cmd.Parameters.AddWithValue("@hs2", hsal2_0.Text)
        cmd.Parameters.AddWithValue("@laborable", laborable)
        ' The row id is the slot number text on the form, so the update touches only that slot's
        ' row.
        cmd.Parameters.AddWithValue("@id", Numnhorario.Text)
        cmd.Connection = form1.dbCon
        ' The notification, refresh and close below run only if this update returns without an
        ' exception.
        cmd.ExecuteNonQuery()

        ' For slot 3 with alias "Mañana" this logs "Modificado tramo horario: 3 Mañana" with "0"
        ' as the second argument.
        form1.insertar_notificacion("Modificado tramo horario: " & Numnhorario.Text & " " & ali.Text, "0")
        form1.llenar_tramos_horarios()
        MsgBox("Cambios Guardados")
        ' The connection is closed only after the notification and list refresh calls have
        ' returned.
        form1.dbCon.Close()
        Me.Close()
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Cancelling the dialog leaves the swatch and the settings unchanged.
        If ColorDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' The swatch on this form is repainted for any slot number, even one that matches no
            ' branch below.
            op_0.BackColor = ColorDialog1.Color
            ' Slot numbers map to settings and swatches as follows: 1–9 go to color_t1–color_t9
            ' and op_0–op_8, and 10 goes to op_9. Numbers 11–28 use the letters op_a–op_r, so n =
            ' "12" writes color_t12 and paints op_b.
            Dim n As String = Numnhorario.Text
            If n = "1" Then
                My.Settings.color_t1 = ColorDialog1.Color
                Calendario_Laboral.op_0.BackColor = My.Settings.color_t1
            ElseIf n = "2" Then
                My.Settings.color_t2 = ColorDialog1.Color
                Calendario_Laboral.op_1.BackColor = My.Settings.color_t2
            ElseIf n = "3" Then
                My.Settings.color_t3 = ColorDialog1.Color
                Calendario_Laboral.op_2.BackColor = My.Settings.color_t3
            ElseIf n = "4" Then
                My.Settings.color_t4 = ColorDialog1.Color
                Calendario_Laboral.op_3.BackColor = My.Settings.color_t4
            ElseIf n = "5" Then
                My.Settings.color_t5 = ColorDialog1.Color
                Calendario_Laboral.op_4.BackColor = My.Settings.color_t5
            ElseIf n = "6" Then
                My.Settings.color_t6 = ColorDialog1.Color
                Calendario_Laboral.op_5.BackColor = My.Settings.color_t6
            ElseIf n = "7" Then
                My.Settings.color_t7 = ColorDialog1.Color
                Calendario_Laboral.op_6.BackColor = My.Settings.color_t7
            ElseIf n = "8" Then
                My.Settings.color_t8 = ColorDialog1.Color
                Calendario_Laboral.op_7.BackColor = My.Settings.color_t8
            ElseIf n = "9" Then
                My.Settings.color_t9 = ColorDialog1.Color
                Calendario_Laboral.op_8.BackColor = My.Settings.color_t9
            ElseIf n = "10" Then
                My.Settings.color_t10 = ColorDialog1.Color
                Calendario_Laboral.op_9.BackColor = My.Settings.color_t10
            ElseIf n = "11" Then
                My.Settings.color_t11 = ColorDialog1.Color
                Calendario_Laboral.op_a.BackColor = My.Settings.color_t11
            ElseIf n = "12" Then
                My.Settings.color_t12 = ColorDialog1.Color
                Calendario_Laboral.op_b.BackColor = My.Settings.color_t12
            ElseIf n = "13" Then
                My.Settings.color_t13 = ColorDialog1.Color
                Calendario_Laboral.op_c.BackColor = My.Settings.color_t13
            ElseIf n = "14" Then
                My.Settings.color_t14 = ColorDialog1.Color
                Calendario_Laboral.op_d.BackColor = My.Settings.color_t14
            ElseIf n = "15" Then
                My.Settings.color_t15 = ColorDialog1.Color
                Calendario_Laboral.op_e.BackColor = My.Settings.color_t15
            ElseIf n = "16" Then
                My.Settings.color_t16 = ColorDialog1.Color
                Calendario_Laboral.op_f.BackColor = My.Settings.color_t16
            ElseIf n = "17" Then
                My.Settings.color_t17 = ColorDialog1.Color
                Calendario_Laboral.op_g.BackColor = My.Settings.color_t17
            ElseIf n = "18" Then
                My.Settings.color_t18 = ColorDialog1.Color
                Calendario_Laboral.op_h.BackColor = My.Settings.color_t18
            ElseIf n = "19" Then
                My.Settings.color_t19 = ColorDialog1.Color
                Calendario_Laboral.op_i.BackColor = My.Settings.color_t19
            ElseIf n = "20" Then
                My.Settings.color_t20 = ColorDialog1.Color
                Calendario_Laboral.op_j.BackColor = My.Settings.color_t20
            ElseIf n = "21" Then
                My.Settings.color_t21 = ColorDialog1.Color
                Calendario_Laboral.op_k.BackColor = My.Settings.color_t21
            ElseIf n = "22" Then
                My.Settings.color_t22 = ColorDialog1.Color
                Calendario_Laboral.op_l.BackColor = My.Settings.color_t22
            ElseIf n = "23" Then
                My.Settings.color_t23 = ColorDialog1.Color
                Calendario_Laboral.op_m.BackColor = My.Settings.color_t23
            ElseIf n = "24" Then
                My.Settings.color_t24 = ColorDialog1.Color
                Calendario_Laboral.op_n.BackColor = My.Settings.color_t24
            ElseIf n = "25" Then
                My.Settings.color_t25 = ColorDialog1.Color
                Calendario_Laboral.op_o.BackColor = My.Settings.color_t25
            ElseIf n = "26" Then
                My.Settings.color_t26 = ColorDialog1.Color
                Calendario_Laboral.op_p.BackColor = My.Settings.color_t26
            ElseIf n = "27" Then
                My.Settings.color_t27 = ColorDialog1.Color
                Calendario_Laboral.op_q.BackColor = My.Settings.color_t27
            ElseIf n = "28" Then
                My.Settings.color_t28 = ColorDialog1.Color
                Calendario_Laboral.op_r.BackColor = My.Settings.color_t28
            End If
            ' Save writes the user settings so the chosen colors persist, and it runs even when no
            ' branch matched.
            My.Settings.Save()
        End If
    End Sub

End Class
