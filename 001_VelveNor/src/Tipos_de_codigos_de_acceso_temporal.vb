' Manages the list of temporary access code types shown in DataGrid4, where a row click records
' the row's id and description in the public fields a_modificar and desc_a_modificar. The modify
' and delete actions need that selection first and refuse to run while a_modificar is empty.
' Before each modal add or modify dialog opens, the Usar_calendario setting picks what form1
' loads: the calendar list when it is "1", otherwise the schedule-number list. Deletion runs a
' parameterized DELETE over form1.dbCon and then has form1 reload the grid, while export is handed
' to form1.Exportar.
Imports MySql.Data.MySqlClient
Public Class Tipos_de_codigos_de_acceso_temporal
    Public reclamado_por As Form = Me
    ''' <summary>
    ''' a_modificar holds the selected row's id as text, and "" means no row is selected.
    ''' </summary>
    Public respuesta As String, a_modificar As String = ""
    Public desc_a_modificar As String
    ''' <summary>
    ''' ToolStripMenuItem1_Click repeats these steps, so a change here must also be made there.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        form1.ultid_tipos_de_codigos_de_acceso_temporal()

        ' Only the exact string "1" turns on calendar mode; any other value loads schedule numbers
        ' and hides the dialog's Panel1.
        If My.Settings.Usar_calendario = "1" Then
            Alta_tipo_de_codigo_de_Acceso_temporal.Panel1.Visible = True
            form1.llenar_listado_calendarios_tipos_de_codigos()
        Else
            Alta_tipo_de_codigo_de_Acceso_temporal.Panel1.Visible = False
            form1.llenarnumhorarios_tipos_codigos_accesp_temporal()
        End If

        Alta_tipo_de_codigo_de_Acceso_temporal.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The form is hidden instead of closed, so the current selection in a_modificar survives
        ' until the form is shown again.
        Me.Hide()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        form1.ultid_tipos_de_codigos_de_acceso_temporal()
        If My.Settings.Usar_calendario = "1" Then
            Alta_tipo_de_codigo_de_Acceso_temporal.Panel1.Visible = True
            form1.llenar_listado_calendarios_tipos_de_codigos()
        Else
            Alta_tipo_de_codigo_de_Acceso_temporal.Panel1.Visible = False
            form1.llenarnumhorarios_tipos_codigos_accesp_temporal()
        End If

        Alta_tipo_de_codigo_de_Acceso_temporal.ShowDialog()
    End Sub

    ''' <summary>
    ''' CellContentClick, CellDoubleClick and CellContentDoubleClick run this same code, so a change
    ''' must be made in all four handlers.
    ''' </summary>
    Private Sub DataGrid4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellClick
        Dim valor As Object
        Dim vcodigo As Object
        ' A negative RowIndex is the column header row, which has no record.
        If e.RowIndex < 0 Then Exit Sub

        valor = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If valor Is Nothing OrElse valor.ToString = "" Then Exit Sub

        vcodigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        ' Str gives a non-negative number a leading space (7 becomes " 7"), and Trim strips it to
        ' give "7".
        a_modificar = Str(vcodigo)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim

    End Sub

    Private Sub DataGrid4_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentClick
        Dim valor As Object
        Dim vcodigo As Object
        If e.RowIndex < 0 Then Exit Sub

        valor = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If valor Is Nothing OrElse valor.ToString = "" Then Exit Sub

        vcodigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        a_modificar = Str(vcodigo)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The id must be chosen before the dialog is set up, because it is copied into the
        ' dialog's cod box below.
        If a_modificar = "" Then MsgBox("Seleccione Tipo a Modificar") : Exit Sub

        If My.Settings.Usar_calendario = "1" Then
            Modificar_tipo_de_codigo_de_Acceso_temporal.Panel1.Visible = True
            form1.llenar_listado_calendarios_mof_tipos_de_codigos()
        Else
            Modificar_tipo_de_codigo_de_Acceso_temporal.Panel1.Visible = False
            form1.llenarnumhorarios_tipos_mod_codigos_accesp_temporal()
        End If

        Modificar_tipo_de_codigo_de_Acceso_temporal.cod.Text = a_modificar

        ' The timer is turned on before ShowDialog so that it runs while the modal dialog is open.
        Modificar_tipo_de_codigo_de_Acceso_temporal.Timer1.Enabled = True
        Modificar_tipo_de_codigo_de_Acceso_temporal.ShowDialog()
    End Sub

    Private Sub DataGrid4_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellContentDoubleClick
        Dim valor As Object
        Dim vcodigo As Object
        If e.RowIndex < 0 Then Exit Sub

        valor = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If valor Is Nothing OrElse valor.ToString = "" Then Exit Sub

        vcodigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        a_modificar = Str(vcodigo)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim
    End Sub

    Private Sub DataGrid4_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid4.CellDoubleClick
        Dim valor As Object
        Dim vcodigo As Object
        If e.RowIndex < 0 Then Exit Sub

        valor = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        If valor Is Nothing OrElse valor.ToString = "" Then Exit Sub

        vcodigo = DataGrid4.Rows(e.RowIndex).Cells(0).Value
        a_modificar = Str(vcodigo)
        a_modificar = a_modificar.Trim
        desc_a_modificar = DataGrid4.Rows(e.RowIndex).Cells(1).Value
        desc_a_modificar = desc_a_modificar.Trim
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim MyCommand As MySqlCommand
        Dim sel As String


        If a_modificar = "" Then MsgBox("Seleccione Tipo a Eliminar") : Exit Sub

        ' Any answer but Yes cancels the delete and leaves the selection as it is.
        If MessageBox.Show("¿Desea eliminar al Tipo de Codigo de Acceso " & desc_a_modificar & " con ID " & a_modificar & " ?", "GarriNo - Eliminacion de Tipo de Codigo de Acceso", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> DialogResult.Yes Then Exit Sub

        ' Closing first means Open below won't fail on a connection that a previous call left
        ' open.
        If form1.dbCon IsNot Nothing Then
            form1.dbCon.Close()
        End If
        Try
        form1.dbCon.Open()
        sel = "DELETE FROM Tipos_Codigos_de_Acceso_Temporales WHERE id = @id;"
        MyCommand = New MySqlCommand
        MyCommand.CommandText = sel
        ' Sending the id as a parameter keeps the selected text out of the SQL string.
        MyCommand.Parameters.AddWithValue("@id", a_modificar)
        MyCommand.CommandType = CommandType.Text
        MyCommand.Connection = form1.dbCon
        MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Leaving from inside Catch still runs Finally, but the selection is kept and the grid
            ' is not reloaded.
            Exit Sub
        Finally
            form1.dbCon.Close()
        End Try
        ' The selection is cleared so that modifying or deleting again needs a new row click,
        ' because the deleted id no longer exists.
        a_modificar = ""
        MsgBox("Datos Eliminados")
        ' The grid is reloaded so the deleted row disappears from the list.
        form1.showgrid_tipos_codigos_De_acceso()
    End Sub

    ''' <summary>
    ''' The menu item below does the same export of the grid's contents.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        form1.Exportar(DataGrid4)
    End Sub

    Private Sub ExportarmeAExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportarmeAExcelToolStripMenuItem.Click

        form1.Exportar(DataGrid4)
    End Sub
End Class
