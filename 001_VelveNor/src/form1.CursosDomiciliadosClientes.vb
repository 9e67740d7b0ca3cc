' Builds a per-user report of courses whose dates fall within the range typed into listusu, then
' shows it in listusu's grid and calls printing on Listado_de_Cursos_Abonos. For each row of
' usuarios, one query is run against cursos. Its WHERE clause is picked from the combo index, that
' user's id, the two filter arguments and CheckBox1. Matching courses become rows of an in-memory
' DataTable. When the user's total is positive, a user header, a total row, a separator and a
' blank row follow. A second connection, dbCon3, is opened for each user because the usuarios
' reader stays open on dbCon2 throughout, and the MySQL connector allows one open reader per
' connection.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports NITGEN.SDK.NBioBSP
Imports System.Math
Imports System.Web
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.SqlClient.SqlConnection
Imports System.Net.Mail 'libreria para enviar correo
Imports NITGEN.SDK.NBioBSP.NBioAPI 'libreria para huella dactilar
Imports System.IO.File
Imports System.IO.Path
Imports System.Text.RegularExpressions 'utilizamos para verificar direccion de correo valida
Imports System.Drawing.Printing
Imports System.DirectoryServices
Imports System.Management
Imports System.Net.WebClient
Partial Public Class form1



    Sub buscar_list_cursos_domi_Apagar_cli(ByVal pagado As String, ByVal renovar As String)
        Dim a As String
        Dim b As Integer
        Dim c As String


        Dim newRow As DataRow
        Dim mytable As DataTable
        Dim nombre_completo As String
        Dim ccc As String
        Dim tipo As String
        Dim estado As String
        Dim id_curso As String
        Dim fecha_desde As String
        Dim fecha_hasta As String
        Dim precio As Double
        ' Every member reference starting with a dot below resolves against listusu, including the
        ' grid and the two date fields.
        With listusu
        ' The grid is unbound first, so it stays empty if an error makes the method exit early.
        .DataGrid1.DataSource = Nothing
        ' All five columns are String, so dates and amounts are stored as text when assigned.
        mytable = New DataTable
        mytable.Columns.Add("ID", GetType(String))
        mytable.Columns.Add("Descripcion", GetType(String))
        mytable.Columns.Add("Fecha_Desde", GetType(String))
        mytable.Columns.Add("Fecha_Hasta", GetType(String))
        mytable.Columns.Add("Importe", GetType(String))

        ' SelectedIndex is an Integer turned into text, so index 0 gives "0", which the branches
        ' below treat as no course filter. Any other index, for example 3, is bound as @id_curso =
        ' "3", which compares id_Curso with the list position. With nothing selected, the value is
        ' "-1", which still applies a course filter.
        c = Listado_de_Cursos_Abonos.ComboBox1.SelectedIndex

        If dbCon2 IsNot Nothing Then dbCon2.Close()
        ' Closing before opening makes the connection start fresh even if an earlier call left it
        ' open.
        dbCon2.Open()

        Dim dbCmd2 As New MySqlCommand
        Dim reader2 As IDataReader
        dbCmd2.Connection = dbCon2
        ' Every user is read, and each one gets its own course query inside the loop.
        dbCmd2.CommandText = "SELECT * FROM usuarios"
        Try
            reader2 = dbCmd2.ExecuteReader()
        Catch ex As Exception
            ' The full exception text is written as a notification, and the method ends before any
            ' rows are built.
            insertar_notificacion("Error al buscar listado de cursos domiciliados " + ex.ToString, "0")
            Exit Sub
        End Try

        'almaceno el identificador de los listados
        Dim cota As String
        While reader2.Read()
            ' The user id serves as the user filter too. The id "0" is treated like "no user", so
            ' that user's query is not restricted by id_usuario.
            cota = reader2("id")
            Dim idusu As String = reader2("id")
            ' Bank fields are joined with single spaces into one display string, used only in the
            ' header row written after this user's courses.
            Dim num_cuenta As String = reader2("desc_banco") & " " & reader2("iban") & " " & reader2("num_entidad") & " " & reader2("num_oficina") & " " & reader2("num_dc") & " " & reader2("n_cuenta")
            Dim NOMBRE_USU As String = " Usuario : " & reader2("nombre") & " " & reader2("apellidos")

            If dbCon3 IsNot Nothing Then dbCon3.Close()
            ' dbCon3 is reopened for each user and closed again at the end of the loop body,
            ' pairing with the Close just above.
            dbCon3.Open()

            Dim dbCmd3 As New MySqlCommand
            Dim reader3 As IDataReader
            dbCmd3.Connection = dbCon3
        ' The branch is chosen from four tests: c = "0", cota = "0", pagado = "T" and renovar =
        ' "T". Each one decides whether the course, user, paid or renew condition is added. For
        ' example, c = "2", user id "7", pagado "T" and renovar not "T" select the query on
        ' renovar, id_usuario = 7 and id_Curso = 2 within the date range.
        If Listado_de_Cursos_Abonos.CheckBox1.Checked = False Then
            'unicamente por fecha
            If c = "0" And cota = "0" And pagado = "T" And renovar = "T" Then
                ' With CheckBox1 clear, a course matches when its start or its end lies in the
                ' range. A course that starts before @desde and ends after @hasta satisfies
                ' neither BETWEEN and is left out.
                dbCmd3.CommandText = "SELECT * FROM cursos where (Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)"
            ElseIf c <> "0" And cota = "0" And pagado = "T" And renovar = "T" Then
                'curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota = "0" And pagado = "T" And renovar <> "T" Then
                'renovar curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota = "0" And pagado <> "T" And renovar <> "T" Then
                'renovar pagado curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and  (pagado = @pagado) and (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota = "0" And pagado <> "T" And renovar = "T" Then
                'pagado curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota <> "0" And pagado = "T" And renovar = "T" Then
                'cota curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota <> "0" And pagado <> "T" And renovar = "T" Then
                'cota pagado curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota <> "0" And pagado <> "T" And renovar <> "T" Then
                'renovar pagado cota curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota <> "0" And pagado <> "T" And renovar <> "T" Then
                'renovar pagado cota y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota = "0" And pagado <> "T" And renovar <> "T" Then
                'renovar pagado y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota = "0" And pagado = "T" And renovar <> "T" Then
                'renovar y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota <> "0" And pagado <> "T" And renovar <> "T" Then
                'renovar pagado cota y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota <> "0" And pagado <> "T" And renovar = "T" Then
                'pagado cota y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota <> "0" And pagado = "T" And renovar <> "T" Then
                'renovar cota y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota = "0" And pagado = "T" And renovar <> "T" Then
                'renovar y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota = "0" And pagado <> "T" And renovar = "T" Then
                'pagado y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c = "0" And cota <> "0" And pagado = "T" And renovar = "T" Then
                'cota y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where  (id_usuario = @id_usuario) and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            ElseIf c <> "0" And cota <> "0" And pagado = "T" And renovar <> "T" Then
                'renovar cota curso y fecha
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @desde and @hasta)  or (FECHA_HASTA between @desde and @hasta)) "
            End If

        Else
            'unicamente por fecha
            If c = "0" And cota = "0" And pagado = "T" And renovar = "T" Then
                ' With CheckBox1 checked, only the end date counts. A course ending inside the
                ' range matches even if it started long before @desde.
                dbCmd3.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @desde and @hasta)"
            ElseIf c <> "0" And cota = "0" And pagado = "T" And renovar = "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (id_Curso = @id_curso)and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c <> "0" And cota <> "0" And pagado = "T" And renovar = "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c <> "0" And cota <> "0" And pagado <> "T" And renovar = "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c <> "0" And cota <> "0" And pagado <> "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota <> "0" And pagado <> "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota = "0" And pagado <> "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota = "0" And pagado = "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota <> "0" And pagado <> "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota <> "0" And pagado <> "T" And renovar = "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota <> "0" And pagado = "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota = "0" And pagado = "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota = "0" And pagado <> "T" And renovar = "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c = "0" And cota <> "0" And pagado = "T" And renovar = "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (id_usuario = @id_usuario) and (FECHA_HASTA between @desde and @hasta) "
            ElseIf c <> "0" And cota <> "0" And pagado = "T" And renovar <> "T" Then
                dbCmd3.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @desde and @hasta) "
            End If

        End If
            ' All six parameters are added whatever text was chosen, so each query text can refer
            ' to any subset of them.
            dbCmd3.Parameters.AddWithValue("@renovar", renovar)
            dbCmd3.Parameters.AddWithValue("@pagado", pagado)
            dbCmd3.Parameters.AddWithValue("@id_usuario", cota)
            dbCmd3.Parameters.AddWithValue("@id_curso", c)
            ' Both bounds are bound as the raw text of listusu's two date fields, so the server
            ' compares the date columns with that text exactly as entered.
            dbCmd3.Parameters.AddWithValue("@desde", .fechalistados1.Text)
            dbCmd3.Parameters.AddWithValue("@hasta", .fechalistados2.Text)
            Try
                reader3 = dbCmd3.ExecuteReader()
            Catch ex As Exception
            ' A failure in one user's query ends the whole method, so users after that one are not
            ' listed and the grid is left unbound.
            insertar_notificacion("Error " + ex.ToString, "0")
                Exit Sub
            End Try
            Dim contador As Integer = "0"
            ' The total restarts for each user, so each "Total Usuario" row sums only that user's
            ' courses.
            Dim total_origen As Double = "0"

            While reader3.Read()
                id_curso = reader3("id_Curso")
                tipo = reader3("tipo_Curso")
                precio = reader3("precio_curso")
                fecha_desde = reader3("fecha_desde")
                fecha_hasta = reader3("fecha_hasta")

                ' Rounding happens after each addition. Prices of 12.5 and 7.25 give 12.5 and then
                ' 19.75.
                total_origen = Math.Round(total_origen + precio, 2)

                newRow = mytable.NewRow
                newRow.Item(0) = id_curso
                newRow.Item(1) = tipo
                newRow.Item(2) = fecha_desde
                newRow.Item(3) = fecha_hasta
                ' The Double price is stored in the String column Importe as text.
                newRow.Item(4) = precio
                mytable.Rows.Add(newRow)
            End While
            ' The reader is closed before dbCon3 is closed, so the connection can be reopened
            ' cleanly for the next user.
            reader3.Close()

            'ahora realizamos el insert mensual
            If total_origen > 0 Then
                ' The header row comes after the course rows, not before them. When the total is
                ' zero, for example with zero-priced courses only, those course rows stay in the
                ' table without any header or total.
                newRow = mytable.NewRow
                newRow.Item(0) = idusu
                newRow.Item(1) = NOMBRE_USU
                newRow.Item(2) = "Nº Cuenta: " + num_cuenta
                newRow.Item(3) = ""
                newRow.Item(4) = ""
                mytable.Rows.Add(newRow)
                ' The total row uses "--" as its ID, which marks it apart from course ids and user
                ' ids in the first column.
                newRow = mytable.NewRow
                newRow.Item(0) = "--"
                newRow.Item(1) = "Total Usuario"
                newRow.Item(2) = ""
                newRow.Item(3) = ""
                newRow.Item(4) = total_origen
                mytable.Rows.Add(newRow)
                Dim contador_art As Integer = 0
                Dim total_art As Double = 0
                ' The dashed row separates this user's block from the next one.
                newRow = mytable.NewRow
                newRow.Item(0) = "--"
                newRow.Item(1) = "-------------"
                newRow.Item(2) = "----"
                newRow.Item(3) = "----"
                newRow.Item(4) = "----"
                mytable.Rows.Add(newRow)
                ' An empty row adds spacing before the next user's course rows.
                newRow = mytable.NewRow
                newRow.Item(0) = ""
                newRow.Item(1) = ""
                newRow.Item(2) = ""
                newRow.Item(3) = ""
                newRow.Item(4) = ""
                mytable.Rows.Add(newRow)

            End If
            ' These values are cleared before the next user. The course loop reassigns them for
            ' each row it reads anyway.
            id_curso = ""
            b = 0
            precio = 0
            tipo = ""
            reader3 = Nothing
            ' Closing here keeps the Open at the top of the next iteration working on a closed
            ' connection.
            dbCon3.Close()

        End While
        ' The usuarios reader is closed before its connection, after every user has been
        ' processed.
        reader2.Close()
        reader2 = Nothing
        dbCon2.Close()

        Dim TableStyle As New DataGridTableStyle
        TableStyle.MappingName = mytable.ToString
        ' The grid is bound only once, after all users, so it shows the complete table at the same
        ' moment.
        .DataGrid1.DataSource = mytable
        ' Printing is called only after the grid holds the finished table.
        Listado_de_Cursos_Abonos.IMPRIMIR()
        End With
    End Sub

End Class
