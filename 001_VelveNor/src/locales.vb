' Lets the user add and edit records of the `locales` table through two text-box groups and the
' grid `DataGrid2`, using the MySQL connection `form1.dbCon` held by `form1`. A new description is
' checked, then handed to `form1.nuevolocal`, after which the entry boxes are cleared. Clicking or
' double-clicking a grid row takes the ID from the row's first cell and selects that record. Its
' ID and description are copied into `coddepartamenton` and `descdepartamenton`, and `guardep` is
' enabled. `guardep` checks the edited description and calls `form1.guardarlocal`. Every lookup
' closes the shared connection, opens it, and closes it again before returning.
Imports MySql.Data.MySqlClient
Public Class locales
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty description, or one of spaces alone, is refused.
        If descdepartamento.Text.Trim() = "" Then
            MsgBox("Introduzca Descripcion del Local, por favor")
            Exit Sub
        End If
        ' `form1.nuevolocal` runs while `cod` and `descdepartamento` still hold the typed values;
        ' they are emptied only after it returns.
        form1.nuevolocal()
        cod.Text = ""

        descdepartamento.Text = ""

    End Sub

    Private Sub DataGrid2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentClick
        ' A click on the header row arrives with `RowIndex` -1 and is ignored.
        If (e.RowIndex < 0) Then
            Exit Sub
        End If
        Dim id_ As New Object
        ' The first cell of the clicked row is used as the record key.
        id_ = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim successful As Boolean = True
        ' An open connection is closed first so `Open` starts from a closed state; if `dbCon` is
        ' Nothing, the `Open` below throws, and the message is shown before leaving.
        If (form1.dbCon Is Nothing = False) Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As Exception

            MsgBox(myerror.Message)
            successful = False
        End Try
        If Not successful Then Exit Sub

        Dim selectcmd As New MySqlCommand
        selectcmd.Connection = form1.dbCon
        selectcmd.CommandText = "SELECT * FROM `locales` WHERE `ID`=@id;"
        ' `Str` turns the cell value into text, and for a positive number it adds a leading space,
        ' so 7 is sent as " 7".
        selectcmd.Parameters.AddWithValue("@id", Str(id_))
        selectcmd.CommandType = CommandType.Text
        Try
            Using dbDataRead As IDataReader = selectcmd.ExecuteReader()
            ' Each matching row overwrites the boxes, so the last row read is shown; with no match
            ' the boxes keep their old text and `guardep` is left as it was.
            While dbDataRead.Read()

                Try
                    coddepartamenton.Text = dbDataRead.Item("ID")
                    descdepartamenton.Text = dbDataRead.Item("descripcion")

                    ' Saving is offered only once a record has been loaded into the edit boxes.
                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    ' The connection is closed here because `Exit Sub` skips the close at the end
                    ' of the method.
                    form1.dbCon.Close()

                    Exit Sub
                End Try
            End While
            End Using
        Catch ex As Exception
            ' Failures of the query itself land here, after which the connection is still closed
            ' below.
            MessageBox.Show(ex.Message)
        End Try

        form1.dbCon.Close()

    End Sub

    ''' <summary>
    ''' Repeats the lookup of `DataGrid2_CellContentClick` for a double click on cell content.
    ''' </summary>
    Private Sub DataGrid2_CellContentDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellContentDoubleClick
        If (e.RowIndex < 0) Then
            Exit Sub
        End If
        Dim id_ As New Object
        id_ = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim successful As Boolean = True
        If (form1.dbCon Is Nothing = False) Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As Exception

            MsgBox(myerror.Message)
            successful = False
        End Try
        If Not successful Then Exit Sub

        Dim selectcmd As New MySqlCommand
        selectcmd.Connection = form1.dbCon
        selectcmd.CommandText = "SELECT * FROM `locales` WHERE `ID`=@id;"
        selectcmd.Parameters.AddWithValue("@id", Str(id_))
        selectcmd.CommandType = CommandType.Text
        Try
            ' This reader is not disposed by a `Using` block; closing `dbCon` below is what ends
            ' the read.
            Dim dbDataRead As IDataReader = selectcmd.ExecuteReader()
            While dbDataRead.Read()

                Try
                    coddepartamenton.Text = dbDataRead.Item("ID")
                    descdepartamenton.Text = dbDataRead.Item("descripcion")

                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    form1.dbCon.Close()

                    Exit Sub
                End Try
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        form1.dbCon.Close()
    End Sub

    Private Sub guardep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardep.Click
        ' Same check as for a new record, applied to the edited description; a blank or space-only
        ' text stops the save.
        If descdepartamenton.Text.Trim() = "" Then
            MsgBox("Introduzca Descripcion del Local, por favor")
            Exit Sub
        End If

        ' `form1.guardarlocal` takes no arguments, so the save depends on what `form1` reads for
        ' itself.
        form1.guardarlocal()

    End Sub

    Private Sub locales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Repeats the same lookup for a double click anywhere in a cell, not only on its content.
    ''' </summary>
    Private Sub DataGrid2_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGrid2.CellDoubleClick
        If (e.RowIndex < 0) Then
            Exit Sub
        End If
        Dim id_ As New Object
        id_ = DataGrid2.Rows(e.RowIndex).Cells(0).Value

        Dim successful As Boolean = True
        If (form1.dbCon Is Nothing = False) Then
            form1.dbCon.Close()
        End If

        Try
            form1.dbCon.Open()
        Catch myerror As Exception

            MsgBox(myerror.Message)
            successful = False
        End Try
        If Not successful Then Exit Sub

        Dim selectcmd As New MySqlCommand
        selectcmd.Connection = form1.dbCon
        selectcmd.CommandText = "SELECT * FROM `locales` WHERE `ID`=@id;"
        selectcmd.Parameters.AddWithValue("@id", Str(id_))
        selectcmd.CommandType = CommandType.Text
        Try
            Dim dbDataRead As IDataReader = selectcmd.ExecuteReader()
            While dbDataRead.Read()

                Try
                    coddepartamenton.Text = dbDataRead.Item("ID")
                    descdepartamenton.Text = dbDataRead.Item("descripcion")

                    guardep.Enabled = True

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    form1.dbCon.Close()

                    Exit Sub
                End Try
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        form1.dbCon.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' `Hide` keeps the form instance, so the boxes keep their text when it is shown again.
        Me.Hide()
    End Sub

    Private Sub cod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cod.TextChanged

    End Sub

    Private Sub descdepartamento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descdepartamento.TextChanged

    End Sub

    Private Sub coddepartamenton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coddepartamenton.TextChanged

    End Sub

    Private Sub descdepartamenton_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles descdepartamenton.TextChanged

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
End Class
