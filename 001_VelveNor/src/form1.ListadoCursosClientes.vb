' Builds and runs a filtered SELECT over the cursos table for a listing grid. The query text comes
' from a long If/ElseIf chain over five filter arguments and a check box on the
' Listado_de_Cursos_Abonos form. The date range is read from two text boxes on the listusu form,
' and the rows are bound to that form's DataGrid4, so the listing form must have its dates filled
' before the call. The curso, usuario, pagado and renovar values travel as MySQL command
' parameters. The domiciliation choice only picks between fixed SQL literals. The shared
' connection dbCon is closed, reopened and closed again inside the call.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits Form

    ''' <summary>
    ''' Sentinel values turn each filter off: curso "0" and usuario "0" mean any course or user, and
    ''' pagado, renovar and domici "T" mean any value. Any other curso, usuario, pagado or renovar
    ''' text is matched for equality against id_Curso, id_usuario, pagado and renovar. domici
    ''' selects a query only when it is "T", "1" or "0". Example: ("0", "12", "T", "T", "1") lists
    ''' rows in the date range with id_usuario 12 and domiciliacion '1', with no course, paid or
    ''' renewal test.
    ''' </summary>
    Sub showgrid_list_cursos_cli(ByVal curso As String, ByVal usuario As String, ByVal pagado As String, ByVal renovar As String, ByVal domici As String)
        ' Closing before opening lets the call start from a known state. Open on a connection that
        ' is already open throws, while Close on a closed one does nothing.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If

        ' The connection stays open for the rest of the method. The adapter below finds it open
        ' and leaves it open, which is why the explicit Close at the end is needed.
        dbCon.Open()

        ' listusu used as a value is the form's default instance. The dates are therefore read
        ' from, and the grid bound on, the same listing window the user sees, not a new copy of
        ' it.
        Dim lista As listusu = listusu

        ' Clearing the binding first means that if the query fails below, the grid shows nothing
        ' rather than the previous listing's rows.
        lista.DataGrid4.DataSource = Nothing


        ' One command object serves every branch and only its CommandText differs. The parameter
        ' set below must therefore hold every name that any branch's text uses.
        Dim commando2 As New MySqlCommand

        commando2.Connection = dbCon
        ' The dates are passed as the raw text box strings, not as parsed dates, so their format
        ' must be one the server can compare with Fecha_desde and FECHA_HASTA. BETWEEN includes
        ' both ends, so a row dated exactly at fecha1 or fecha2 is listed.
        commando2.Parameters.AddWithValue("@fecha1", lista.fechalistados1.Text)
        commando2.Parameters.AddWithValue("@fecha2", lista.fechalistados2.Text)
        ' All four filter values are bound up front whatever the branch. Each branch's text then
        ' names only the subset it needs, so adding or dropping a condition means editing only the
        ' string.
        commando2.Parameters.AddWithValue("@curso", curso)
        commando2.Parameters.AddWithValue("@usuario", usuario)
        commando2.Parameters.AddWithValue("@pagado", pagado)
        ' domici gets no parameter. It is compared in VB only, and the domiciliacion test inside
        ' the SQL uses the literals '1' and '0', so no caller text reaches the statement through
        ' it.
        commando2.Parameters.AddWithValue("@renovar", renovar)

        ' The check box picks the date rule. Unchecked, a row matches when either its Fecha_desde
        ' or its FECHA_HASTA falls in the range; checked, only FECHA_HASTA is tested. Example: a
        ' row whose Fecha_desde lies inside the range but whose FECHA_HASTA lies after fecha2 is
        ' listed when unchecked, through the Fecha_desde half, but not when checked.
        If Listado_de_Cursos_Abonos.CheckBox1.Checked = False Then

            ' This unchecked half holds one branch for each of the 16 on/off mixes of curso,
            ' usuario, pagado and renovar, repeated for domici "T", "1" and "0": 48 branches in
            ' all. Their conditions exclude each other, so for those domici values exactly one
            ' query is chosen. The branches are not in a regular order, so find a branch by its
            ' full condition rather than by position.
            If curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                ' With every sentinel set, the only test is the date test, so every row with
                ' either date in the range is listed.
                commando2.CommandText = "SELECT * FROM cursos where ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))"
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                ' The whole date test sits in its own outer parentheses. SQL's AND binds tighter
                ' than OR, so without them the course test would apply only to the Fecha_desde
                ' half, and rows of other courses would come back through the FECHA_HASTA half.
                commando2.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                ' renovar is compared for equality with whatever text the caller passed, so that
                ' text must match the stored column value as written.
                commando2.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso <> "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "

            ElseIf curso <> "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "T" Then


                ' When both a course and a user are given, both id tests are ANDed, so a row must
                ' belong to that user and that course at once. The order of the ANDed tests does
                ' not change the result.
                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                ' With no course and no user, the pagado and renovar tests alone narrow the range.
                ' For example, pagado "1" with renovar "0" keeps only rows in the range whose
                ' pagado equals 1 and whose renovar equals 0.
                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then

                ' From here the 16 mixes repeat with domiciliacion = '1' appended after the date
                ' test. Every other test is ANDed and the date test is parenthesized, so the
                ' appended condition narrows the whole result.
                commando2.CommandText = "SELECT * FROM cursos where ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "1" Then


                commando2.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "

            ElseIf curso <> "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"

            ElseIf curso <> "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "1" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then

                ' This run of 16 mirrors the domici "1" run with the literal '0'. Each filter mix
                ' therefore has three texts in this half that differ only in that tail. Any change
                ' to a mix's conditions must be repeated in all three to keep the domici choices
                ' consistent.
                commando2.CommandText = "SELECT * FROM cursos where ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "0" Then


                commando2.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "

            ElseIf curso <> "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"

            ElseIf curso <> "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "0" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"

            End If


        Else

            ' Checked mode uses the same sentinel scheme, but each query tests only FECHA_HASTA
            ' against the range, so rows are chosen by where they end. This half has 13 branches
            ' for each domici value, 39 in all. Their conditions again exclude each other, so at
            ' most one matches.
            If curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                ' The date test here is a single condition, so it needs no outer parentheses:
                ' every ANDed filter applies to it directly.
                commando2.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2)"

            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "

            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                ' This is the most specific checked-mode query for domici "T": all four equality
                ' tests plus the end-date range, with no domiciliation test.
                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "T" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then

                ' This is the checked-mode run for domici "1": the same 13 filter mixes as the run
                ' above, each with domiciliacion = '1' appended.
                commando2.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2) and (domiciliacion = '1')"

            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "1" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"


            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "1" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"

            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then

                ' This is the checked-mode run for domici "0", matching the "1" run one for one
                ' with the literal '0'. An edit to a checked-mode mix belongs in all three of its
                ' runs.
                commando2.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2) and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "0" Then


                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"


            ElseIf curso <> "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario = "0" And pagado <> "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso = "0" And usuario <> "0" And pagado = "T" And renovar = "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
            ElseIf curso <> "0" And usuario <> "0" And pagado = "T" And renovar <> "T" And domici = "0" Then

                commando2.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"

            End If

        End If


        ' ds2 starts empty. Fill adds one table holding the SELECT's rows, which is why Tables(0)
        ' is read after it.
        Dim ds2 As DataSet

        ' Text is the CommandType for plain SQL with named @ parameters, which every branch's
        ' string is.
        commando2.CommandType = CommandType.Text

        commando2.Connection = dbCon
        ' Only the select command is given to the adapter, so here it serves just to read rows
        ' into the DataSet.
        Dim da2 As New MySqlDataAdapter(commando2)
        ds2 = New DataSet
        Try
            ' Fill runs the chosen statement on the already open dbCon. Any failure while running
            ' it surfaces here as an exception and goes to the Catch.
            da2.Fill(ds2)
            ' Binding the DefaultView rather than the table lets the grid sort and filter without
            ' changing the DataSet. The grid shows the columns that SELECT * returns, so a column
            ' change in cursos changes the grid's columns too.
            lista.DataGrid4.DataSource = ds2.Tables(0).DefaultView
        Catch ex As Exception
            ' The full exception text, stack trace included, is shown before logging. The call
            ' waits here until the message box is closed.
            MsgBox(ex.ToString)
            ' The same text is stored through insertar_notificacion with a fixed prefix naming
            ' this listing and the second argument "0". The grid stays empty because its
            ' DataSource was cleared at the start.
            insertar_notificacion("Error al showgrid list cursos " & ex.ToString, "0")
        End Try
        ' This runs on both the success path and the handled-error path, so the shared connection
        ' is not left open after the listing.
        dbCon.Close()
        ' This only drops the local reference. The listusu form and its bound grid stay alive and
        ' keep showing the rows.
        lista = Nothing
    End Sub

End Class
