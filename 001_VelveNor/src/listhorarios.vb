Imports MySql.Data.MySqlClient
''' <summary>
''' Weekly schedules (horarios): two entry/exit pairs and a working-day flag per day, Monday (_0)
''' to Sunday (_6). form1.insertnhorario adds one, form1.updatehorario saves the chosen one.
''' </summary>
Public Class listhorarios
    Private Sub snhorario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles snhorario.SelectedIndexChanged
        If snhorario.SelectedIndex <= 0 Then Exit Sub
        Dim d() As String = {"l", "m", "x", "j", "v", "s", "d"}
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("SELECT * FROM horarios where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", Split(snhorario.Text, " ")(0))
        Dim r As MySqlDataReader = cmd.ExecuteReader()
        While r.Read()
            ali.Text = r("alias").ToString
            For i As Integer = 0 To 6
                Me.Controls.Find("hentr1_" & i, True)(0).Text = r(d(i) & "he1").ToString
                Me.Controls.Find("hsal1_" & i, True)(0).Text = r(d(i) & "hs1").ToString
                Me.Controls.Find("hentr2_" & i, True)(0).Text = r(d(i) & "he2").ToString
                Me.Controls.Find("hsal2_" & i, True)(0).Text = r(d(i) & "hs2").ToString
                CType(Me.Controls.Find("labo_" & i, True)(0), CheckBox).Checked = (r(d(i) & "l").ToString = "1")
            Next
        End While
        r.Close()
        form1.dbCon.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' form1.insertnhorario guarda el formulario Nhorario: "Nuevo" lo abre, como el menu Nuevo Horario.
        Nhorario.ShowDialog()
        form1.llenarnumhorarios()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If snhorario.SelectedIndex <= 0 Then MsgBox("Escoja Horario") : Exit Sub
        Nhorario.horas_vacias_a_cero(Me)
        form1.updatehorario(CInt(Split(snhorario.Text, " ")(0)))
        form1.insertar_notificacion("Modificado horario " & snhorario.Text, "0")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
