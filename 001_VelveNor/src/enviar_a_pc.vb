Imports MySql.Data.MySqlClient
''' <summary>
''' Sends the member selected in Usuarios (a_modificar) to another PC of the network: the usuarios
''' row is copied (REPLACE, same id) into the database of the PC chosen in PCred (PCRED data).
''' </summary>
Public Class enviar_a_pc
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If PCred.SelectedIndex <= 0 Then MsgBox("Seleccione PC") : Exit Sub
        If Usuarios.a_modificar = "" Then MsgBox("Seleccione Usuario") : Exit Sub
        Dim pc As New DataTable
        Dim usu As New DataTable
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM PCRED where ID = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", Split(PCred.Text, " ")(0))
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(pc)
        cmd = New MySqlCommand("SELECT * FROM usuarios where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", Usuarios.a_modificar)
        da = New MySqlDataAdapter(cmd)
        da.Fill(usu)
        form1.dbCon.Close()
        If pc.Rows.Count = 0 Or usu.Rows.Count = 0 Then Exit Sub
        Dim p As DataRow = pc.Rows(0)
        Dim destino As New MySqlConnection("server=" & p("IP_HOSTNAME") & ";uid=" & p("USU_MYSQL") & ";password=" & p("PASS_MYSQL") & ";database=" & p("BD_MYSQL"))
        Try
            destino.Open()
            Dim ins As New MySqlCommand("", destino)
            Dim cols As String = ""
            Dim vals As String = ""
            For Each c As DataColumn In usu.Columns
                cols &= IIf(cols = "", "", ",") & "`" & c.ColumnName & "`"
                vals &= IIf(vals = "", "", ",") & "@c" & c.Ordinal
                ins.Parameters.AddWithValue("@c" & c.Ordinal, usu.Rows(0)(c))
            Next
            ins.CommandText = "REPLACE INTO usuarios (" & cols & ") values(" & vals & ")"
            ins.ExecuteNonQuery()
            destino.Close()
            form1.insertar_notificacion("Enviado usuario " & Usuarios.a_modificar & " a " & PCred.Text, "0")
            MsgBox("Usuario enviado")
        Catch ex As Exception
            form1.insertar_notificacion("Enviar a PC " & PCred.Text & " - " & ex.Message, "0")
            MsgBox("No se pudo enviar: " & ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PCS_en_Red.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
