Imports MySql.Data.MySqlClient

''' <summary>
''' Machines (maquinas): list by type, add (Alta_maquina), modify (Modificar_maquina) and delete.
''' The grid is filled by form1.showgrid_maquinas; depsec holds the machine types
''' (form1.llenar_tipos_de_maquinas).
''' </summary>
Public Class Maquinas
    Public a_modificar As String = ""

    Private Sub depsec_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depsec.SelectedIndexChanged
        If Me.Visible Then form1.showgrid_maquinas()
    End Sub

    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then Exit Sub
        a_modificar = DataGrid4.Rows(e.RowIndex).Cells(0).Value.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Alta_maquina.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If a_modificar = "" Then MsgBox("Seleccione Maquina a Modificar") : Exit Sub
        ' Modificar_maquina loads the machine on its first Timer1 tick.
        Modificar_maquina.cod.Text = a_modificar
        Modificar_maquina.Timer1.Enabled = True
        Modificar_maquina.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If a_modificar = "" Then MsgBox("Seleccione Maquina a Eliminar") : Exit Sub
        If MsgBox("¿Eliminar la maquina " & a_modificar & "?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("DELETE FROM maquinas where ID = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", a_modificar)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        form1.insertar_notificacion("Maquina eliminada: " & a_modificar, "0")
        a_modificar = ""
        form1.showgrid_maquinas()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
