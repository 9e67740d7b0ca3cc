Imports MySql.Data.MySqlClient
''' <summary>
''' Calendar migration assistant: copies the day codes of the first calendar and year onto the same
''' dates of the second calendar and year (table calendario), making the months it lacks.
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
        Dim origen As New DataTable, destino As New DataTable
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM calendario where (CODIGO_CALENDARIO = @codigo) and (ANO = @ano)", form1.dbCon)
        cmd.Parameters.AddWithValue("@codigo", cod_calendario.Text)
        cmd.Parameters.AddWithValue("@ano", año_Calendario.Text)
        Dim da As New MySqlDataAdapter(cmd)
        da.Fill(origen)
        cmd.Parameters("@codigo").Value = cod_Calendario2.Text
        cmd.Parameters("@ano").Value = año_calendario2.Text
        da.Fill(destino)
        ' Each day goes to the same date of the target year, laid out as the editor reads a month's
        ' row (form1.llenar_calendario_calendario): weeks of L to D from Monday, each cell's day number
        ' with its code in the N cell beside it, " " and "H " outside the month. A month the target
        ' lacks is inserted; a day the origin lacks (29 February) keeps the target's code.
        Dim meses() As String = {"ENERO", "FEBRERO", "MARZO", "ABRIL", "MAYO", "JUNIO", "JULIO", "AGOSTO", "SEPTIEMBRE", "OCTUBRE", "NOVIEMBRE", "DICIEMBRE"}
        Dim ano As Integer = CInt(año_calendario2.Text)
        For m As Integer = 1 To 12
            Dim de() As DataRow = origen.Select("MES = '" & meses(m - 1) & "'")
            Dim ya() As DataRow = destino.Select("MES = '" & meses(m - 1) & "'")
            Dim hueco As Integer = Weekday(DateSerial(ano, m, 1), FirstDayOfWeek.Monday) - 1
            Dim upd As New MySqlCommand("", form1.dbCon)
            Dim campos As String = ""
            For k As Integer = 0 To 41
                Dim dia As Integer = k - hueco + 1
                Dim fuera As Boolean = dia < 1 Or dia > Date.DaysInMonth(ano, m)
                campos &= ",`" & Celda(k) & "` = @d" & k & ",`" & Celda(k).Replace("___", "N___") & "` = @n" & k
                upd.Parameters.AddWithValue("@d" & k, If(fuera, " ", CStr(dia)))
                upd.Parameters.AddWithValue("@n" & k, If(fuera, "H ", If(CodigoDelDia(de, dia), If(CodigoDelDia(ya, dia), "H "))))
            Next
            upd.Parameters.AddWithValue("@codigo2", cod_Calendario2.Text)
            upd.Parameters.AddWithValue("@ano2", año_calendario2.Text)
            upd.Parameters.AddWithValue("@mes", meses(m - 1))
            upd.Parameters.AddWithValue("@nombre2", calendario2.Text)
            If ya.Length > 0 Then
                upd.CommandText = "UPDATE calendario SET " & campos.Substring(1) & " where (CODIGO_CALENDARIO = @codigo2) and (ANO = @ano2) and (MES = @mes)"
            Else
                upd.CommandText = "INSERT INTO calendario SET CODIGO_CALENDARIO = @codigo2, ANO = @ano2, MES = @mes, NOMBRE_CALENDARIO = @nombre2" & campos
            End If
            upd.ExecuteNonQuery()
        Next
        form1.dbCon.Close()
        form1.insertar_notificacion("Migrado calendario " & cod_calendario.Text & " a " & cod_Calendario2.Text, "0")
        MsgBox("Migración finalizada")
    End Sub

    ' Cell k (0 to 41) of a month's row: L___1 to D___6.
    Private Function Celda(ByVal k As Integer) As String
        Return Mid("LMXJVSD", k Mod 7 + 1, 1) & "___" & (k \ 7 + 1)
    End Function

    ' The code the rows give day dia (the N cell beside the cell holding it), or Nothing.
    Private Function CodigoDelDia(ByVal filas() As DataRow, ByVal dia As Integer) As String
        For Each fila As DataRow In filas
            For k As Integer = 0 To 41
                If Trim(fila(Celda(k)) & "") = CStr(dia) Then Return fila(Celda(k).Replace("___", "N___")) & ""
            Next
        Next
        Return Nothing
    End Function

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
