Imports MySql.Data.MySqlClient
''' <summary>
''' List of the PCs in the network (PCRED) that users can be sent to; add, modify, delete.
''' </summary>
Public Class PCS_en_Red
    Public dbCon As MySqlConnection
    Private id_sel As String = ""

    Private Sub PCS_en_Red_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        form1.showgrid_pcs_A_enviar()
    End Sub

    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        If e.RowIndex < 0 Then Exit Sub
        id_sel = DataGrid4.Rows(e.RowIndex).Cells("ID").Value.ToString
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Editar_pc_Red.id.Text = ""
        Editar_pc_Red.ip.Text = ""
        Editar_pc_Red.desc.Text = ""
        Editar_pc_Red.usu.Text = "root"
        Editar_pc_Red.pass.Text = ""
        Editar_pc_Red.bd.Text = "BS_PRO2"
        Editar_pc_Red.ShowDialog()
        form1.showgrid_pcs_A_enviar()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If id_sel = "" Then MsgBox("Seleccione PC") : Exit Sub
        Dim fila As DataGridViewRow = DataGrid4.CurrentRow
        Editar_pc_Red.id.Text = id_sel
        Editar_pc_Red.ip.Text = fila.Cells("IP_HOSTNAME").Value.ToString
        Editar_pc_Red.desc.Text = fila.Cells("DESCRIPCION").Value.ToString
        Editar_pc_Red.usu.Text = fila.Cells("USU_MYSQL").Value.ToString
        Editar_pc_Red.pass.Text = fila.Cells("PASS_MYSQL").Value.ToString
        Editar_pc_Red.bd.Text = fila.Cells("BD_MYSQL").Value.ToString
        Editar_pc_Red.ShowDialog()
        form1.showgrid_pcs_A_enviar()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If id_sel = "" Then MsgBox("Seleccione PC") : Exit Sub
        If MsgBox("¿Eliminar el PC " & id_sel & "?", vbYesNo) <> vbYes Then Exit Sub
        If form1.dbCon IsNot Nothing Then form1.dbCon.Close()
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand("DELETE FROM PCRED where ID = @id", form1.dbCon)
        cmd.Parameters.AddWithValue("@id", id_sel)
        cmd.ExecuteNonQuery()
        form1.dbCon.Close()
        id_sel = ""
        form1.showgrid_pcs_A_enviar()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        form1.llenar_PC_en_RED_combo()
    End Sub
End Class
