' Builds a per-user course listing and shows it in the Listado_de_Cursos_Abonos grid. For every
' row of the usuarios table it opens a second connection and picks a query over cursos. The query
' depends on the course combo, that user's id, the pagado and renovar arguments and a checkbox.
' Each matching course is added as a row. Users whose summed prices are above zero then get a
' header row with their name and account text, a total row, a dashed separator and a blank row.
' dbCon2 carries the user reader and dbCon3 carries each course query, because both readers are
' open at once.
Imports MySql.Data.MySqlClient
Imports System.IO.File
Imports System.Net.Mail
Imports System.DirectoryServices
Imports NITGEN.SDK.NBioBSP
Imports System.Data.OleDb
Imports System.Math

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the table from scratch on each call. A pagado or renovar value of "T" means that
    ''' column is not filtered; any other value is matched literally against the cursos column of
    ''' the same name. Both dbCon2 and dbCon3 must already exist as connection objects, because this
    ''' routine opens them.
    ''' </summary>
    Sub buscar_list_cursos_domi_Apagar(ByVal pagado As String, ByVal renovar As String)
        With Listado_de_Cursos_Abonos
            ' Unbinds the old table first so the grid shows nothing stale while the new one is
            ' built.
            .DataGrid1.DataSource = Nothing
            Dim dt As New DataTable

            ' All five columns are strings, so prices and totals reach the grid as text. The same
            ' columns also hold the user header, total, separator and blank rows.
            dt.Columns.Add("ID", Type.GetType("System.String"))
            dt.Columns.Add("Descripcion", Type.GetType("System.String"))
            dt.Columns.Add("Fecha_Desde", Type.GetType("System.String"))
            dt.Columns.Add("Fecha_Hasta", Type.GetType("System.String"))
            dt.Columns.Add("Importe", Type.GetType("System.String"))
            Dim dr As DataRow

            Dim contador As Integer
            Dim curso As String
            ' The selected position, not the item text, becomes the course filter: the third item
            ' gives "2", which is compared to id_Curso. Position 0 means no course filter, and
            ' having nothing selected gives "-1", which is filtered as a course id.
            curso = Listado_de_Cursos_Abonos.ComboBox1.SelectedIndex

            ' Closing first keeps Open from failing on a connection left open by an earlier call.
            If Not dbCon2 Is Nothing Then dbCon2.Close()
            dbCon2.Open()

            Dim consulta21 As New MySqlCommand()
            consulta21.Connection = dbCon2
            consulta21.CommandText = "SELECT * FROM usuarios"
            Dim data21 As IDataReader
            Try
                data21 = consulta21.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error al buscar listado de cursos domiciliados " & ex.ToString, "0")
                Exit Sub
            End Try

            ' One pass per user, in the order usuarios returns them. The course query and that
            ' user's summary rows are built and closed inside the pass.
            While data21.Read()
                Dim id_usuario As String = data21.Item("id")
                Dim id_usuario2 As String = data21.Item("id")
                ' Joins six bank columns with single spaces into one line, which the header row
                ' shows later.
                Dim cuenta As String = (data21.Item("desc_banco") & " " & data21.Item("iban") & " " & data21.Item("num_entidad") & " " & data21.Item("num_oficina") & " " & data21.Item("num_dc") & " " & data21.Item("n_cuenta"))
                Dim nombre_alumno As String = " Usuario : " & data21.Item("nombre") & " " & data21.Item("apellidos")
                ' A second connection is needed because data21 is still open on dbCon2, and a
                ' MySQL connection allows only one open reader at a time.
                If Not dbCon3 Is Nothing Then dbCon3.Close()
                dbCon3.Open()

                Dim consulta31 As New MySqlCommand()
                consulta31.Connection = dbCon3

                ' When unchecked, a course matches if either its start or its end date falls
                ' inside the range; when checked, only its end date counts. For example, a course
                ' that starts inside the range and ends after it matches only when the box is
                ' unchecked.
                If Listado_de_Cursos_Abonos.CheckBox1.Checked = False Then
                    ' Each branch adds one condition per active filter. A curso other than "0"
                    ' adds id_Curso, a user id other than "0" adds id_usuario, and a pagado or
                    ' renovar other than "T" adds that column. So each user's block lists only
                    ' that user's courses, except for a user whose id is "0", who gets no user
                    ' condition. Example: curso "2", user 15, pagado not "T", renovar "T" uses the
                    ' id_Curso, id_usuario and pagado conditions plus the date test.
                    If curso = "0" And id_usuario = "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)"

                    ElseIf curso <> "0" And id_usuario = "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso <> "0" And id_usuario = "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso <> "0" And id_usuario = "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and  (pagado = @pagado) and (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso <> "0" And id_usuario = "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "


                    ElseIf curso <> "0" And id_usuario <> "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "


                    ElseIf curso <> "0" And id_usuario <> "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso <> "0" And id_usuario <> "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso <> "0" And id_usuario <> "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where  (id_usuario = @id_usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

                    End If
                Else
                    ' Uses the same condition scheme, but the date test looks at FECHA_HASTA
                    ' alone.
                    If curso = "0" And id_usuario = "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2)"

                    ElseIf curso <> "0" And id_usuario = "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (id_Curso = @id_curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso <> "0" And id_usuario <> "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso <> "0" And id_usuario <> "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso <> "0" And id_usuario <> "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso <> "0" And id_usuario <> "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and  (id_Curso = @id_curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado <> "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @id_usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @id_usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @id_usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado = "T" And renovar <> "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario = "0" And pagado <> "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    ElseIf curso = "0" And id_usuario <> "0" And pagado = "T" And renovar = "T" Then
                        consulta31.CommandText = "SELECT * FROM cursos where (id_usuario = @id_usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "

                    End If
                End If
                ' All six parameters are bound whichever text was chosen, so only the chosen text
                ' decides which filters take effect. The dates are passed as the text typed in
                ' fechalistados1 and fechalistados2, and MySQL's comparison with the date columns
                ' decides how they are read.
                consulta31.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
                consulta31.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
                consulta31.Parameters.AddWithValue("@id_curso", curso)
                consulta31.Parameters.AddWithValue("@id_usuario", id_usuario)
                consulta31.Parameters.AddWithValue("@pagado", pagado)
                consulta31.Parameters.AddWithValue("@renovar", renovar)

                Dim data31 As IDataReader
                ' If the query fails, the error goes to insertar_notificacion and the whole
                ' listing stops, so the grid keeps the empty source set at the start.
                Try
                    data31 = consulta31.ExecuteReader()
                Catch ex As Exception
                    insertar_notificacion("Error " & ex.ToString, "0")
                    Exit Sub
                End Try

                ' Because these Dims have initializers, they run again on each user pass, so total
                ' starts at 0 for every user. Locals declared without initializers keep their
                ' values across passes until they are reset further down.
                Dim cont2 As Integer = "0"
                Dim total As Double = "0"
                Dim id_curso As String
                Dim desc_Curso As String
                Dim precio_curso As Double
                While data31.Read()
                    id_curso = data31.Item("id_Curso")
                    desc_Curso = data31.Item("tipo_Curso")
                    ' precio_curso must convert to Double. Its value is also written into the row
                    ' below, where it is stored as text.
                    precio_curso = data31.Item("precio_curso")
                    Dim fecha_desde As String = data31.Item("fecha_desde")
                    Dim fecha_hasta As String = data31.Item("fecha_hasta")

                    ' Rounding after each addition keeps the running sum at two decimals: prices
                    ' 12.5 and 7.25 give 19.75. Math.Round as called here rounds midpoints to the
                    ' even digit.
                    total = Math.Round((total + precio_curso), 2)
                    dr = dt.NewRow()
                    dr(0) = id_curso
                    dr(1) = desc_Curso
                    dr(2) = fecha_desde
                    dr(3) = fecha_hasta
                    dr(4) = precio_curso
                    ' Course rows are added before the user header, so in the grid a user's
                    ' courses appear above the line that names the user.
                    dt.Rows.Add(dr)

                End While
                data31.Close()
                ' The header, total, separator and blank rows are added only when the sum is above
                ' zero. A user whose matching courses all cost 0 keeps those course rows but gets
                ' no header or total, and a user with no matches adds nothing.
                If total > 0 Then
                    dr = dt.NewRow()
                    dr(0) = id_usuario2
                    dr(1) = nombre_alumno
                    dr(2) = "Nº Cuenta: " & cuenta
                    dr(3) = ""
                    dr(4) = ""
                    dt.Rows.Add(dr)

                    dr = dt.NewRow()
                    dr(0) = "--"
                    dr(1) = "Total Usuario"
                    dr(2) = ""
                    dr(3) = ""
                    dr(4) = total
                    dt.Rows.Add(dr)

                    Dim cont As Integer = 0
                    Dim total_en_rojo As Double = 0

                    dr = dt.NewRow()
                    dr(0) = "--"
                    dr(1) = "-------------"
                    dr(2) = "----"
                    dr(3) = "----"
                    dr(4) = "----"
                    dt.Rows.Add(dr)


                    dr = dt.NewRow()
                    dr(0) = ""
                    dr(1) = ""
                    dr(2) = ""
                    dr(3) = ""
                    dr(4) = ""
                    dt.Rows.Add(dr)


                End If
                ' Resets the loop locals declared without initializers, so a value from this user
                ' cannot carry into the next one.
                id_curso = ""
                contador = 0
                precio_curso = 0
                desc_Curso = ""
                data31 = Nothing

                ' Closing dbCon3 here lets the next pass reopen it for the next user's query.
                dbCon3.Close()

            End While
            ' After the last user, the user reader and dbCon2 are released before the grid is
            ' bound.
            data21.Close()
            data21 = Nothing
            dbCon2.Close()

            Dim aStyle As New DataGridTableStyle
            aStyle.MappingName = dt.ToString

            ' The grid is bound to the finished table before IMPRIMIR is called on the listing
            ' form.
            .DataGrid1.DataSource = dt
            Listado_de_Cursos_Abonos.IMPRIMIR()
        End With
    End Sub

End Class
