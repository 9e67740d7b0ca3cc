Public Class busqu_cli
    ' Who asked for the search; "Reserva_maquina" gets the chosen member back.
    Public tipo_consulta As String = ""

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If RadioButton2.Checked Then
            form1.showgridbusid_f_iden(que.Text)
        ElseIf RadioButton3.Checked Then
            form1.showgridbus_cli_f_iden_dni(que.Text)
        Else
            form1.showgridbus_cli_f_iden(que.Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGrid1.CurrentRow Is Nothing Then Exit Sub
        If tipo_consulta = "Reserva_maquina" Then
            With DataGrid1.CurrentRow
                Reservas_maquinas.id_usu.Text = .Cells("id").Value
                Reservas_maquinas.usu.Text = .Cells("nombre").Value
                Reservas_maquinas.apell_usu.Text = .Cells("apellidos").Value
                Reservas_maquinas.n_sanc.Text = form1.sanciones_usuario(.Cells("id").Value)
            End With
        End If
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
