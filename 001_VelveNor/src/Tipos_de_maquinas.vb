Imports MySql.Data.MySqlClient

''' <summary>
''' Machine types (tipos_de_maquinas): list, add (alta_tipo_maquina) and delete. The grid is
''' filled by form1.showgrid_tipos_maquinas.
''' </summary>
Public Class Tipos_de_maquinas
    Public a_modificar As String = ""

    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then Exit Sub
        a_modificar = DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        alta_tipo_maquina.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If a_modificar = "" Then MsgBox("Seleccione Tipo a Eliminar") : Exit Sub
        If MsgBox("¿Eliminar el tipo de maquina " & a_modificar & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("DELETE FROM tipos_de_maquinas where id = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", a_modificar)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Tipo de maquina eliminado: " & a_modificar, "0")
        a_modificar = ""
        form1.showgrid_tipos_maquinas()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Hide()
    End Sub
End Class
