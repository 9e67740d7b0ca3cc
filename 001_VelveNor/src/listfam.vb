''' <summary>
''' The familias list (llenarfamilias). With Modificar (Button5, enabled at login) the grid's cells can be
''' changed (not rows added), and Modificar writes the changes back to familias through a MySqlCommandBuilder.
''' </summary>
Public Class listfam
    Private Sub listfam_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        DataGrid1.ReadOnly = Not Button5.Enabled
        DataGrid1.AllowUserToAddRows = False
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        DataGrid1.EndEdit()
        BindingContext(DataGrid1.DataSource).EndCurrentEdit()
        Dim da As New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT * FROM familias", form1.dbCon)
        Dim cmdb As New MySql.Data.MySqlClient.MySqlCommandBuilder(da)
        da.Update(CType(DataGrid1.DataSource, DataView).Table)
        form1.insertar_notificacion("Modificar familias", "0")
        MsgBox("Datos Guardados")
        form1.llenarfamilias()
    End Sub
End Class
