Imports MySql.Data.MySqlClient
''' <summary>
''' Añadir a cash note (anotaciones_de_caja) of the till's site and terminal; TextBox1 shows the
''' current cash balance (form1.show_anotacion_act_caja).
''' </summary>
Public Class añadir_saldo_caja
    Private Sub añadir_saldo_caja_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        form1.show_anotacion_act_caja()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not IsNumeric(TextBox2.Text) Then MsgBox("Introduzca el importe (SOLO NUMEROS)") : Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("INSERT INTO anotaciones_de_caja (fecha,hora,local,tpv,sesion,vendedor,concepto,importe) values(@fecha,@hora,@local,@tpv,@sesion,@vendedor,@concepto,@importe)", form1.dbCon)
        cmd.Parameters.AddWithValue("@fecha", Format(Now.Date, "yyyy/MM/dd"))
        cmd.Parameters.AddWithValue("@hora", Format(Now, "HH:mm:ss"))
        cmd.Parameters.AddWithValue("@local", tpv.Nlocal.Text)
        cmd.Parameters.AddWithValue("@tpv", tpv.Ntpv.Text)
        cmd.Parameters.AddWithValue("@sesion", tpv.Nsesion.Text)
        cmd.Parameters.AddWithValue("@vendedor", tpv.Nvend.Text)
        cmd.Parameters.AddWithValue("@concepto", TextBox3.Text)
        cmd.Parameters.AddWithValue("@importe", CDbl(TextBox2.Text))
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        TextBox2.Text = ""
        form1.show_anotacion_act_caja()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
