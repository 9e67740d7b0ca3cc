' Fills the course grid on the Listado_de_Cursos_Abonos form with rows from the cursos table,
' filtered by course, user, pagado, renovar, domiciliacion and a date window. The single method
' first picks one fixed SQL text from a long chain of branches keyed on which filters are active.
' It then binds every possible parameter, runs the query through a data adapter and shows the
' first result table. It shares the class-level connection dbCon, closing and reopening it around
' the query. It reads the date bounds and the CheckBox1 mode from the listing form's controls, so
' those must be set before the call, and it reports exceptions raised while filling the result
' instead of throwing them.
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sentinel rules shared by every branch: curso or usuario equal to "0" drops that filter,
    ''' pagado or renovar equal to "T" drops that filter, and domici "T" drops the domiciliacion
    ''' filter while "1" or "0" keeps only rows whose domiciliacion column holds that literal. Any
    ''' other curso, usuario, pagado or renovar value becomes an equality test on its column.
    ''' Example: ("0", "0", "T", "T", "T") lists every course in the date window, while ("7", "0",
    ''' "T", "T", "1") lists rows with id_Curso 7 and domiciliacion '1'.
    ''' </summary>
    Public Sub showgrid_list_cursos(curso As String, usuario As String, pagado As String, renovar As String, domici As String)
        ' Open throws when it is called on a connection that is already open, so any state left
        ' behind by an earlier use of the shared dbCon is closed first. dbCon must already be
        ' constructed, because this check guards only the Close and the Open below runs
        ' unconditionally.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        ' The connection stays open only for the length of this method, and it is closed again
        ' after the fill whether or not the fill succeeded.
        dbCon.Open()
        Dim contador As Integer = 1
        ' Every dotted control reference below belongs to Listado_de_Cursos_Abonos, the form that
        ' owns the grid, the two date fields and CheckBox1.
        With Listado_de_Cursos_Abonos
            ' Detaching the old source first means that if the query fails, the grid ends empty
            ' instead of still showing the previous listing as though it were current.
            .DataGrid4.DataSource = Nothing
            Dim dbComand As MySql.Data.MySqlClient.MySqlCommand
            ' A new command is built on each call, so parameters and text from an earlier listing
            ' never carry into this one.
            dbComand = New MySql.Data.MySqlClient.MySqlCommand
            dbComand.Connection = dbCon

            ' CheckBox1 selects the date rule. Unchecked, a row qualifies when Fecha_desde or
            ' FECHA_HASTA lies between @fecha1 and @fecha2, both ends inclusive. Checked, only
            ' FECHA_HASTA is tested. Under the unchecked rule, a course that starts before @fecha1
            ' and ends after @fecha2 has neither end inside the window, so it is not listed even
            ' though it spans the whole window.
            If Not Listado_de_Cursos_Abonos.CheckBox1.Checked Then
                If curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    ' The branches in this block cover all sixteen on/off combinations of the
                    ' curso, usuario, pagado and renovar filters for domici "T". Each WHERE clause
                    ' is the date test plus one ANDed equality per active filter, and the first
                    ' branch whose condition holds sets the text. This first branch is the
                    ' all-wildcard case, so only the date window restricts the rows.
                    dbComand.CommandText = "SELECT * FROM cursos where ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    ' Example: curso "12" with usuario "0", pagado "T", renovar "T" and domici "T"
                    ' leaves curso as the only active filter, so this branch is taken and only
                    ' id_Curso = @curso is added to the date test.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    ' The course filter plus renovar: the renovar argument, bound as @renovar,
                    ' must equal the renovar column exactly as passed in.
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    ' Three filters are active here (course, renovar and pagado), while usuario
                    ' stays at its "0" wildcard, so rows from any user are eligible.
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    ' From this branch onward, the course filter is combined with a user filter,
                    ' so id_usuario must also equal the bound @usuario.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    ' All four value filters are active, so course, user, pagado and renovar must
                    ' all match inside the date window. This is the narrowest query in the domici
                    ' "T" group.
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    ' The remaining branches of this group keep curso at "0", so id_Curso is
                    ' absent from the WHERE clause and rows from every course are eligible,
                    ' narrowed only by the user, pagado and renovar tests that are active.
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    ' Example: curso "0", usuario "4", pagado "N", renovar "T" and domici "T" fall
                    ' through every earlier condition and land here, filtering on pagado and
                    ' id_usuario only.
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    ' This is the last branch of the domici "T" group: only the user filter is
                    ' active, so a user's courses from every course id are listed within the
                    ' window.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) "
                    'por dom
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    ' The domici "1" group repeats the same sixteen filter combinations in the
                    ' same order, each with the literal domiciliacion = '1' appended. That value
                    ' is written into the SQL text rather than bound, so the domici argument only
                    ' chooses the branch and is never sent to the server itself.
                    dbComand.CommandText = "SELECT * FROM cursos where ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '1') "
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    ' The domici "1" counterpart of the four-filter case: five conditions plus the
                    ' date window must all hold, so it returns the smallest possible set for the
                    ' given arguments.
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '1')"
                    'por no dom
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    ' The domici "0" group is the same matrix again, with the literal
                    ' domiciliacion = '0' appended. Rows whose domiciliacion holds any third value
                    ' can appear only when domici is "T".
                    dbComand.CommandText = "SELECT * FROM cursos where ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2)) and (domiciliacion = '0') "
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    ' This is the four-filter query restricted to domiciliacion '0', the narrowest
                    ' case of this group.
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    ' This is the last possible assignment in the unchecked mode. If domici is
                    ' none of "T", "1" or "0", no branch in this chain matches and CommandText
                    ' keeps whatever the new command started with.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and ((Fecha_desde between @fecha1 and @fecha2)  or (FECHA_HASTA between @fecha1 and @fecha2))  and (domiciliacion = '0')"
                End If
            Else
                If curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    ' Checked mode uses the same filter matrix with a shorter date test:
                    ' FECHA_HASTA alone must fall in the window, so a course is listed when it
                    ' ends inside the range, whatever its start. Fecha_desde is never consulted in
                    ' this mode.
                    dbComand.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2)"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    ' Example: curso "12" with the other filters at their wildcards and domici "T"
                    ' lists the course-12 rows whose FECHA_HASTA lies between the two bounds
                    ' inclusive.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    ' This is the checked-mode four-filter query, the narrowest query for domici
                    ' "T".
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2) "
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "T" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2) "
                    'por dom
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    ' The domici "1" cases in checked mode follow the same order and literal '1'
                    ' suffix as in the unchecked block, with only the FECHA_HASTA test.
                    dbComand.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2) and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "1" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "1" Then
                    ' This is the last branch of this chain; for domici "0" none of its conditions
                    ' hold, so the text is left for the next If statement.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '1')"
                End If
                'por no dom
                If curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    ' In checked mode the domici "0" cases form a separate If statement rather
                    ' than continuing the chain above. For domici "T" or "1", none of these
                    ' conditions hold and the text set above is kept. For domici "0", the chain
                    ' above set nothing and this block supplies the text, so the net result
                    ' matches the single chain used in unchecked mode.
                    dbComand.CommandText = "SELECT * FROM cursos where (FECHA_HASTA between @fecha1 and @fecha2) and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where  (renovar = @renovar) and (pagado = @pagado)  and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where   (pagado = @pagado)  and (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf Not curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    ' This is the four-filter query with domiciliacion '0', tested on FECHA_HASTA
                    ' only.
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and  (id_Curso = @curso)and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And pagado = "T" And Not renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (renovar = @renovar) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And usuario = "0" And Not pagado = "T" And renovar = "T" And domici = "0" Then
                    dbComand.CommandText = "SELECT * FROM cursos where (pagado = @pagado) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                ElseIf curso = "0" And Not usuario = "0" And pagado = "T" And renovar = "T" And domici = "0" Then
                    ' Only the user filter is active here, plus domiciliacion '0' and the end-date
                    ' window.
                    dbComand.CommandText = "SELECT * FROM cursos where (id_usuario = @usuario) and (FECHA_HASTA between @fecha1 and @fecha2)  and (domiciliacion = '0')"
                End If
            End If
            ' All six parameters are added on every call, whichever branch was taken, so each SQL
            ' text can reference any subset of them without its own binding code. Values are bound
            ' as the strings received, including the "0" and "T" markers when the chosen text does
            ' not use them.
            dbComand.Parameters.AddWithValue("@curso", curso)
            dbComand.Parameters.AddWithValue("@usuario", usuario)
            dbComand.Parameters.AddWithValue("@pagado", pagado)
            dbComand.Parameters.AddWithValue("@renovar", renovar)
            ' The window bounds are the listing form's text fields as typed, not parsed into dates
            ' here, so the server compares Fecha_desde and FECHA_HASTA against these strings. If
            ' fecha1 is later than fecha2, BETWEEN matches nothing and the grid is empty.
            dbComand.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
            dbComand.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
            dbComand.CommandType = CommandType.Text
            dbComand.Connection = dbCon
            ' The adapter runs the chosen SELECT when Fill is called, using the command's
            ' connection. Because that connection is already open, Fill leaves it open, so the
            ' explicit Close further down is still needed.
            Dim dbAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(dbComand)
            Dim ds As New DataSet
            Try
                ' Each branch issues a single SELECT, so Tables(0) holds every returned row. If
                ' Fill throws, the Catch takes over and the grid keeps the Nothing source set at
                ' the start.
                dbAdapter.Fill(ds)
                ' Binding the table's DefaultView rather than the DataSet hands the grid that one
                ' table directly, with no member name needed.
                .DataGrid4.DataSource = ds.Tables(0).DefaultView
            Catch ex As Exception
                ' The full exception text is shown to the user and then recorded through
                ' insertar_notificacion. Execution then continues to the Close and the method
                ' returns normally, so callers cannot tell from the return that the listing
                ' failed.
                MsgBox(ex.ToString())
                insertar_notificacion("Error al showgrid list cursos " & ex.ToString, "0")
            End Try
            ' This Close runs after both a successful fill and a caught error, returning dbCon to
            ' the closed state. An exception thrown before the Try, such as one from Open,
            ' propagates to the caller and skips this line.
            dbCon.Close()
        End With
    End Sub
End Class
