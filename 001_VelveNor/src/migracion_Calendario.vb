Imports MySql.Data.MySqlClient
''' <summary>
''' Calendar migration assistant: copies the day layout of every month of the first calendar and
''' year onto the same months of the second calendar and year (table calendario).
''' </summary>
Public Class migracion_Calendario
    Private Sub calendario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendario.SelectedIndexChanged
        If calendario.SelectedIndex > 0 Then form1.busqu_calendarios_calendario_nombre_mig(calendario.Text)
    End Sub

    Private Sub calendario2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendario2.SelectedIndexChanged
        If calendario2.SelectedIndex > 0 Then form1.busqu_calendarios_calendario_nombre_mig2(calendario2.Text)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If cod_calendario.Text = "0000" Or cod_Calendario2.Text = "0000" Then MsgBox("Seleccione Calendario") : Exit Sub
        If MsgBox("¿Copiar el calendario " & calendario.Text & " (" & año_Calendario.Text & ") sobre " & calendario2.Text & " (" & año_calendario2.Text & ")?", vbYesNo) <> vbYes Then Exit Sub
        Dim origen As New DataTable
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM calendario where (CODIGO_CALENDARIO = @codigo) and (ANO = @ano)", form1.dbCon)
        cmd.Parameters.AddWithValue("@codigo", cod_calendario.Text)
        cmd.Parameters.AddWithValue("@ano", año_Calendario.Text)
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(origen)
        For Each fila As DataRow In origen.Rows
            Dim upd As New MySqlCommand("", form1.dbCon)
            Dim campos As String = ""
            For Each col As DataColumn In origen.Columns
                Select Case col.ColumnName.ToUpper
                    Case "ID", "NOMBRE_CALENDARIO", "CODIGO_CALENDARIO", "ANO", "MES"
                    Case Else
                        campos &= IIf(campos = "", "", ",") & "`" & col.ColumnName & "` = @c" & col.Ordinal
                        upd.Parameters.AddWithValue("@c" & col.Ordinal, fila(col))
                End Select
            Next
            upd.CommandText = "UPDATE calendario SET " & campos & " where (CODIGO_CALENDARIO = @codigo2) and (ANO = @ano2) and (MES = @mes)"
            upd.Parameters.AddWithValue("@codigo2", cod_Calendario2.Text)
            upd.Parameters.AddWithValue("@ano2", año_calendario2.Text)
            upd.Parameters.AddWithValue("@mes", fila("MES"))
            upd.ExecuteNonQuery()
        Next
        form1.dbCon.Close()
        form1.insertar_notificacion("Migrado calendario " & cod_calendario.Text & " a " & cod_Calendario2.Text, "0")
        MsgBox("Migración finalizada")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
