' Saves a newly named calendar. It first writes one row to LISTADO_calendarioS holding the year,
' code and name. When the year string is one of "2011" to "2016", it then writes twelve rows to
' calendario, one per month from ENERO to DICIEMBRE. Each month row is a grid of six weeks by
' seven weekdays: the day numbers and H codes are written into the statement text, while the code
' and name are bound as parameters. All work runs on the shared form1.dbCon, which is reopened
' before each phase and closed at the end on both the success and the failure path, and
' guardar_nuevo and Guardar_como_Nuevo_Calendario.Hide run only after every insert has returned.
Partial Public Class Calendario_Laboral_2
    Inherits System.Windows.Forms.Form

    Public Sub guardar_nuevo_calendario_en_listados(ByVal nombre As String, ByVal codigo As String, ByVal año As String)


        ' Schema used by the list insert and the month inserts. It is spliced into the statement text,
        ' so it has to be a bare schema name.
        Dim n_bd As String

        '*abrimos conexion

        If (form1.dbCon Is Nothing) = False Then
            ' MySqlConnection.Open throws if the connection is already open, so closing first lets
            ' the Open below succeed whatever state an earlier caller left the shared connection
            ' in. Close on an already closed connection does nothing, so this step has no effect
            ' when the connection was not open.
            form1.dbCon.Close()

        End If
        ' This Open is outside the Try, so a connection failure here is not handled by this
        ' method's Catch. It leaves the method before any row is written, and the error box is not
        ' shown for it.
        form1.dbCon.Open()




        'COMPROBAMOS SI HAY UNA RUTA CARGADA EN CONFIGURACION
        If My.Settings.n_bd <> "" Then
            ' A non-empty setting is used verbatim as the prefix for both tables. For example, a
            ' setting holding PRUEBA makes the list insert target PRUEBA.LISTADO_calendarioS and
            ' every month insert target PRUEBA.calendario.
            n_bd = My.Settings.n_bd
        Else
            ' An empty setting falls back to BS_PRO2.
            n_bd = "BS_PRO2"
        End If
        ' The list row goes to the n_bd schema, as the month rows do. It is written before any
        ' month row.
        Dim QUERY_grabar_modo = "INSERT INTO " & n_bd & ".LISTADO_calendarioS(ANO,CODIGO_CALENDARIO,NOMBRE_CALENDARIO) values( @ano,@codigo,@nombre)"
        ' The list command is built and run before the Select Case and does not depend on it, so
        ' even a year that no Case matches produces this row.
        Dim komando_grabar_modo As New MySql.Data.MySqlClient.MySqlCommand

        ' The statement text contains no year, code or name of its own; all three values arrive
        ' through the parameters added below. Apart from the schema prefix, the text is therefore
        ' identical on every call.
        komando_grabar_modo.CommandText = QUERY_grabar_modo
        ' Text is already the default CommandType of a MySqlCommand. Setting it only makes
        ' explicit that the string is SQL and not a procedure name; the same pair of lines recurs
        ' in every month block.
        komando_grabar_modo.CommandType = System.Data.CommandType.Text

        ' The list row and all month rows use the same form1.dbCon object, although it is closed
        ' and opened again between the list insert and the first month insert.
        komando_grabar_modo.Connection = form1.dbCon
        ' año is passed as a string parameter, so ANO in the list row receives exactly the
        ' caller's text, for example "2014". No numeric check happens here, and the same text
        ' later decides which month block runs.
        komando_grabar_modo.Parameters.AddWithValue("@ano", año)
        ' @codigo ties the list row to the month rows, because each month insert binds the same
        ' codigo into CODIGO_CALENDARIO. A calendar saved for 2013 with code C7 therefore yields
        ' thirteen rows that share the year 2013 and the code C7.
        komando_grabar_modo.Parameters.AddWithValue("@codigo", codigo)
        ' Because the name is bound as a parameter, quotes or other SQL characters in it are sent
        ' as data. The statement text around it never changes with the name.
        komando_grabar_modo.Parameters.AddWithValue("@nombre", nombre)

        ' Everything from the list insert onward is inside this Try. Any exception from the list
        ' row, the reopen, a month insert or guardar_nuevo stops the work at that point and goes
        ' to the Catch.
        Try
            ' Runs the list insert and discards its affected-row count. If it throws, no month row
            ' is attempted, because control goes to the Catch before the Select Case is reached.
            komando_grabar_modo.ExecuteNonQuery()
            ' Closes right after the list row. The block below repeats the close-if-present step,
            ' which does nothing on a connection that is already closed, and then reopens. As a
            ' result, the month inserts run on a connection opened after the list row was written.
            form1.dbCon.Close()

            If (form1.dbCon Is Nothing) = False Then
                form1.dbCon.Close()

            End If
            ' Unlike the first Open, this one is inside the Try. A failure to reopen is reported
            ' through the error box and leaves the list row in place with no month rows.
            form1.dbCon.Open()

            ' The year is compared as a whole string against six literals. "2011" through "2016"
            ' each run twelve inserts. Any other text, such as "2017" or " 2012" with a leading
            ' space, matches no Case, so nothing is written here and execution continues with the
            ' closing steps exactly as on success.
            Select Case año

                ' For 2011 rows, ANO comes from año, which equals "2011" inside this Case, and the
                ' table is in n_bd. Monday to Friday carry H2, Saturday H1 and Sunday H0.
                Case "2011"

                    ' Builds the ENERO 2011 row. After ANO, MES, the code and the name come 42
                    ' value pairs, one per column pair from L___1/LN___1 to D___6/DN___6. Pair p
                    ' fills week (p-1)\7+1 and weekday (p-1) mod 7, with L as 0 and D as 6. Five '
                    ' ','H ' placeholders fill L___1 to V___1, so pair 6, '1','H1', lands in
                    ' S___1. Days 1–31 occupy pairs 6–36, which puts '31' in L___6, and six
                    ' placeholders follow: 5+31+6=42. A different pair count makes MySQL reject
                    ' the statement for a column/value mismatch.
                    Dim query_de_2011 = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','ENERO',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H1'," _
                    & "'2','H0'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H1'," _
                    & "'9','H0'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H1'," _
                    & "'16','H0'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H1'," _
                    & "'23','H0'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H1'," _
                    & "'30','H0'," _
                    & "'31','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"


                    ' A new command per month keeps each statement's parameter collection
                    ' separate. Reusing one command would carry over the parameters already added
                    ' to it.
                    Dim komando_de_2011 As New MySql.Data.MySqlClient.MySqlCommand

                    ' The CommandText already contains the full INSERT with the 2011 year spliced
                    ' in. The only placeholders left for the connector to fill are @codigo and
                    ' @nombre.
                    komando_de_2011.CommandText = query_de_2011
                    komando_de_2011.CommandType = System.Data.CommandType.Text

                    ' A MySqlCommand must have its Connection set before ExecuteNonQuery, or
                    ' execution throws. Every month block sets it to the shared form1.dbCon.
                    komando_de_2011.Connection = form1.dbCon
                    ' The placeholders are matched by name. The names added here must match
                    ' @codigo and @nombre in the statement text exactly, and renaming one side
                    ' without the other breaks the binding.
                    komando_de_2011.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011.Parameters.AddWithValue("@nombre", nombre)
                    ' ENERO runs first. If it throws, no later 2011 month is attempted and the
                    ' list row already written stays in place.
                    komando_de_2011.ExecuteNonQuery()


                    ' FEBRERO 2011 starts on the weekday after ENERO's last day. ENERO ended in
                    ' L___6, so one placeholder fills L___1 and '1','H2' takes M___1. Twenty-eight
                    ' days follow in pairs 2 to 29, so '28' falls in L___5, and thirteen
                    ' placeholders fill the rest of week 5 and all of week 6: 1+28+13=42. The
                    ' S-column days are 5, 12, 19 and 26. A twenty-ninth day would need one more
                    ' pair and one fewer placeholder.
                    Dim query_de_2011_F = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','FEBRERO',@codigo,@nombre,' ','H '," _
                    & "'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H1'," _
                    & "'6','H0'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H1'," _
                    & "'13','H0'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H1'," _
                    & "'20','H0'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H1'," _
                    & "'27','H0'," _
                    & "'28','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"


                    ' Each block declares its own variable name because all twelve Dims share the
                    ' scope of the Case block, where two Dims with the same name would not
                    ' compile.
                    Dim komando_de_2011_F As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_F.CommandText = query_de_2011_F
                    komando_de_2011_F.CommandType = System.Data.CommandType.Text

                    komando_de_2011_F.Connection = form1.dbCon
                    komando_de_2011_F.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_F.Parameters.AddWithValue("@nombre", nombre)
                    ' If this insert throws, the list row and ENERO's row are already in the
                    ' tables, and nothing here removes them; the Catch only closes the connection
                    ' and shows the box.
                    komando_de_2011_F.ExecuteNonQuery()


                    ' MARZO 2011 also begins on M___1, because FEBRERO's twenty-eight days, a
                    ' multiple of seven, ended on L___5. Days 1–31 take pairs 2–32. Pair 32 has
                    ' index 31, which is week 5, weekday 3, so '31','H2' lands in J___5, and ten
                    ' placeholders follow: 1+31+10=42. The D-column days are 6, 13, 20 and 27.
                    Dim query_de_2011_M = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','MARZO',@codigo,@nombre,' ','H '," _
                    & "'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H1'," _
                    & "'6','H0'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H1'," _
                    & "'13','H0'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H1'," _
                    & "'20','H0'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H1'," _
                    & "'27','H0'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H2'," _
                    & "'31','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"


                    Dim komando_de_2011_M As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_M.CommandText = query_de_2011_M
                    komando_de_2011_M.CommandType = System.Data.CommandType.Text

                    komando_de_2011_M.Connection = form1.dbCon
                    komando_de_2011_M.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_M.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the third 2011 month. A failure here leaves the list row plus ENERO
                    ' and FEBRERO, and the nine remaining months are never attempted.
                    komando_de_2011_M.ExecuteNonQuery()


                    ' ABRIL 2011 needs four leading placeholders because MARZO's '31' sat in
                    ' J___5. '1','H2' takes V___1, '2','H1' takes S___1 and '3','H0' takes D___1.
                    ' With thirty days, '30' is pair 34, which is week 5, weekday 5, so S___5
                    ' holds it with H1, and eight placeholders finish the grid: 4+30+8=42. The
                    ' leading count always equals the weekday index of day 1, with L counted as 0.
                    Dim query_de_2011_A = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','ABRIL',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H2'," _
                    & "'2','H1'," _
                    & "'3','H0'," _
                    & "'4','H2'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H1'," _
                    & "'10','H0'," _
                    & "'11','H2'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H1'," _
                    & "'17','H0'," _
                    & "'18','H2'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H1'," _
                    & "'24','H0'," _
                    & "'25','H2'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H1'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"


                    Dim komando_de_2011_A As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_A.CommandText = query_de_2011_A
                    komando_de_2011_A.CommandType = System.Data.CommandType.Text

                    komando_de_2011_A.Connection = form1.dbCon
                    komando_de_2011_A.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_A.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_A.ExecuteNonQuery()

                    ' MAYO 2011 is the first 2011 month to reach week 6. ABRIL ended on S___5, so
                    ' six placeholders fill L___1 to S___1 and '1','H0' sits alone in week 1 as
                    ' D___1. Days 1–31 are pairs 7–37. Pair 37 is week 6, weekday 1, so '31','H2'
                    ' lands in M___6 and '30' in L___6. Five placeholders end the row: 6+31+5=42.
                    Dim query_de_2011_MY = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','MAYO',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H0'," _
                    & "'2','H2'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H1'," _
                    & "'8','H0'," _
                    & "'9','H2'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H1'," _
                    & "'15','H0'," _
                    & "'16','H2'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H1'," _
                    & "'22','H0'," _
                    & "'23','H2'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H1'," _
                    & "'29','H0'," _
                    & "'30','H2'," _
                    & "'31','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"


                    Dim komando_de_2011_MY As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_MY.CommandText = query_de_2011_MY
                    komando_de_2011_MY.CommandType = System.Data.CommandType.Text

                    komando_de_2011_MY.Connection = form1.dbCon
                    komando_de_2011_MY.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_MY.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_MY.ExecuteNonQuery()

                    ' JUNIO 2011 starts on X___1 after MAYO ended on M___6, so two placeholders
                    ' lead. Thirty days are pairs 3–32, which puts '30','H2' in J___5 and leaves
                    ' V___5 to D___5 and all of week 6 as ten trailing placeholders: 2+30+10=42.
                    ' Week 1 holds three real days, '1' to '3', and the S and D columns hold 4 and
                    ' 5.
                    Dim query_de_2011_J = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','JUNIO',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H2'," _
                    & "'4','H1'," _
                    & "'5','H0'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H2'," _
                    & "'11','H1'," _
                    & "'12','H0'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H2'," _
                    & "'18','H1'," _
                    & "'19','H0'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H2'," _
                    & "'25','H1'," _
                    & "'26','H0'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_J As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_J.CommandText = query_de_2011_J
                    komando_de_2011_J.CommandType = System.Data.CommandType.Text

                    komando_de_2011_J.Connection = form1.dbCon
                    komando_de_2011_J.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_J.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_J.ExecuteNonQuery()

                    ' JULIO 2011 resumes on V___1 after JUNIO's J___5, with four placeholders
                    ' first. Its thirty-one days fill pairs 5–35, and pair 35 is the last slot of
                    ' week 5, so '31','H0' is D___5 and all of week 6 is placeholders: 4+31+7=42.
                    ' Because JULIO ends exactly in a D column, AGOSTO needs no leading
                    ' placeholder.
                    Dim query_de_2011_JL = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','JULIO',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H2'," _
                    & "'2','H1'," _
                    & "'3','H0'," _
                    & "'4','H2'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H1'," _
                    & "'10','H0'," _
                    & "'11','H2'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H1'," _
                    & "'17','H0'," _
                    & "'18','H2'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H1'," _
                    & "'24','H0'," _
                    & "'25','H2'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H1'," _
                    & "'31','H0'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_JL As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_JL.CommandText = query_de_2011_JL
                    komando_de_2011_JL.CommandType = System.Data.CommandType.Text

                    komando_de_2011_JL.Connection = form1.dbCon
                    komando_de_2011_JL.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_JL.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the seventh 2011 insert. A throw here leaves six month rows and the
                    ' list row behind, and AGOSTO through DICIEMBRE are not written.
                    komando_de_2011_JL.ExecuteNonQuery()

                    ' AGOSTO 2011 has no placeholder before day 1: the values go straight from
                    ' @nombre to '1','H2' in L___1. Pairs 1–31 are the days, so '31' is pair 31 in
                    ' X___5, and eleven placeholders follow: 0+31+11=42. Removing or adding a pair
                    ' before day 1 would shift every day by one column and put the weekend codes
                    ' under the wrong weekday letters.
                    Dim query_de_2011_AG = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','AGOSTO',@codigo,@nombre,'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H2'," _
                    & "'6','H1'," _
                    & "'7','H0'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H2'," _
                    & "'13','H1'," _
                    & "'14','H0'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H2'," _
                    & "'20','H1'," _
                    & "'21','H0'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H2'," _
                    & "'27','H1'," _
                    & "'28','H0'," _
                    & "'29','H2'," _
                    & "'30','H2'," _
                    & "'31','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_AG As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_AG.CommandText = query_de_2011_AG
                    komando_de_2011_AG.CommandType = System.Data.CommandType.Text

                    komando_de_2011_AG.Connection = form1.dbCon
                    komando_de_2011_AG.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_AG.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_AG.ExecuteNonQuery()

                    ' SEPTIEMBRE 2011 starts on J___1, the column after AGOSTO's X___5, behind
                    ' three placeholders. Thirty days make pairs 4–33. Pair 33 is week 5, weekday
                    ' 4, so '30','H2' sits in V___5, and nine placeholders remain: 3+30+9=42. The
                    ' first weekend is '3','H1' in S___1 and '4','H0' in D___1, and the S-column
                    ' days run 3, 10, 17, 24.
                    Dim query_de_2011_SP = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','SEPTIEMBRE',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H1'," _
                    & "'4','H0'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H1'," _
                    & "'11','H0'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H1'," _
                    & "'18','H0'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H1'," _
                    & "'25','H0'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_SP As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_SP.CommandText = query_de_2011_SP
                    komando_de_2011_SP.CommandType = System.Data.CommandType.Text

                    komando_de_2011_SP.Connection = form1.dbCon
                    komando_de_2011_SP.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_SP.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_SP.ExecuteNonQuery()

                    ' OCTUBRE 2011 opens on S___1. SEPTIEMBRE ended on V___5, so five placeholders
                    ' fill L___1 to V___1 and week 1 holds only '1','H1' and '2','H0'. Days run to
                    ' pair 36, which is week 6, weekday 0, so '31','H2' is L___6, followed by six
                    ' placeholders: 5+31+6=42. This is the same layout as ENERO 2011.
                    Dim query_de_2011_OC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','OCTUBRE',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H1'," _
                    & "'2','H0'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H1'," _
                    & "'9','H0'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H1'," _
                    & "'16','H0'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H1'," _
                    & "'23','H0'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H1'," _
                    & "'30','H0'," _
                    & "'31','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_OC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_OC.CommandText = query_de_2011_OC
                    komando_de_2011_OC.CommandType = System.Data.CommandType.Text

                    komando_de_2011_OC.Connection = form1.dbCon
                    komando_de_2011_OC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_OC.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_OC.ExecuteNonQuery()

                    ' NOVIEMBRE 2011 begins in M___1 because OCTUBRE's last day used L___6. One
                    ' placeholder, thirty days in pairs 2–31 and eleven trailing placeholders make
                    ' up the 42 pairs. Pair 31 is week 5, weekday 2, so '30','H2' lands in X___5.
                    ' The D-column days are 6, 13, 20 and 27, each with H0.
                    Dim query_de_2011_NV = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','NOVIEMBRE',@codigo,@nombre,' ','H '," _
                    & "'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H2'," _
                    & "'4','H2'," _
                    & "'5','H1'," _
                    & "'6','H0'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H2'," _
                    & "'11','H2'," _
                    & "'12','H1'," _
                    & "'13','H0'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H2'," _
                    & "'18','H2'," _
                    & "'19','H1'," _
                    & "'20','H0'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H2'," _
                    & "'25','H2'," _
                    & "'26','H1'," _
                    & "'27','H0'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H2'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_NV As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_NV.CommandText = query_de_2011_NV
                    komando_de_2011_NV.CommandType = System.Data.CommandType.Text

                    komando_de_2011_NV.Connection = form1.dbCon
                    komando_de_2011_NV.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_NV.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2011_NV.ExecuteNonQuery()

                    ' DICIEMBRE 2011 is the last 2011 insert. It starts on J___1 after NOVIEMBRE's
                    ' X___5, behind three placeholders, and its thirty-one days reach pair 34,
                    ' which is week 5, weekday 5, so '31' is S___5 with H1. Eight placeholders
                    ' follow: 3+31+8=42. No 2011 weekday column carries H0; only the D columns do.
                    Dim query_de_2011_DC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                    & "values( '" & año & "','DICIEMBRE',@codigo,@nombre,' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "'1','H2'," _
                    & "'2','H2'," _
                    & "'3','H1'," _
                    & "'4','H0'," _
                    & "'5','H2'," _
                    & "'6','H2'," _
                    & "'7','H2'," _
                    & "'8','H2'," _
                    & "'9','H2'," _
                    & "'10','H1'," _
                    & "'11','H0'," _
                    & "'12','H2'," _
                    & "'13','H2'," _
                    & "'14','H2'," _
                    & "'15','H2'," _
                    & "'16','H2'," _
                    & "'17','H1'," _
                    & "'18','H0'," _
                    & "'19','H2'," _
                    & "'20','H2'," _
                    & "'21','H2'," _
                    & "'22','H2'," _
                    & "'23','H2'," _
                    & "'24','H1'," _
                    & "'25','H0'," _
                    & "'26','H2'," _
                    & "'27','H2'," _
                    & "'28','H2'," _
                    & "'29','H2'," _
                    & "'30','H2'," _
                    & "'31','H1'," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H '," _
                    & "' ','H ')"

                    Dim komando_de_2011_DC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2011_DC.CommandText = query_de_2011_DC
                    komando_de_2011_DC.CommandType = System.Data.CommandType.Text

                    komando_de_2011_DC.Connection = form1.dbCon
                    komando_de_2011_DC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2011_DC.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the last statement of the 2011 Case. Only when it returns does
                    ' control leave the Select and reach the closing steps, so a calendar saved
                    ' for 2011 ends with one list row and twelve month rows.
                    komando_de_2011_DC.ExecuteNonQuery()


                ' 2012 rows write ANO as the literal '2012'. From this year
                ' on, Monday to Friday carry H1, Saturday H2 and Sunday H0.
                Case "2012"

                    ' ENERO 2012 places '1','H0' in D___1 behind six placeholders, so its week 1
                    ' holds a single day. The weekday columns from '2' to '6' carry H1, and '7' in
                    ' S___2 carries H2. Thirty-one days are pairs 7–37, ending with '31','H1' in
                    ' M___6, followed by five placeholders: 6+31+5=42. The S-column days are 7,
                    ' 14, 21 and 28.
                    Dim query_de_2012 = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','ENERO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    ' The 2012 commands are built the same way as the 2011 ones. Only the
                    ' statement text differs; the parameter binding and the connection handling
                    ' are identical.
                    Dim komando_de_2012 As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012.CommandText = query_de_2012
                    komando_de_2012.CommandType = System.Data.CommandType.Text

                    komando_de_2012.Connection = form1.dbCon
                    komando_de_2012.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the first 2012 row. Every later month in this Case is attempted only
                    ' if this call returns normally.
                    komando_de_2012.ExecuteNonQuery()

                    ' FEBRERO 2012 has twenty-nine days. ENERO ended in M___6, so day 1 belongs in
                    ' X___1: two leading pairs fill L___1 and M___1, and then '1','H1' follows.
                    ' Pair 31 holds '29', which is week 5, weekday 2, so X___5, and eleven
                    ' placeholders close the row: 2+29+11=42. A twenty-eight-day February would
                    ' need a twelfth trailing placeholder to keep the count at 42.
                    Dim query_de_2012_F = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','FEBRERO',@codigo,@nombre,' ','H '," _
                        & "' ','H1'," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2012_F As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_F.CommandText = query_de_2012_F
                    komando_de_2012_F.CommandType = System.Data.CommandType.Text

                    komando_de_2012_F.Connection = form1.dbCon
                    komando_de_2012_F.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_F.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_F.ExecuteNonQuery()

                    ' MARZO 2012 starts on J___1 because FEBRERO's '29' used X___5, so three
                    ' placeholders come first. Thirty-one days in pairs 4–34 end with '31','H2' in
                    ' S___5, and eight placeholders follow: 3+31+8=42. The first weekend pairs are
                    ' '3' in S___1 and '4' in D___1. The S-column days are 3, 10, 17, 24 and 31,
                    ' five in all.
                    Dim query_de_2012_M = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','MARZO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2012_M As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_M.CommandText = query_de_2012_M
                    komando_de_2012_M.CommandType = System.Data.CommandType.Text

                    komando_de_2012_M.Connection = form1.dbCon
                    komando_de_2012_M.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_M.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_M.ExecuteNonQuery()


                    ' ABRIL 2012 has the same first week as ENERO 2012. MARZO finished on S___5,
                    ' so six placeholders lead and '1','H0' is D___1. Thirty days take pairs 7–36,
                    ' so '30','H1' is L___6, and six placeholders end the row: 6+30+6=42.
                    Dim query_de_2012_A = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','ABRIL',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_A As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_A.CommandText = query_de_2012_A
                    komando_de_2012_A.CommandType = System.Data.CommandType.Text

                    komando_de_2012_A.Connection = form1.dbCon
                    komando_de_2012_A.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_A.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the fourth 2012 insert. A failure here keeps three 2012 month rows
                    ' and the list row, and no later month is attempted.
                    komando_de_2012_A.ExecuteNonQuery()

                    ' MAYO 2012 opens on M___1 after ABRIL's L___6. One placeholder, days '1' to
                    ' '31' in pairs 2–32 and ten trailing placeholders fill the grid. Pair 32 is
                    ' week 5, weekday 3, so '31','H1' lands in J___5. The first S column, S___1,
                    ' holds '5','H2', and the D columns hold 6, 13, 20 and 27.
                    Dim query_de_2012_My = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','MAYO',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_My As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_My.CommandText = query_de_2012_My
                    komando_de_2012_My.CommandType = System.Data.CommandType.Text

                    komando_de_2012_My.Connection = form1.dbCon
                    komando_de_2012_My.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_My.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_My.ExecuteNonQuery()

                    ' JUNIO 2012 starts on V___1, the column after MAYO's J___5, with four
                    ' placeholders before it. Week 1 then holds '1','H1', '2','H2' and '3','H0'.
                    ' Thirty days fill pairs 5–34, putting '30','H2' in S___5, and eight
                    ' placeholders finish the row: 4+30+8=42.
                    Dim query_de_2012_J = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','JUNIO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_J As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_J.CommandText = query_de_2012_J
                    komando_de_2012_J.CommandType = System.Data.CommandType.Text

                    komando_de_2012_J.Connection = form1.dbCon
                    komando_de_2012_J.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_J.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_J.ExecuteNonQuery()

                    ' JULIO 2012 has the same first week as ENERO and ABRIL 2012. JUNIO ended on
                    ' S___5, so six placeholders lead and '1','H0' is D___1. With thirty-one days
                    ' the grid reaches M___6 for '31','H1', followed by five placeholders:
                    ' 6+31+5=42.
                    Dim query_de_2012_JL = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','JULIO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_JL As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_JL.CommandText = query_de_2012_JL
                    komando_de_2012_JL.CommandType = System.Data.CommandType.Text

                    komando_de_2012_JL.Connection = form1.dbCon
                    komando_de_2012_JL.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_JL.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_JL.ExecuteNonQuery()

                    ' AGOSTO 2012 begins in X___1 after JULIO's M___6, so two placeholders lead.
                    ' Its days occupy pairs 3–33; pair 33 is week 5, weekday 4, so '31','H1' falls
                    ' in V___5, and nine placeholders remain: 2+31+9=42. The S-column days are 4,
                    ' 11, 18 and 25.
                    Dim query_de_2012_AG = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','AGOSTO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_AG As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_AG.CommandText = query_de_2012_AG
                    komando_de_2012_AG.CommandType = System.Data.CommandType.Text

                    komando_de_2012_AG.Connection = form1.dbCon
                    komando_de_2012_AG.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_AG.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_AG.ExecuteNonQuery()

                    ' SEPTIEMBRE 2012 starts on S___1 after AGOSTO's V___5: five placeholders,
                    ' then '1','H2' and '2','H0'. Thirty days in pairs 6–35 end exactly on D___5
                    ' with '30','H0', so week 6 is all placeholders and there are seven trailing
                    ' ones: 5+30+7=42. Because this month ends in a D column, OCTUBRE can start at
                    ' L___1.
                    Dim query_de_2012_SP = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','SEPTIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_SP As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_SP.CommandText = query_de_2012_SP
                    komando_de_2012_SP.CommandType = System.Data.CommandType.Text

                    komando_de_2012_SP.Connection = form1.dbCon
                    komando_de_2012_SP.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_SP.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_SP.ExecuteNonQuery()

                    ' OCTUBRE 2012 has no leading placeholder: '1','H1' is the first value after
                    ' @nombre and fills L___1. Days 1–31 are pairs 1–31, so '31','H1' falls in
                    ' X___5, followed by eleven placeholders: 0+31+11=42. The D-column days are 7,
                    ' 14, 21 and 28.
                    Dim query_de_2012_OC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','OCTUBRE',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_OC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_OC.CommandText = query_de_2012_OC
                    komando_de_2012_OC.CommandType = System.Data.CommandType.Text

                    komando_de_2012_OC.Connection = form1.dbCon
                    komando_de_2012_OC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_OC.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_OC.ExecuteNonQuery()

                    ' NOVIEMBRE 2012 begins on J___1, the column after OCTUBRE's X___5, behind
                    ' three placeholders. Thirty days fill pairs 4–33, leaving '30','H1' in V___5
                    ' and nine placeholders: 3+30+9=42. Its first weekend is '3','H2' in S___1 and
                    ' '4','H0' in D___1.
                    Dim query_de_2012_NV = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','NOVIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_NV As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_NV.CommandText = query_de_2012_NV
                    komando_de_2012_NV.CommandType = System.Data.CommandType.Text

                    komando_de_2012_NV.Connection = form1.dbCon
                    komando_de_2012_NV.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_NV.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2012_NV.ExecuteNonQuery()

                    ' DICIEMBRE 2012 is the last 2012 insert. NOVIEMBRE ended on V___5, so five
                    ' placeholders lead and week 1 holds only '1','H2' and '2','H0'. Thirty-one
                    ' days reach pair 36, L___6, for '31','H1', followed by six placeholders:
                    ' 5+31+6=42. No 2012 weekday column carries H0; every H0 in this Case is in a
                    ' D column.
                    Dim query_de_2012_DC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2012','DICIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2012_DC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2012_DC.CommandText = query_de_2012_DC
                    komando_de_2012_DC.CommandType = System.Data.CommandType.Text

                    komando_de_2012_DC.Connection = form1.dbCon
                    komando_de_2012_DC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2012_DC.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the twelfth 2012 insert. When it returns, the Select ends and the
                    ' connection is closed before guardar_nuevo runs.
                    komando_de_2012_DC.ExecuteNonQuery()

                ' This Case writes ANO as the literal '2013' and uses the same weekday and weekend
                ' codes as 2012, with exceptions. H0 appears in weekday columns for 1 ENERO
                ' (M___1), 1 MAYO (X___1), 15 AGOSTO (J___3), 1 NOVIEMBRE (V___1), 6 DICIEMBRE
                ' (V___2) and 25 DICIEMBRE (X___5). In OCTUBRE, '12','H0' fills the S column
                ' S___2. Changing a day's code means editing only the second string of that day's
                ' pair, which leaves the 42-pair count and every column position unchanged.
                Case "2013"

                    ' ENERO 2013 needs one placeholder, because DICIEMBRE 2012's grid ended on
                    ' M___6. '1' is therefore M___1, and it carries H0 even though it sits in a
                    ' weekday column. Thirty-one days fill pairs 2–32, with '31','H1' in J___5,
                    ' and ten placeholders complete the row: 1+31+10=42. The S-column days are 5,
                    ' 12, 19 and 26.
                    Dim query_de_2013 = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','ENERO',@codigo,@nombre,' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    ' Like every month command, this one is created, bound to the shared
                    ' connection and executed inline, and the variable is not used again after its
                    ' ExecuteNonQuery.
                    Dim komando_de_2013 As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013.CommandText = query_de_2013
                    komando_de_2013.CommandType = System.Data.CommandType.Text

                    komando_de_2013.Connection = form1.dbCon
                    komando_de_2013.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013.ExecuteNonQuery()

                    ' FEBRERO 2013 starts on V___1, after ENERO's J___5, behind four placeholders.
                    ' Twenty-eight days fill pairs 5–32, so '28','H1' is again in J___5, and ten
                    ' placeholders follow: 4+28+10=42. Because twenty-eight days move the weekday
                    ' by zero, MARZO starts in the same column.
                    Dim query_de_2013_F = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','FEBRERO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_F As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_F.CommandText = query_de_2013_F
                    komando_de_2013_F.CommandType = System.Data.CommandType.Text

                    komando_de_2013_F.Connection = form1.dbCon
                    komando_de_2013_F.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_F.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_F.ExecuteNonQuery()

                    ' MARZO 2013 has the same four-placeholder start as FEBRERO, with '1','H1' in
                    ' V___1. Its three extra days push '31' to pair 35, the D___5 slot, so it
                    ' carries H0, and seven placeholders fill week 6: 4+31+7=42. The D-column days
                    ' are 3, 10, 17, 24 and 31.
                    Dim query_de_2013_M = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','MARZO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "'31','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2013_M As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_M.CommandText = query_de_2013_M
                    komando_de_2013_M.CommandType = System.Data.CommandType.Text

                    komando_de_2013_M.Connection = form1.dbCon
                    komando_de_2013_M.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_M.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_M.ExecuteNonQuery()

                    ' ABRIL 2013 begins at L___1 with no placeholder, because MARZO ended on
                    ' D___5. Thirty days are pairs 1–30. Pair 30 is week 5, weekday 1, so
                    ' '30','H1' is M___5, and twelve placeholders fill X___5 onward: 0+30+12=42.
                    ' Twelve is the largest trailing count in this Case.
                    Dim query_de_2013_A = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','ABRIL',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_A As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_A.CommandText = query_de_2013_A
                    komando_de_2013_A.CommandType = System.Data.CommandType.Text

                    komando_de_2013_A.Connection = form1.dbCon
                    komando_de_2013_A.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_A.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_A.ExecuteNonQuery()


                    ' MAYO 2013 starts in X___1 after ABRIL's M___5, with two placeholders. '1'
                    ' there carries H0 in a weekday column, and '2' and '3' carry H1 before
                    ' '4','H2' and '5','H0'. Thirty-one days end at pair 33, V___5, and nine
                    ' placeholders remain: 2+31+9=42.
                    Dim query_de_2013_My = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','MAYO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_My As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_My.CommandText = query_de_2013_My
                    komando_de_2013_My.CommandType = System.Data.CommandType.Text

                    komando_de_2013_My.Connection = form1.dbCon
                    komando_de_2013_My.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_My.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_My.ExecuteNonQuery()


                    ' JUNIO 2013 opens on S___1 because MAYO finished on V___5, so five
                    ' placeholders lead. Thirty days fill pairs 6–35, ending with '30','H0' in
                    ' D___5, which leaves week 6 empty: seven trailing placeholders, 5+30+7=42.
                    Dim query_de_2013_J = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','JUNIO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_J As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_J.CommandText = query_de_2013_J
                    komando_de_2013_J.CommandType = System.Data.CommandType.Text

                    komando_de_2013_J.Connection = form1.dbCon
                    komando_de_2013_J.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_J.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_J.ExecuteNonQuery()

                    ' JULIO 2013 starts directly with '1','H1' in L___1, since JUNIO ended in a D
                    ' column. Thirty-one days take pairs 1–31, putting '31','H1' in X___5, and
                    ' eleven placeholders follow: 0+31+11=42. The S-column days are 6, 13, 20 and
                    ' 27.
                    Dim query_de_2013_JL = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','JULIO',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_JL As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_JL.CommandText = query_de_2013_JL
                    komando_de_2013_JL.CommandType = System.Data.CommandType.Text

                    komando_de_2013_JL.Connection = form1.dbCon
                    komando_de_2013_JL.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_JL.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_JL.ExecuteNonQuery()


                    ' AGOSTO 2013 begins in J___1 after JULIO's X___5, behind three placeholders.
                    ' Day 15 is pair 18, index 17, which is week 3, weekday 3, so J___3 holds
                    ' '15','H0': a weekday column carrying the D-column code. The thirty-one days
                    ' end with '31','H2' in S___5, followed by eight placeholders: 3+31+8=42.
                    Dim query_de_2013_AG = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','AGOSTO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_AG As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_AG.CommandText = query_de_2013_AG
                    komando_de_2013_AG.CommandType = System.Data.CommandType.Text

                    komando_de_2013_AG.Connection = form1.dbCon
                    komando_de_2013_AG.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_AG.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_AG.ExecuteNonQuery()

                    ' SEPTIEMBRE 2013 places '1','H0' in D___1 behind six placeholders, following
                    ' AGOSTO's S___5. Thirty days fill pairs 7–36, so '30','H1' is L___6, and six
                    ' placeholders finish the row: 6+30+6=42.
                    Dim query_de_2013_SP = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','SEPTIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_SP As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_SP.CommandText = query_de_2013_SP
                    komando_de_2013_SP.CommandType = System.Data.CommandType.Text

                    komando_de_2013_SP.Connection = form1.dbCon
                    komando_de_2013_SP.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_SP.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_SP.ExecuteNonQuery()

                    ' OCTUBRE 2013 starts on M___1 after SEPTIEMBRE's L___6, with one placeholder.
                    ' Day 12 is pair 13, index 12, which is week 2, weekday 5, so S___2 holds
                    ' '12','H0' where the other S columns this month hold H2. Days end with
                    ' '31','H1' in J___5 at pair 32, followed by ten placeholders: 1+31+10=42.
                    Dim query_de_2013_OC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','OCTUBRE',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H0'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_OC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_OC.CommandText = query_de_2013_OC
                    komando_de_2013_OC.CommandType = System.Data.CommandType.Text

                    komando_de_2013_OC.Connection = form1.dbCon
                    komando_de_2013_OC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_OC.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_OC.ExecuteNonQuery()


                    ' NOVIEMBRE 2013 starts on V___1 after OCTUBRE's J___5, with four
                    ' placeholders, and '1' there carries H0 in a weekday column. Thirty days fill
                    ' pairs 5–34, ending with '30','H2' in S___5, and eight placeholders follow:
                    ' 4+30+8=42.
                    Dim query_de_2013_NV = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','NOVIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_NV As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_NV.CommandText = query_de_2013_NV
                    komando_de_2013_NV.CommandType = System.Data.CommandType.Text

                    komando_de_2013_NV.Connection = form1.dbCon
                    komando_de_2013_NV.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_NV.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2013_NV.ExecuteNonQuery()

                    ' DICIEMBRE 2013 puts '1','H0' in D___1 behind six placeholders. Two weekday
                    ' columns also carry H0: '6' is pair 12, week 2, weekday 4, so V___2, and '25'
                    ' is pair 31, week 5, weekday 2, so X___5. Thirty-one days reach M___6 at pair
                    ' 37 for '31','H1', followed by five placeholders: 6+31+5=42.
                    Dim query_de_2013_DC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2013','DICIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H0'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2013_DC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2013_DC.CommandText = query_de_2013_DC
                    komando_de_2013_DC.CommandType = System.Data.CommandType.Text

                    komando_de_2013_DC.Connection = form1.dbCon
                    komando_de_2013_DC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2013_DC.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the last 2013 insert. A failure here leaves the list row and eleven
                    ' 2013 month rows in the tables, since nothing in this method removes them.
                    komando_de_2013_DC.ExecuteNonQuery()


                ' This Case writes ANO as the literal '2014'. Its weekday columns carry H1 and its
                ' S columns H2, except where the statements below put H0: 1 ENERO in X___1, 18
                ' ABRIL in V___3, 1 MAYO in J___1, 1 NOVIEMBRE in the S column S___1, and 12 and
                ' 25 DICIEMBRE in V___2 and J___4. The twelve rows are again written ENERO first
                ' and DICIEMBRE last.
                Case "2014"

                    ' ENERO 2014 puts day 1 in X___1. Two leading pairs fill L___1 and M___1,
                    ' continuing from DICIEMBRE 2013's M___6, and '1' carries H0 there. Days 1–31
                    ' are pairs 3–33, ending with '31','H1' in V___5, and nine placeholders
                    ' follow: 2+31+9=42. The '1','H0' pair shares a source line with the second
                    ' leading pair, so counting continuation lines alone gives the wrong slot
                    ' count here.
                    Dim query_de_2014 = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','ENERO',@codigo,@nombre,' ','H '," _
                        & "' ','H','1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014 As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014.CommandText = query_de_2014
                    komando_de_2014.CommandType = System.Data.CommandType.Text

                    komando_de_2014.Connection = form1.dbCon
                    komando_de_2014.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014.ExecuteNonQuery()

                    ' FEBRERO 2014 starts on S___1 after ENERO's V___5: five placeholders, then
                    ' '1','H2' and '2','H0'. Twenty-eight days in pairs 6–33 end with '28','H1' in
                    ' V___5, and nine placeholders complete the row: 5+28+9=42. The D-column days
                    ' are 2, 9, 16 and 23.
                    Dim query_de_2014_F = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','FEBRERO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_F As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_F.CommandText = query_de_2014_F
                    komando_de_2014_F.CommandType = System.Data.CommandType.Text

                    komando_de_2014_F.Connection = form1.dbCon
                    komando_de_2014_F.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_F.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_F.ExecuteNonQuery()

                    ' MARZO 2014 starts exactly like FEBRERO, on S___1 after five placeholders,
                    ' because twenty-eight days leave the weekday unchanged. Its three extra days
                    ' carry the grid to pair 36, L___6, for '31','H1', followed by six
                    ' placeholders: 5+31+6=42.
                    Dim query_de_2014_M = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','MARZO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2014_M As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_M.CommandText = query_de_2014_M
                    komando_de_2014_M.CommandType = System.Data.CommandType.Text

                    komando_de_2014_M.Connection = form1.dbCon
                    komando_de_2014_M.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_M.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_M.ExecuteNonQuery()


                    ' ABRIL 2014 starts on M___1 after MARZO's L___6, behind one placeholder. Day
                    ' 18 is pair 19, week 3, weekday 4, so V___3 holds '18','H0' among H1
                    ' weekdays. Thirty days end with '30','H1' at pair 31, X___5, followed by
                    ' eleven placeholders: 1+30+11=42.
                    Dim query_de_2014_A = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','ABRIL',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H0'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2014_A As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_A.CommandText = query_de_2014_A
                    komando_de_2014_A.CommandType = System.Data.CommandType.Text

                    komando_de_2014_A.Connection = form1.dbCon
                    komando_de_2014_A.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_A.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_A.ExecuteNonQuery()


                    ' MAYO 2014 starts on J___1 after ABRIL's X___5, behind three placeholders,
                    ' and '1' in that weekday column carries H0. The thirty-one days end with
                    ' '31','H2' at pair 34, S___5, followed by eight placeholders: 3+31+8=42. The
                    ' S-column days are 3, 10, 17, 24 and 31.
                    Dim query_de_2014_My = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','MAYO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_My As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_My.CommandText = query_de_2014_My
                    komando_de_2014_My.CommandType = System.Data.CommandType.Text

                    komando_de_2014_My.Connection = form1.dbCon
                    komando_de_2014_My.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_My.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_My.ExecuteNonQuery()


                    ' JUNIO 2014 puts '1','H0' in D___1 after six placeholders, since MAYO ended
                    ' on S___5. Thirty days reach pair 36, L___6, for '30','H1', and six
                    ' placeholders close the row: 6+30+6=42.
                    Dim query_de_2014_J = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','JUNIO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_J As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_J.CommandText = query_de_2014_J
                    komando_de_2014_J.CommandType = System.Data.CommandType.Text

                    komando_de_2014_J.Connection = form1.dbCon
                    komando_de_2014_J.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_J.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_J.ExecuteNonQuery()

                    ' JULIO 2014 starts on M___1 after JUNIO's L___6, with one placeholder. Its
                    ' thirty-one days end at pair 32, J___5, with '31','H1', and ten placeholders
                    ' follow: 1+31+10=42. The D-column days are 6, 13, 20 and 27.
                    Dim query_de_2014_JL = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','JULIO',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_JL As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_JL.CommandText = query_de_2014_JL
                    komando_de_2014_JL.CommandType = System.Data.CommandType.Text

                    komando_de_2014_JL.Connection = form1.dbCon
                    komando_de_2014_JL.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_JL.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_JL.ExecuteNonQuery()


                    ' AGOSTO 2014 begins on V___1 after JULIO's J___5, with four placeholders, so
                    ' week 1 is '1','H1', '2','H2' and '3','H0'. Thirty-one days end with
                    ' '31','H0' in D___5 at pair 35, so week 6 is seven placeholders: 4+31+7=42.
                    Dim query_de_2014_AG = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','AGOSTO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "'31','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_AG As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_AG.CommandText = query_de_2014_AG
                    komando_de_2014_AG.CommandType = System.Data.CommandType.Text

                    komando_de_2014_AG.Connection = form1.dbCon
                    komando_de_2014_AG.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_AG.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_AG.ExecuteNonQuery()

                    ' SEPTIEMBRE 2014 begins with '1','H1' directly in L___1, since AGOSTO ended
                    ' in D___5. Thirty days fill pairs 1–30, with '30','H1' in M___5, and twelve
                    ' placeholders fill the remaining slots: 0+30+12=42.
                    Dim query_de_2014_SP = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','SEPTIEMBRE',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_SP As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_SP.CommandText = query_de_2014_SP
                    komando_de_2014_SP.CommandType = System.Data.CommandType.Text

                    komando_de_2014_SP.Connection = form1.dbCon
                    komando_de_2014_SP.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_SP.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_SP.ExecuteNonQuery()

                    ' OCTUBRE 2014 starts in X___1 after SEPTIEMBRE's M___5, behind two
                    ' placeholders. Thirty-one days end at pair 33, V___5, with '31','H1', and
                    ' nine placeholders follow: 2+31+9=42. The S-column days are 4, 11, 18 and 25.
                    Dim query_de_2014_OC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','OCTUBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_OC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_OC.CommandText = query_de_2014_OC
                    komando_de_2014_OC.CommandType = System.Data.CommandType.Text

                    komando_de_2014_OC.Connection = form1.dbCon
                    komando_de_2014_OC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_OC.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_OC.ExecuteNonQuery()


                    ' NOVIEMBRE 2014 starts in S___1 after OCTUBRE's V___5, with five
                    ' placeholders. Both week 1 slots carry H0: '1' in the S column, where this
                    ' month's other S columns carry H2, and '2' in D___1. Thirty days end with
                    ' '30','H0' in D___5, followed by seven placeholders: 5+30+7=42.
                    Dim query_de_2014_NV = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','NOVIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_NV As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_NV.CommandText = query_de_2014_NV
                    komando_de_2014_NV.CommandType = System.Data.CommandType.Text

                    komando_de_2014_NV.Connection = form1.dbCon
                    komando_de_2014_NV.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_NV.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2014_NV.ExecuteNonQuery()

                    ' DICIEMBRE 2014 starts in L___1 with no placeholder. Two weekday columns
                    ' carry H0: '12' is pair 12, week 2, weekday 4, so V___2, and '25' is pair 25,
                    ' week 4, weekday 3, so J___4; '8' in L___2 keeps H1. Thirty-one days end with
                    ' '31','H1' in X___5, followed by eleven placeholders: 0+31+11=42.
                    Dim query_de_2014_DC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2014','DICIEMBRE',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H0'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2014_DC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2014_DC.CommandText = query_de_2014_DC
                    komando_de_2014_DC.CommandType = System.Data.CommandType.Text

                    komando_de_2014_DC.Connection = form1.dbCon
                    komando_de_2014_DC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2014_DC.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the final 2014 statement. Its success lets the Select finish and the
                    ' connection close on the normal path.
                    komando_de_2014_DC.ExecuteNonQuery()


                ' This Case writes ANO as '2015' and follows the same coding as 2014. H0 appears
                ' in weekday columns on 1 ENERO (J___1), 6 ENERO (M___2), 3 and 17 ABRIL (both V
                ' columns), 1 MAYO (V___1), 9 DICIEMBRE (X___2) and 25 DICIEMBRE (V___4). It also
                ' appears in the S column S___3 for 15 AGOSTO.
                Case "2015"

                    ' ENERO 2015 continues from DICIEMBRE 2014's X___5, so day 1 belongs in J___1.
                    ' Three leading pairs fill L___1 to X___1, two of them on one source line, and
                    ' then '1','H0' follows. '6' is pair 9, week 2, weekday 1, so M___2, and it
                    ' also carries H0. Thirty-one days reach pair 34, S___5, for '31','H2',
                    ' followed by eight placeholders: 3+31+8=42.
                    Dim query_de_2015 = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','ENERO',@codigo,@nombre,' ','H '," _
                        & "' ','H',' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015 As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015.CommandText = query_de_2015
                    komando_de_2015.CommandType = System.Data.CommandType.Text

                    komando_de_2015.Connection = form1.dbCon
                    komando_de_2015.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015.ExecuteNonQuery()

                    ' FEBRERO 2015 follows ENERO's S___5 with six placeholders, so '1','H0' sits
                    ' alone in week 1 as D___1. Twenty-eight days fill pairs 7–34, ending with
                    ' '28','H2' in S___5, followed by eight placeholders: 6+28+8=42.
                    Dim query_de_2015_F = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','FEBRERO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_F As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_F.CommandText = query_de_2015_F
                    komando_de_2015_F.CommandType = System.Data.CommandType.Text

                    komando_de_2015_F.Connection = form1.dbCon
                    komando_de_2015_F.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_F.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_F.ExecuteNonQuery()

                    ' MARZO 2015 begins exactly as FEBRERO does, with '1','H0' in D___1 after six
                    ' placeholders, because twenty-eight days leave the weekday unchanged. Its
                    ' three extra days carry the grid to pair 37, M___6, for '31','H1', leaving
                    ' five placeholders: 6+31+5=42.
                    Dim query_de_2015_M = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','MARZO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2015_M As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_M.CommandText = query_de_2015_M
                    komando_de_2015_M.CommandType = System.Data.CommandType.Text

                    komando_de_2015_M.Connection = form1.dbCon
                    komando_de_2015_M.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_M.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_M.ExecuteNonQuery()


                    ' ABRIL 2015 starts on X___1 after MARZO's M___6, with two placeholders. Two
                    ' V-column slots carry H0: '3' at pair 5, V___1, and '17' at pair 19, week 3,
                    ' weekday 4, so V___3. Thirty days end with '30','H1' in J___5, followed by
                    ' ten placeholders: 2+30+10=42.
                    Dim query_de_2015_A = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','ABRIL',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H0'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H0'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_A As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_A.CommandText = query_de_2015_A
                    komando_de_2015_A.CommandType = System.Data.CommandType.Text

                    komando_de_2015_A.Connection = form1.dbCon
                    komando_de_2015_A.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_A.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_A.ExecuteNonQuery()


                    ' MAYO 2015 starts on V___1 after ABRIL's J___5, with four placeholders. '1'
                    ' in that weekday column carries H0, followed by '2','H2' and '3','H0'.
                    ' Thirty-one days end at pair 35, D___5, with '31','H0', and seven
                    ' placeholders fill week 6: 4+31+7=42.
                    Dim query_de_2015_My = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','MAYO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "'31','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_My As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_My.CommandText = query_de_2015_My
                    komando_de_2015_My.CommandType = System.Data.CommandType.Text

                    komando_de_2015_My.Connection = form1.dbCon
                    komando_de_2015_My.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_My.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_My.ExecuteNonQuery()


                    ' JUNIO 2015 needs no placeholder, since MAYO ended in a D column, so '1','H1'
                    ' fills L___1. Thirty days end with '30','H1' in M___5 at pair 30, and twelve
                    ' placeholders follow: 0+30+12=42.
                    Dim query_de_2015_J = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','JUNIO',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_J As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_J.CommandText = query_de_2015_J
                    komando_de_2015_J.CommandType = System.Data.CommandType.Text

                    komando_de_2015_J.Connection = form1.dbCon
                    komando_de_2015_J.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_J.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_J.ExecuteNonQuery()

                    ' JULIO 2015 starts in X___1 after JUNIO's M___5. There are two leading pairs,
                    ' the second on the same source line as '1','H1'. Thirty-one days reach pair
                    ' 33, V___5, with '31','H1', followed by nine placeholders: 2+31+9=42.
                    Dim query_de_2015_JL = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','JULIO',@codigo,@nombre,' ','H '," _
                        & "' ','H1','1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_JL As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_JL.CommandText = query_de_2015_JL
                    komando_de_2015_JL.CommandType = System.Data.CommandType.Text

                    komando_de_2015_JL.Connection = form1.dbCon
                    komando_de_2015_JL.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_JL.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_JL.ExecuteNonQuery()


                    ' AGOSTO 2015 starts in S___1 after JULIO's V___5, behind five placeholders.
                    ' Day 15 is pair 20, index 19, which is week 3, weekday 5, so the S column
                    ' S___3 holds '15','H0' instead of the H2 the other S columns carry.
                    ' Thirty-one days end at pair 36 with '31','H1' in L___6, followed by six
                    ' placeholders: 5+31+6=42.
                    Dim query_de_2015_AG = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','AGOSTO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H0'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_AG As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_AG.CommandText = query_de_2015_AG
                    komando_de_2015_AG.CommandType = System.Data.CommandType.Text

                    komando_de_2015_AG.Connection = form1.dbCon
                    komando_de_2015_AG.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_AG.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_AG.ExecuteNonQuery()

                    ' SEPTIEMBRE 2015 begins on M___1 after AGOSTO's L___6, with one placeholder.
                    ' Thirty days fill pairs 2–31, ending with '30','H1' in X___5, and eleven
                    ' placeholders follow: 1+30+11=42.
                    Dim query_de_2015_SP = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','SEPTIEMBRE',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_SP As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_SP.CommandText = query_de_2015_SP
                    komando_de_2015_SP.CommandType = System.Data.CommandType.Text

                    komando_de_2015_SP.Connection = form1.dbCon
                    komando_de_2015_SP.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_SP.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_SP.ExecuteNonQuery()

                    ' OCTUBRE 2015 starts in J___1 after SEPTIEMBRE's X___5, behind three
                    ' placeholders. Its thirty-one days end at pair 34, S___5, with '31','H2', and
                    ' eight placeholders remain: 3+31+8=42. Every weekday column this month
                    ' carries H1.
                    Dim query_de_2015_OC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','OCTUBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_OC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_OC.CommandText = query_de_2015_OC
                    komando_de_2015_OC.CommandType = System.Data.CommandType.Text

                    komando_de_2015_OC.Connection = form1.dbCon
                    komando_de_2015_OC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_OC.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_OC.ExecuteNonQuery()

                    ' NOVIEMBRE 2015 puts '1','H0' in D___1 after six placeholders, following
                    ' OCTUBRE's S___5. Thirty days end at pair 36, L___6, with '30','H1', followed
                    ' by six placeholders: 6+30+6=42.
                    Dim query_de_2015_NV = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','NOVIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_NV As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_NV.CommandText = query_de_2015_NV
                    komando_de_2015_NV.CommandType = System.Data.CommandType.Text

                    komando_de_2015_NV.Connection = form1.dbCon
                    komando_de_2015_NV.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_NV.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2015_NV.ExecuteNonQuery()


                    ' DICIEMBRE 2015 starts on M___1 after NOVIEMBRE's L___6, with one
                    ' placeholder. '9' is pair 10, week 2, weekday 2, so X___2, and '25' is pair
                    ' 26, week 4, weekday 4, so V___4; both carry H0, while '8' in M___2 carries
                    ' H1. Thirty-one days end with '31','H1' in J___5, followed by ten
                    ' placeholders: 1+31+10=42.
                    Dim query_de_2015_DC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2015','DICIEMBRE',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H0'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2015_DC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2015_DC.CommandText = query_de_2015_DC
                    komando_de_2015_DC.CommandType = System.Data.CommandType.Text

                    komando_de_2015_DC.Connection = form1.dbCon
                    komando_de_2015_DC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2015_DC.Parameters.AddWithValue("@nombre", nombre)
                    ' This is the last 2015 insert. Reaching the statement after the Select means
                    ' thirteen rows were written for this calendar.
                    komando_de_2015_DC.ExecuteNonQuery()

                ' 2016 is the last year with a Case, and it writes ANO as '2016'. FEBRERO has
                ' twenty-nine days. H0 appears in weekday columns only on 1 and 6 ENERO (V___1,
                ' X___2) and 15 ABRIL (V___3); every other weekday column carries H1. A year after
                ' 2016 matches no Case here and gets a list row only.
                Case "2016"

                    ' ENERO 2016 continues from DICIEMBRE 2015's J___5, so day 1 belongs in V___1.
                    ' Four leading pairs spread over three source lines fill L___1 to J___1, and
                    ' then '1','H0' follows. '6' is pair 10, week 2, weekday 2, so X___2, with H0.
                    ' Thirty-one days end at pair 35, D___5, with '31','H0', and seven
                    ' placeholders follow: 4+31+7=42.
                    Dim query_de_2016 = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','ENERO',@codigo,@nombre,' ','H '," _
                        & "' ','H',' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "'31','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016 As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016.CommandText = query_de_2016
                    komando_de_2016.CommandType = System.Data.CommandType.Text

                    komando_de_2016.Connection = form1.dbCon
                    komando_de_2016.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016.ExecuteNonQuery()

                    ' FEBRERO 2016 starts in L___1 with no placeholder, because ENERO ended in
                    ' D___5. Twenty-nine days fill pairs 1–29. Pair 29 is week 5, weekday 0, so
                    ' '29','H1' is L___5, and thirteen placeholders fill the rest: 0+29+13=42.
                    Dim query_de_2016_F = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','FEBRERO',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_F As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_F.CommandText = query_de_2016_F
                    komando_de_2016_F.CommandType = System.Data.CommandType.Text

                    komando_de_2016_F.Connection = form1.dbCon
                    komando_de_2016_F.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_F.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_F.ExecuteNonQuery()

                    ' MARZO 2016 starts in M___1, the column after FEBRERO's '29' in L___5, with
                    ' one placeholder. Thirty-one days end at pair 32, J___5, with '31','H1',
                    ' followed by ten placeholders: 1+31+10=42.
                    Dim query_de_2016_M = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','MARZO',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"


                    Dim komando_de_2016_M As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_M.CommandText = query_de_2016_M
                    komando_de_2016_M.CommandType = System.Data.CommandType.Text

                    komando_de_2016_M.Connection = form1.dbCon
                    komando_de_2016_M.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_M.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_M.ExecuteNonQuery()


                    ' ABRIL 2016 starts on V___1 after MARZO's J___5, behind four placeholders.
                    ' '15' is pair 19, week 3, weekday 4, so V___3, and it carries H0. Thirty days
                    ' end with '30','H2' in S___5 at pair 34, followed by eight placeholders:
                    ' 4+30+8=42.
                    Dim query_de_2016_A = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','ABRIL',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H0'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_A As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_A.CommandText = query_de_2016_A
                    komando_de_2016_A.CommandType = System.Data.CommandType.Text

                    komando_de_2016_A.Connection = form1.dbCon
                    komando_de_2016_A.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_A.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_A.ExecuteNonQuery()


                    ' MAYO 2016 places '1','H0' in D___1 after six placeholders, following ABRIL's
                    ' S___5. Thirty-one days reach pair 37, M___6, for '31','H1', and five
                    ' placeholders end the row: 6+31+5=42.
                    Dim query_de_2016_My = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','MAYO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H0'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H2'," _
                        & "'8','H0'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H2'," _
                        & "'15','H0'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H2'," _
                        & "'22','H0'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H2'," _
                        & "'29','H0'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_My As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_My.CommandText = query_de_2016_My
                    komando_de_2016_My.CommandType = System.Data.CommandType.Text

                    komando_de_2016_My.Connection = form1.dbCon
                    komando_de_2016_My.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_My.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_My.ExecuteNonQuery()

                    ' JUNIO 2016 starts in X___1 after MAYO's M___6, with two placeholders. Thirty
                    ' days fill pairs 3–32, ending with '30','H1' in J___5, followed by ten
                    ' placeholders: 2+30+10=42.
                    Dim query_de_2016_J = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','JUNIO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H2'," _
                        & "'5','H0'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H2'," _
                        & "'12','H0'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H2'," _
                        & "'19','H0'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H2'," _
                        & "'26','H0'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_J As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_J.CommandText = query_de_2016_J
                    komando_de_2016_J.CommandType = System.Data.CommandType.Text

                    komando_de_2016_J.Connection = form1.dbCon
                    komando_de_2016_J.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_J.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_J.ExecuteNonQuery()

                    ' JULIO 2016 starts in V___1 after JUNIO's J___5, behind four placeholders.
                    ' Thirty-one days end at pair 35, D___5, with '31','H0', so week 6 is seven
                    ' placeholders: 4+31+7=42.
                    Dim query_de_2016_JL = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','JULIO',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H2'," _
                        & "'3','H0'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H2'," _
                        & "'10','H0'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H2'," _
                        & "'17','H0'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H2'," _
                        & "'24','H0'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H2'," _
                        & "'31','H0'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_JL As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_JL.CommandText = query_de_2016_JL
                    komando_de_2016_JL.CommandType = System.Data.CommandType.Text

                    komando_de_2016_JL.Connection = form1.dbCon
                    komando_de_2016_JL.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_JL.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_JL.ExecuteNonQuery()


                    ' AGOSTO 2016 opens directly with '1','H1' in L___1, because JULIO ended on
                    ' D___5. Thirty-one days occupy pairs 1–31, with '31','H1' in X___5, and
                    ' eleven placeholders close the row: 0+31+11=42.
                    Dim query_de_2016_AG = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','AGOSTO',@codigo,@nombre,'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H2'," _
                        & "'7','H0'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H2'," _
                        & "'14','H0'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H2'," _
                        & "'21','H0'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H2'," _
                        & "'28','H0'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_AG As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_AG.CommandText = query_de_2016_AG
                    komando_de_2016_AG.CommandType = System.Data.CommandType.Text

                    komando_de_2016_AG.Connection = form1.dbCon
                    komando_de_2016_AG.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_AG.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_AG.ExecuteNonQuery()

                    ' SEPTIEMBRE 2016 starts on J___1 after AGOSTO's X___5, behind three
                    ' placeholders. Thirty days end with '30','H1' in V___5 at pair 33, and nine
                    ' placeholders follow: 3+30+9=42.
                    Dim query_de_2016_SP = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','SEPTIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_SP As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_SP.CommandText = query_de_2016_SP
                    komando_de_2016_SP.CommandType = System.Data.CommandType.Text

                    komando_de_2016_SP.Connection = form1.dbCon
                    komando_de_2016_SP.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_SP.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_SP.ExecuteNonQuery()

                    ' OCTUBRE 2016 starts on S___1 after SEPTIEMBRE's V___5, with five
                    ' placeholders, so week 1 is '1','H2' and '2','H0'. Thirty-one days end at
                    ' pair 36, L___6, with '31','H1', followed by six placeholders: 5+31+6=42.
                    Dim query_de_2016_OC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','OCTUBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H2'," _
                        & "'2','H0'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H2'," _
                        & "'9','H0'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H2'," _
                        & "'16','H0'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H2'," _
                        & "'23','H0'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H2'," _
                        & "'30','H0'," _
                        & "'31','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_OC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_OC.CommandText = query_de_2016_OC
                    komando_de_2016_OC.CommandType = System.Data.CommandType.Text

                    komando_de_2016_OC.Connection = form1.dbCon
                    komando_de_2016_OC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_OC.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_OC.ExecuteNonQuery()

                    ' NOVIEMBRE 2016 starts on M___1 after OCTUBRE's L___6, with one placeholder.
                    ' Thirty days end at pair 31, X___5, with '30','H1', and eleven placeholders
                    ' follow: 1+30+11=42.
                    Dim query_de_2016_NV = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','NOVIEMBRE',@codigo,@nombre,' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H1'," _
                        & "'4','H1'," _
                        & "'5','H2'," _
                        & "'6','H0'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H1'," _
                        & "'11','H1'," _
                        & "'12','H2'," _
                        & "'13','H0'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H1'," _
                        & "'18','H1'," _
                        & "'19','H2'," _
                        & "'20','H0'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H1'," _
                        & "'25','H1'," _
                        & "'26','H2'," _
                        & "'27','H0'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_NV As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_NV.CommandText = query_de_2016_NV
                    komando_de_2016_NV.CommandType = System.Data.CommandType.Text

                    komando_de_2016_NV.Connection = form1.dbCon
                    komando_de_2016_NV.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_NV.Parameters.AddWithValue("@nombre", nombre)
                    komando_de_2016_NV.ExecuteNonQuery()


                    ' DICIEMBRE 2016 is the last statement of the last Case. It starts on J___1
                    ' after NOVIEMBRE's X___5, behind three placeholders. Its thirty-one days end
                    ' at pair 34, S___5, with '31','H2', leaving eight placeholders: 3+31+8=42.
                    Dim query_de_2016_DC = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) " _
                        & "values( '2016','DICIEMBRE',@codigo,@nombre,' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "'1','H1'," _
                        & "'2','H1'," _
                        & "'3','H2'," _
                        & "'4','H0'," _
                        & "'5','H1'," _
                        & "'6','H1'," _
                        & "'7','H1'," _
                        & "'8','H1'," _
                        & "'9','H1'," _
                        & "'10','H2'," _
                        & "'11','H0'," _
                        & "'12','H1'," _
                        & "'13','H1'," _
                        & "'14','H1'," _
                        & "'15','H1'," _
                        & "'16','H1'," _
                        & "'17','H2'," _
                        & "'18','H0'," _
                        & "'19','H1'," _
                        & "'20','H1'," _
                        & "'21','H1'," _
                        & "'22','H1'," _
                        & "'23','H1'," _
                        & "'24','H2'," _
                        & "'25','H0'," _
                        & "'26','H1'," _
                        & "'27','H1'," _
                        & "'28','H1'," _
                        & "'29','H1'," _
                        & "'30','H1'," _
                        & "'31','H2'," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H '," _
                        & "' ','H ')"

                    Dim komando_de_2016_DC As New MySql.Data.MySqlClient.MySqlCommand

                    komando_de_2016_DC.CommandText = query_de_2016_DC
                    komando_de_2016_DC.CommandType = System.Data.CommandType.Text

                    komando_de_2016_DC.Connection = form1.dbCon
                    komando_de_2016_DC.Parameters.AddWithValue("@codigo", codigo)
                    komando_de_2016_DC.Parameters.AddWithValue("@nombre", nombre)
                    ' When this returns, control leaves the Select and the closing steps run. For
                    ' a 2016 calendar, the list row and all twelve 2016 rows are then in place.
                    komando_de_2016_DC.ExecuteNonQuery()

            End Select

            ' This point is reached when the list insert and every insert of the chosen Case
            ' returned, or when no Case matched. The connection is left closed for whatever runs
            ' next.
            form1.dbCon.Close()



            ' Runs with form1.dbCon already closed, and only on the success path; an exception
            ' from any insert skips it. Because it is inside the Try, an exception it raises goes
            ' to the same Catch as a failed insert.
            guardar_nuevo()
            ' Called last, after guardar_nuevo returns. An exception from guardar_nuevo skips it.
            Guardar_como_Nuevo_Calendario.Hide()

        Catch ex As Exception
            ' Close does nothing on a closed connection. The connection therefore ends closed on
            ' this path whether the failure came while it was open, during an insert, or while it
            ' was closed, during the reopen.
            form1.dbCon.Close()
            ' Only the fixed text is shown and ex is not read, so the box looks the same for a
            ' failed list insert, a failed reopen, a failed month insert or an exception from
            ' guardar_nuevo. Rows written before the failure are not removed here.
            MsgBox("Error Guardando Datos")

        End Try

    End Sub


End Class
