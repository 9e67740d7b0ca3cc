' Secciones de cada departamento (tabla secciones: seccion, ndepartamento = id del departamento),
' con los mismos campos que tpvs y salas: alta (depsec, descseccion) y modificacion (depsecn, descseccionn).
Public Class secciones
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If depsec.SelectedIndex < 1 Or descseccion.Text = "" Then MsgBox("Escoja Departamento e introduzca Descripcion") : Exit Sub
        form1.nuevaseccion()
        form1.insertar_notificacion("Añadida seccion: " + descseccion.Text, "0")
        descseccion.Text = ""
    End Sub

    Private Sub DataGrid3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid3.CellClick
        If e.RowIndex < 0 Then Exit Sub
        With DataGrid3.Rows(e.RowIndex)
            codseccionn.Text = .Cells("id").Value
            descseccionn.Text = .Cells("seccion").Value
            depsecn.SelectedIndex = depsecn.FindString(.Cells("ndepartamento").Value & " - ")
        End With
        guarsec.Enabled = True
    End Sub

    Private Sub guarsec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guarsec.Click
        If depsecn.SelectedIndex < 1 Or descseccionn.Text = "" Then MsgBox("Escoja Departamento e introduzca Descripcion") : Exit Sub
        form1.guardarseccion()
        form1.insertar_notificacion("Modificada la seccion: " + descseccionn.Text, "0")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
