' Manages departments: it adds a new one, loads one chosen in the DataGrid2 grid into the edit
' fields, and saves changes. Adding and saving are done by form1.nuevodepartamento and
' form1.guardardepartamento. Each button first checks its description box and then logs a
' notification through form1.insertar_notificacion. The four grid handlers share one lookup: they
' take the ID from the clicked row's first cell and reopen the shared form1.dbCon connection. They
' then query that department, fill coddepartamenton and descdepartamenton, and enable guardep,
' which only this lookup sets True.
Imports MySql.Data.MySqlClient
Public Class departamentos
    Private Sub descdepartamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descdepartamento.TextChanged

    End Sub

    Private Sub coddepartamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coddepartamento.TextChanged

    End Sub

    ''' <summary>
    ''' An empty description stops the add with a message, but the code field is not checked. After
    ''' the add and the notification, both boxes are cleared for the next entry.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If (descdepartamento.Text = "") Then MsgBox("Introduzca Descripcion del Departamento") : Exit Sub
        form1.nuevodepartamento()
        form1.insertar_notificacion("Añadido departamento: " + descdepartamento.Text, "0")
        coddepartamento.Text = ""
        descdepartamento.Text = ""
    End Sub

    ''' <summary>
    ''' A click on cell content also raises CellContentClick, so the same lookup can run twice for
    ''' one click.
    ''' </summary>
    Private Sub DataGrid2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellClick
        Dim DataID As Object
        ' Clicks on the header row give RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        DataID = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        ' Closing first lets Open succeed even when an earlier lookup left the shared connection
        ' open.
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand

        cmd.Connection = form1.dbCon
        cmd.CommandText = "SELECT * FROM `departamentos` WHERE `ID`=@id;"
        ' Str turns the cell value into text and puts a leading space before a non-negative
        ' number, so 5 is sent as " 5".
        cmd.Parameters.AddWithValue("@id", Str(DataID))
        cmd.CommandType = CommandType.Text
        Try
            ' Any error from the query is caught by the outer Catch, which shows the message and
            ' clears the right-hand fields.
            Dim myReader As IDataReader = cmd.ExecuteReader
            ' If several rows matched, each one would overwrite the fields, and the last would
            ' remain.
            While myReader.Read
                Try

                    coddepartamenton.Text = myReader("ID")
                    descdepartamenton.Text = myReader("descripcion")

                    guardep.Enabled = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                End Try
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            coddepartamenton.Text = ""
            descdepartamenton.Text = ""
            guardep.Enabled = False
        End Try

        ' Closing the connection also ends the reader opened above.
        form1.dbCon.Close()


    End Sub

    ''' <summary>
    ''' Same lookup as CellClick, except that a failing query is ignored without a message. The
    ''' right-hand fields and guardep then keep their previous state.
    ''' </summary>
    Private Sub DataGrid2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentClick
        Dim DataID As Object
        If e.RowIndex < 0 Then Exit Sub
        DataID = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand

        cmd.Connection = form1.dbCon
        cmd.CommandText = "SELECT * FROM `departamentos` WHERE `ID`=@id;"
        cmd.Parameters.AddWithValue("@id", Str(DataID))
        cmd.CommandType = CommandType.Text
        Try
            Dim myReader As IDataReader = cmd.ExecuteReader
            While myReader.Read
                Try

                    coddepartamenton.Text = myReader("ID")
                    descdepartamenton.Text = myReader("descripcion")

                    guardep.Enabled = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                End Try
            End While
        Catch ex As Exception


        End Try

        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Same lookup for a double-click on cell content; errors from the query are ignored here too.
    ''' </summary>
    Private Sub DataGrid2_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentDoubleClick
        Dim DataID As Object
        If e.RowIndex < 0 Then Exit Sub
        DataID = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand

        cmd.Connection = form1.dbCon
        cmd.CommandText = "SELECT * FROM `departamentos` WHERE `ID`=@id;"
        cmd.Parameters.AddWithValue("@id", Str(DataID))
        cmd.CommandType = CommandType.Text
        Try
            Dim myReader As IDataReader = cmd.ExecuteReader
            While myReader.Read
                Try

                    coddepartamenton.Text = myReader("ID")
                    descdepartamenton.Text = myReader("descripcion")

                    guardep.Enabled = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                End Try
            End While
        Catch ex As Exception


        End Try

        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Saves the department loaded from the grid. An empty description blocks the save, and the
    ''' notification uses the edited description.
    ''' </summary>
    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        If (descdepartamenton.Text = "") Then MsgBox("Introduzca Descripdion del Departamento") : Exit Sub
        form1.guardardepartamento()
        form1.insertar_notificacion("Modificado el departamento: " + descdepartamenton.Text, "0")
    End Sub

    ''' <summary>
    ''' Same lookup for a double-click anywhere in a cell, with query errors ignored.
    ''' </summary>
    Private Sub DataGrid2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellDoubleClick
        Dim DataID As Object
        If e.RowIndex < 0 Then Exit Sub
        DataID = DataGrid2.Rows(e.RowIndex).Cells(0).Value
        If Not form1.dbCon Is Nothing Then
            form1.dbCon.Close()
        End If
        form1.dbCon.Open()
        Dim cmd As New MySqlCommand

        cmd.Connection = form1.dbCon
        cmd.CommandText = "SELECT * FROM `departamentos` WHERE `ID`=@id;"
        cmd.Parameters.AddWithValue("@id", Str(DataID))
        cmd.CommandType = CommandType.Text
        Try
            Dim myReader As IDataReader = cmd.ExecuteReader
            While myReader.Read
                Try

                    coddepartamenton.Text = myReader("ID")
                    descdepartamenton.Text = myReader("descripcion")

                    guardep.Enabled = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                Finally

                End Try
            End While
        Catch ex As Exception


        End Try

        form1.dbCon.Close()
    End Sub

    ''' <summary>
    ''' Hides the form instead of closing it, so the instance and the contents of its fields are
    ''' kept.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
