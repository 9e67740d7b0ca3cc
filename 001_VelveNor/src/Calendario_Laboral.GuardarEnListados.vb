' Records a new work calendar for one year: one row goes into LISTADO_calendarioS and, when the
' year is 2011 to 2016, twelve month rows go into calendario, all in the schema taken from the
' n_bd setting. Each month row lays out the month as a grid of six weeks by seven columns (L, M,
' X, J, V, S, D), with a day number and a code in every cell. The day values and codes are written
' out by hand for each year. All statements run on the shared connection form1.dbCon, which is
' opened at the start, closed and reopened between the listing insert and the month inserts, and
' closed at the end. Once every insert succeeds the method calls guardar_nuevo and closes
' Guardar_como_Nuevo_Calendario. Any exception inside the Try instead closes the connection and
' shows an error box.
Imports System.Resources
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms
Imports System.Security.Cryptography


Partial Public Class Calendario_Laboral
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the calendar's name, code and year as strings and writes them to both tables; only the
    ''' year text decides whether any month grids follow. form1.dbCon must already refer to a
    ''' connection object, because the Open below runs before the Try. Without a connection object
    ''' that Open throws straight to the caller. On success the connection is left closed. An
    ''' exception raised inside the Try is caught, and ends with a closed connection and a message
    ''' box, not a rethrow.
    ''' </summary>
    Sub guardar_nuevo_calendario_en_listados(ByVal nombre As String, ByVal codigo As String, ByVal año As String)
        ' Closing first lets the Open below work whether earlier code left the shared connection
        ' open or closed. An ADO.NET connection throws on Open when it is already open, while
        ' Close on a closed connection does nothing.
        If form1.dbCon Is Nothing Then
        Else
            form1.dbCon.Close()
        End If

        ' This Open sits outside the Try, so a failure to connect here reaches the caller as an
        ' exception and never shows the error message box at the end of the method.
        form1.dbCon.Open()

        ' The listing insert and every month insert name the schema held in n_bd.
        Dim n_bd As String

        ' Any value stored in the setting is used exactly as typed as the schema prefix in every
        ' INSERT below. Only a blank setting switches to the fixed name.
        If Not My.Settings.n_bd = "" Then
            n_bd = My.Settings.n_bd
        Else
            ' With a blank setting the listing insert targets BS_PRO2.LISTADO_calendarioS and the
            ' month inserts target BS_PRO2.calendario. The fallback is used for this call only and
            ' is not written back to My.Settings.
            n_bd = "BS_PRO2"
        End If

        ' Each argument is first turned from Nothing into an empty string and then escaped, so a
        ' quote inside a value cannot end the SQL literal it is spliced into. A code such as A'B
        ' becomes A\'B in the statement text, and the server reads it back as A'B.
        nombre = MySqlHelper.EscapeString(If(nombre, ""))
        codigo = MySqlHelper.EscapeString(If(codigo, ""))
        ' The year is escaped before the Select Case, so the cases compare against the escaped
        ' text. A plain four-digit year has nothing to escape and still matches. A Nothing or
        ' empty year becomes an empty string, matches no case, and still produces a listing row
        ' with an empty ANO.
        año = MySqlHelper.EscapeString(If(año, ""))

        ' The column order ANO, CODIGO_CALENDARIO, NOMBRE_CALENDARIO matches the value order año,
        ' codigo, nombre. For year 2014, code C1 and name GENERAL, the statement ends values(
        ' '2014','C1','GENERAL').
        Dim sql As String = "INSERT INTO " & n_bd & ".LISTADO_calendarioS(ANO,CODIGO_CALENDARIO,NOMBRE_CALENDARIO) values( '" & año & "','" & codigo & "','" & nombre & "')"
        ' A new text command is built for each statement and bound to the shared connection. The
        ' values are spliced into the SQL string instead of being passed as parameters, so the
        ' escaping above is what keeps them inside their quotes.
        Dim sqlCommand As New MySqlCommand()
        sqlCommand.CommandText = sql
        ' CommandType.Text makes the driver send the string as a plain SQL statement, not as the
        ' name of a stored procedure.
        sqlCommand.CommandType = CommandType.Text
        sqlCommand.Connection = form1.dbCon
        ' Everything from the listing insert to closing the other form runs inside this Try. The
        ' first statement that throws therefore skips every later insert, the call to
        ' guardar_nuevo and the form close, and jumps to the Catch.
        Try
            ' The listing row is written before any month row. If the server rejects this insert,
            ' no month row is attempted and the Catch handles the failure.
            sqlCommand.ExecuteNonQuery()

            ' The connection is closed straight after the listing insert and opened again below,
            ' so the month inserts run on a newly opened connection, not the one the listing row
            ' used.
            form1.dbCon.Close()


            If form1.dbCon Is Nothing Then
            Else
                form1.dbCon.Close()
            End If

            ' This reopen gives the month commands an open connection. Each of them binds to
            ' form1.dbCon and relies on it staying open until the Select ends, because nothing
            ' inside the cases opens or closes it.
            form1.dbCon.Open()

            ' The year is compared as exact text against 2011 to 2016, and there is no Case Else.
            ' Any other value, such as 2017 or "2012 " with a trailing space, inserts no month
            ' rows. The method then still closes the connection, calls guardar_nuevo and closes
            ' the other form, just as it does after a full success.
            Select Case año

                ' For 2011 the month rows take ANO from the año variable, which is exactly 2011
                ' inside this case, so their ANO text matches the literal years written by the
                ' later cases. The 2011 grids have their own code pattern: S cells carry H1, D
                ' cells carry H0 and L to V cells carry H2. From 2012 on, L to V cells carry H1
                ' and S cells carry H2.
                Case "2011"

                    ' Each month row sends 88 values: ANO, MES, code and name, then 42 pairs of
                    ' day text and code, covering weeks 1 to 6 in the column order L, M, X, J, V,
                    ' S, D. A cell outside the month holds ' ' with code 'H '. The number of
                    ' leading blanks is the column of day 1, and trailing blanks fill the row up
                    ' to 42. January 2011 starts in S___1 after five blanks, and 42 − 5 − 31 = 6
                    ' blanks follow day 31 in L___6.
                    Dim sql2 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','ENERO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H0','3','H2','4','H2','5','H2','6','H2','7','H2','8','H1','9','H0','10','H2','11','H2','12','H2','13','H2','14','H2','15','H1','16','H0','17','H2','18','H2','19','H2','20','H2','21','H2','22','H1','23','H0','24','H2','25','H2','26','H2','27','H2','28','H2','29','H1','30','H0','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand2 As New MySqlCommand()
                    sqlCommand2.CommandText = sql2
                    sqlCommand2.CommandType = CommandType.Text
                    sqlCommand2.Connection = form1.dbCon
                    ' Each month's command runs as soon as it is built, in calendar order from
                    ' ENERO to DICIEMBRE. An exception in one month stops all later months. The
                    ' rows written before it are not removed, because no transaction is opened in
                    ' this method.
                    sqlCommand2.ExecuteNonQuery()

                    ' February 2011 starts in M___1 after one blank. Its 28 days end in L___5,
                    ' leaving 42 − 1 − 28 = 13 blanks, and the last seven of them fill the whole
                    ' sixth week. Saturdays 5, 12, 19 and 26 carry H1, and Sundays 6, 13, 20 and
                    ' 27 carry H0.
                    Dim sql3 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','FEBRERO','" & codigo & "','" & nombre & "',' ','H ','1','H2','2','H2','3','H2','4','H2','5','H1','6','H0','7','H2','8','H2','9','H2','10','H2','11','H2','12','H1','13','H0','14','H2','15','H2','16','H2','17','H2','18','H2','19','H1','20','H0','21','H2','22','H2','23','H2','24','H2','25','H2','26','H1','27','H0','28','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand3 As New MySqlCommand()
                    sqlCommand3.CommandText = sql3
                    sqlCommand3.CommandType = CommandType.Text
                    sqlCommand3.Connection = form1.dbCon
                    sqlCommand3.ExecuteNonQuery()

                    ' March 2011 also starts in M___1 after one blank, so its codes for days 1 to
                    ' 28 repeat February's exactly. Days 29, 30 and 31 then fill L___5, M___5 and
                    ' J___5... more precisely, the grid runs on to day 31 in J___5, and ten blanks
                    ' follow.
                    Dim sql4 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','MARZO','" & codigo & "','" & nombre & "',' ','H ','1','H2','2','H2','3','H2','4','H2','5','H1','6','H0','7','H2','8','H2','9','H2','10','H2','11','H2','12','H1','13','H0','14','H2','15','H2','16','H2','17','H2','18','H2','19','H1','20','H0','21','H2','22','H2','23','H2','24','H2','25','H2','26','H1','27','H0','28','H2','29','H2','30','H2','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand4 As New MySqlCommand()
                    sqlCommand4.CommandText = sql4
                    sqlCommand4.CommandType = CommandType.Text
                    sqlCommand4.Connection = form1.dbCon
                    sqlCommand4.ExecuteNonQuery()
                    ' April 2011 begins in V___1 after four blanks. Day 30 falls in S___5 with H1,
                    ' this year's Saturday code, and 42 − 4 − 30 = 8 blanks close the grid. The
                    ' Sundays 3, 10, 17 and 24 carry H0.
                    Dim sql5 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','ABRIL','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H1','3','H0','4','H2','5','H2','6','H2','7','H2','8','H2','9','H1','10','H0','11','H2','12','H2','13','H2','14','H2','15','H2','16','H1','17','H0','18','H2','19','H2','20','H2','21','H2','22','H2','23','H1','24','H0','25','H2','26','H2','27','H2','28','H2','29','H2','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand5 As New MySqlCommand()
                    sqlCommand5.CommandText = sql5
                    sqlCommand5.CommandType = CommandType.Text
                    sqlCommand5.Connection = form1.dbCon
                    sqlCommand5.ExecuteNonQuery()
                    ' May 2011 begins in the last column: six blanks come first, then day 1 in
                    ' D___1 with H0. Its 31 days then reach M___6, so this month uses the sixth
                    ' week, and five blanks remain (6 + 31 + 5 = 42).
                    Dim sql6 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','MAYO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H2','3','H2','4','H2','5','H2','6','H2','7','H1','8','H0','9','H2','10','H2','11','H2','12','H2','13','H2','14','H1','15','H0','16','H2','17','H2','18','H2','19','H2','20','H2','21','H1','22','H0','23','H2','24','H2','25','H2','26','H2','27','H2','28','H1','29','H0','30','H2','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand6 As New MySqlCommand()
                    sqlCommand6.CommandText = sql6
                    sqlCommand6.CommandType = CommandType.Text
                    sqlCommand6.Connection = form1.dbCon
                    sqlCommand6.ExecuteNonQuery()
                    ' June 2011 starts in X___1 after two blanks. Saturdays 4, 11, 18 and 25 carry
                    ' H1 and Sundays 5, 12, 19 and 26 carry H0. Day 30 ends in J___5 and ten
                    ' blanks follow.
                    Dim sql7 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','JUNIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ','1','H2','2','H2','3','H2','4','H1','5','H0','6','H2','7','H2','8','H2','9','H2','10','H2','11','H1','12','H0','13','H2','14','H2','15','H2','16','H2','17','H2','18','H1','19','H0','20','H2','21','H2','22','H2','23','H2','24','H2','25','H1','26','H0','27','H2','28','H2','29','H2','30','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand7 As New MySqlCommand()
                    sqlCommand7.CommandText = sql7
                    sqlCommand7.CommandType = CommandType.Text
                    sqlCommand7.Connection = form1.dbCon
                    sqlCommand7.ExecuteNonQuery()
                    ' July 2011 starts in V___1 after four blanks. It ends with day 31 in D___5,
                    ' coded H0, so the whole sixth week of seven cells stays blank (4 + 31 + 7 =
                    ' 42).
                    Dim sql8 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','JULIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H1','3','H0','4','H2','5','H2','6','H2','7','H2','8','H2','9','H1','10','H0','11','H2','12','H2','13','H2','14','H2','15','H2','16','H1','17','H0','18','H2','19','H2','20','H2','21','H2','22','H2','23','H1','24','H0','25','H2','26','H2','27','H2','28','H2','29','H2','30','H1','31','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand8 As New MySqlCommand()
                    sqlCommand8.CommandText = sql8
                    sqlCommand8.CommandType = CommandType.Text
                    sqlCommand8.Connection = form1.dbCon
                    sqlCommand8.ExecuteNonQuery()
                    ' August 2011 starts in L___1, so no blank cell comes before day 1. Day 31
                    ' reaches X___5 and 42 − 31 = 11 blanks follow. Saturdays 6, 13, 20 and 27
                    ' carry H1.
                    Dim sql9 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','AGOSTO','" & codigo & "','" & nombre & "','1','H2','2','H2','3','H2','4','H2','5','H2','6','H1','7','H0','8','H2','9','H2','10','H2','11','H2','12','H2','13','H1','14','H0','15','H2','16','H2','17','H2','18','H2','19','H2','20','H1','21','H0','22','H2','23','H2','24','H2','25','H2','26','H2','27','H1','28','H0','29','H2','30','H2','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand9 As New MySqlCommand()
                    sqlCommand9.CommandText = sql9
                    sqlCommand9.CommandType = CommandType.Text
                    sqlCommand9.Connection = form1.dbCon
                    sqlCommand9.ExecuteNonQuery()
                    ' September 2011 opens in J___1 after three blanks. Day 30 lands in V___5 with
                    ' H2 and nine blanks follow. Sundays 4, 11, 18 and 25 carry H0.
                    Dim sql10 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','SEPTIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H2','2','H2','3','H1','4','H0','5','H2','6','H2','7','H2','8','H2','9','H2','10','H1','11','H0','12','H2','13','H2','14','H2','15','H2','16','H2','17','H1','18','H0','19','H2','20','H2','21','H2','22','H2','23','H2','24','H1','25','H0','26','H2','27','H2','28','H2','29','H2','30','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand10 As New MySqlCommand()
                    sqlCommand10.CommandText = sql10
                    sqlCommand10.CommandType = CommandType.Text
                    sqlCommand10.Connection = form1.dbCon
                    sqlCommand10.ExecuteNonQuery()
                    ' October 2011 opens in S___1 after five blanks, the same column as January,
                    ' so its codes follow January's day for day. Day 31 spills into L___6 and six
                    ' blanks remain.
                    Dim sql11 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','OCTUBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H0','3','H2','4','H2','5','H2','6','H2','7','H2','8','H1','9','H0','10','H2','11','H2','12','H2','13','H2','14','H2','15','H1','16','H0','17','H2','18','H2','19','H2','20','H2','21','H2','22','H1','23','H0','24','H2','25','H2','26','H2','27','H2','28','H2','29','H1','30','H0','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand11 As New MySqlCommand()
                    sqlCommand11.CommandText = sql11
                    sqlCommand11.CommandType = CommandType.Text
                    sqlCommand11.Connection = form1.dbCon
                    sqlCommand11.ExecuteNonQuery()
                    ' November 2011 starts in M___1 after one blank, like February and March. Its
                    ' codes match theirs up to day 30, which ends in X___5 and leaves eleven
                    ' blanks.
                    Dim sql12 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','NOVIEMBRE','" & codigo & "','" & nombre & "',' ','H ','1','H2','2','H2','3','H2','4','H2','5','H1','6','H0','7','H2','8','H2','9','H2','10','H2','11','H2','12','H1','13','H0','14','H2','15','H2','16','H2','17','H2','18','H2','19','H1','20','H0','21','H2','22','H2','23','H2','24','H2','25','H2','26','H1','27','H0','28','H2','29','H2','30','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand12 As New MySqlCommand()
                    sqlCommand12.CommandText = sql12
                    sqlCommand12.CommandType = CommandType.Text
                    sqlCommand12.Connection = form1.dbCon
                    sqlCommand12.ExecuteNonQuery()
                    ' December 2011 starts in J___1 after three blanks, as September does. Day 31
                    ' falls in S___5 with code H1, Saturdays 3 to 31 share that code, and eight
                    ' blanks close the grid.
                    Dim sql13 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '" & año & "','DICIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H2','2','H2','3','H1','4','H0','5','H2','6','H2','7','H2','8','H2','9','H2','10','H1','11','H0','12','H2','13','H2','14','H2','15','H2','16','H2','17','H1','18','H0','19','H2','20','H2','21','H2','22','H2','23','H2','24','H1','25','H0','26','H2','27','H2','28','H2','29','H2','30','H2','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand13 As New MySqlCommand()
                    sqlCommand13.CommandText = sql13
                    sqlCommand13.CommandType = CommandType.Text
                    sqlCommand13.Connection = form1.dbCon
                    ' With the December row written, the 2011 case ends and control goes to the
                    ' Close after the Select. Thirteen rows now exist for this call: the listing
                    ' row and twelve month rows.
                    sqlCommand13.ExecuteNonQuery()

                ' From this case on, the rows write the year as a literal string in the SQL, not
                ' the año variable. The text is the same, because the case only runs when año
                ' equals it. In 2012, L to V cells carry H1, S cells carry H2 and D cells carry
                ' H0, with no weekday cell set to H0.
                Case "2012"
                    ' January 2012 starts in D___1 after six blanks, so day 1 carries H0. Day 31
                    ' falls in M___6 and five blanks follow (6 + 31 + 5 = 42). Saturdays 7, 14, 21
                    ' and 28 carry H2.
                    Dim sql2 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','ENERO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand2 As New MySqlCommand()
                    sqlCommand2.CommandText = sql2
                    sqlCommand2.CommandType = CommandType.Text
                    sqlCommand2.Connection = form1.dbCon
                    sqlCommand2.ExecuteNonQuery()

                    ' February 2012 is given 29 days. Day 1 sits in X___1 after two blank cells
                    ' and day 29 sits in X___5, with eleven blanks after it (2 + 29 + 11 = 42).
                    ' Sundays 5, 12, 19 and 26 carry H0.
                    Dim sql3 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','FEBRERO','" & codigo & "','" & nombre & "',' ','H ',' ','H1','1','H1','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand3 As New MySqlCommand()
                    sqlCommand3.CommandText = sql3
                    sqlCommand3.CommandType = CommandType.Text
                    sqlCommand3.Connection = form1.dbCon
                    sqlCommand3.ExecuteNonQuery()

                    ' March 2012 starts in J___1 after three blanks. Day 31 falls in S___5 with
                    ' H2, Sundays 4 to 25 carry H0, and eight blanks follow.
                    Dim sql4 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','MARZO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H1','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand4 As New MySqlCommand()
                    sqlCommand4.CommandText = sql4
                    sqlCommand4.CommandType = CommandType.Text
                    sqlCommand4.Connection = form1.dbCon
                    sqlCommand4.ExecuteNonQuery()

                    ' April 2012 opens in D___1 after six blanks. Its 30 days reach L___6, leaving
                    ' six blanks. The codes match January's up to day 30, because both months
                    ' start in the same column.
                    Dim sql5 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','ABRIL','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand5 As New MySqlCommand()
                    sqlCommand5.CommandText = sql5
                    sqlCommand5.CommandType = CommandType.Text
                    sqlCommand5.Connection = form1.dbCon
                    sqlCommand5.ExecuteNonQuery()

                    ' May 2012 starts in M___1 after one blank. Saturdays 5, 12, 19 and 26 carry
                    ' H2. Day 31 lands in J___5 and ten blanks follow.
                    Dim sql6 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','MAYO','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand6 As New MySqlCommand()
                    sqlCommand6.CommandText = sql6
                    sqlCommand6.CommandType = CommandType.Text
                    sqlCommand6.Connection = form1.dbCon
                    sqlCommand6.ExecuteNonQuery()

                    ' June 2012 begins in V___1 after four blanks. Day 2 in S___1 carries H2 and
                    ' day 3 in D___1 carries H0. Day 30 ends in S___5, with eight blanks after it.
                    Dim sql7 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','JUNIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand7 As New MySqlCommand()
                    sqlCommand7.CommandText = sql7
                    sqlCommand7.CommandType = CommandType.Text
                    sqlCommand7.Connection = form1.dbCon
                    sqlCommand7.ExecuteNonQuery()

                    ' July 2012 repeats the January layout: six blanks, day 1 in D___1, day 31 in
                    ' M___6 and five trailing blanks, with the same code for each day number.
                    Dim sql8 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','JULIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand8 As New MySqlCommand()
                    sqlCommand8.CommandText = sql8
                    sqlCommand8.CommandType = CommandType.Text
                    sqlCommand8.Connection = form1.dbCon
                    sqlCommand8.ExecuteNonQuery()

                    ' August 2012 starts in X___1 after two blanks. Day 31 reaches V___5 and nine
                    ' blanks follow. Saturdays 4, 11, 18 and 25 carry H2.
                    Dim sql9 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','AGOSTO','" & codigo & "','" & nombre & "',' ','H ',' ','H ','1','H1','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand9 As New MySqlCommand()
                    sqlCommand9.CommandText = sql9
                    sqlCommand9.CommandType = CommandType.Text
                    sqlCommand9.Connection = form1.dbCon
                    sqlCommand9.ExecuteNonQuery()

                    ' September 2012 opens in S___1 after five blanks, so day 1 carries H2 and day
                    ' 2 carries H0. Day 30 sits in D___5, closing week five, and the whole sixth
                    ' week is blank.
                    Dim sql10 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','SEPTIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand10 As New MySqlCommand()
                    sqlCommand10.CommandText = sql10
                    sqlCommand10.CommandType = CommandType.Text
                    sqlCommand10.Connection = form1.dbCon
                    sqlCommand10.ExecuteNonQuery()

                    ' October 2012 starts in L___1, so no blank comes before day 1. Day 31 sits in
                    ' X___5 and eleven blanks follow. Sundays 7, 14, 21 and 28 carry H0.
                    Dim sql11 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','OCTUBRE','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand11 As New MySqlCommand()
                    sqlCommand11.CommandText = sql11
                    sqlCommand11.CommandType = CommandType.Text
                    sqlCommand11.Connection = form1.dbCon
                    sqlCommand11.ExecuteNonQuery()

                    ' November 2012 starts in J___1 after three blanks. Day 30 falls in V___5, and
                    ' nine blanks complete the 42 cells.
                    Dim sql12 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','NOVIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H1','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand12 As New MySqlCommand()
                    sqlCommand12.CommandText = sql12
                    sqlCommand12.CommandType = CommandType.Text
                    sqlCommand12.Connection = form1.dbCon
                    sqlCommand12.ExecuteNonQuery()

                    ' December 2012 starts in S___1 after five blanks and needs the sixth week:
                    ' day 31 lands in L___6, leaving six blanks (5 + 31 + 6 = 42).
                    Dim sql13 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2012','DICIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand13 As New MySqlCommand()
                    sqlCommand13.CommandText = sql13
                    sqlCommand13.CommandType = CommandType.Text
                    sqlCommand13.Connection = form1.dbCon
                    sqlCommand13.ExecuteNonQuery()

                ' From 2013 on some weekdays carry H0 like a Sunday does.
                Case "2013"
                    ' January 2013 starts in M___1 after one blank. Day 1 there carries H0, not
                    ' the weekday code H1, while Saturdays such as day 5 carry H2 and Sundays such
                    ' as day 6 carry H0. Day 31 ends in J___5, followed by ten blanks.
                    Dim sql2 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','ENERO','" & codigo & "','" & nombre & "',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand2 As New MySqlCommand()
                    sqlCommand2.CommandText = sql2
                    sqlCommand2.CommandType = CommandType.Text
                    sqlCommand2.Connection = form1.dbCon
                    sqlCommand2.ExecuteNonQuery()

                    ' February 2013 opens in V___1 after four blanks. Its 28 days end in J___5 and
                    ' ten blanks follow (4 + 28 + 10 = 42). No weekday cell in this month carries
                    ' H0.
                    Dim sql3 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','FEBRERO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand3 As New MySqlCommand()
                    sqlCommand3.CommandText = sql3
                    sqlCommand3.CommandType = CommandType.Text
                    sqlCommand3.Connection = form1.dbCon
                    sqlCommand3.ExecuteNonQuery()

                    ' March 2013 starts in V___1 like February, so its first 28 codes match
                    ' February's. Days 29 to 31 then fill V___5, S___5 and D___5, and the whole
                    ' sixth week is blank.
                    Dim sql4 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','MARZO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2','31','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand4 As New MySqlCommand()
                    sqlCommand4.CommandText = sql4
                    sqlCommand4.CommandType = CommandType.Text
                    sqlCommand4.Connection = form1.dbCon
                    sqlCommand4.ExecuteNonQuery()

                    ' April 2013 starts in L___1, so no blank comes before day 1. Day 30 lands in
                    ' M___5, and twelve blanks close the grid (30 + 12 = 42).
                    Dim sql5 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','ABRIL','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand5 As New MySqlCommand()
                    sqlCommand5.CommandText = sql5
                    sqlCommand5.CommandType = CommandType.Text
                    sqlCommand5.Connection = form1.dbCon
                    sqlCommand5.ExecuteNonQuery()

                    ' May 2013 starts in X___1 after two blanks, and day 1 carries H0 even though
                    ' it sits in a weekday column. Day 31 reaches V___5 and nine blanks follow.
                    Dim sql6 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','MAYO','" & codigo & "','" & nombre & "',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand6 As New MySqlCommand()
                    sqlCommand6.CommandText = sql6
                    sqlCommand6.CommandType = CommandType.Text
                    sqlCommand6.Connection = form1.dbCon
                    sqlCommand6.ExecuteNonQuery()

                    ' June 2013 opens in S___1 after five blanks, so day 1 carries H2. Day 30,
                    ' coded H0, ends week five in D___5, and the sixth week stays blank.
                    Dim sql7 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','JUNIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand7 As New MySqlCommand()
                    sqlCommand7.CommandText = sql7
                    sqlCommand7.CommandType = CommandType.Text
                    sqlCommand7.Connection = form1.dbCon
                    sqlCommand7.ExecuteNonQuery()

                    ' July 2013 starts in L___1 with no blanks, and every day keeps the ordinary
                    ' pattern. Day 31 falls in X___5 and eleven blanks follow.
                    Dim sql8 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','JULIO','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand8 As New MySqlCommand()
                    sqlCommand8.CommandText = sql8
                    sqlCommand8.CommandType = CommandType.Text
                    sqlCommand8.Connection = form1.dbCon
                    sqlCommand8.ExecuteNonQuery()

                    ' August 2013 starts in J___1 after three blanks. Day 15, in J___3, carries H0
                    ' in a weekday column. Day 31 lands in S___5 with H2, and eight blanks follow.
                    Dim sql9 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','AGOSTO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H1','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H0','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand9 As New MySqlCommand()
                    sqlCommand9.CommandText = sql9
                    sqlCommand9.CommandType = CommandType.Text
                    sqlCommand9.Connection = form1.dbCon
                    sqlCommand9.ExecuteNonQuery()

                    ' September 2013 opens in D___1 after six blanks. Day 30 falls in L___6 and
                    ' six blanks remain, with no weekday override.
                    Dim sql10 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','SEPTIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand10 As New MySqlCommand()
                    sqlCommand10.CommandText = sql10
                    sqlCommand10.CommandType = CommandType.Text
                    sqlCommand10.Connection = form1.dbCon
                    sqlCommand10.ExecuteNonQuery()

                    ' October 2013 starts in M___1 after one blank. Day 12 falls in S___2 and
                    ' carries H0 instead of the Saturday code H2, so a Saturday cell is overridden
                    ' too. Day 31 ends in J___5, and ten blanks follow.
                    Dim sql11 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','OCTUBRE','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H0','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand11 As New MySqlCommand()
                    sqlCommand11.CommandText = sql11
                    sqlCommand11.CommandType = CommandType.Text
                    sqlCommand11.Connection = form1.dbCon
                    sqlCommand11.ExecuteNonQuery()

                    ' November 2013 opens in V___1 after four blanks, and day 1 there carries H0.
                    ' Day 2 in S___1 keeps H2 and day 3 keeps H0. Day 30 falls in S___5, followed
                    ' by eight blanks.
                    Dim sql12 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','NOVIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand12 As New MySqlCommand()
                    sqlCommand12.CommandText = sql12
                    sqlCommand12.CommandType = CommandType.Text
                    sqlCommand12.Connection = form1.dbCon
                    sqlCommand12.ExecuteNonQuery()

                    ' December 2013 starts in D___1 after six blanks. Day 6 in V___2 and day 25 in
                    ' X___5 carry H0 in weekday columns. Day 31 spills into M___6, with five
                    ' blanks after it.
                    Dim sql13 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2013','DICIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H0','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H0','26','H1','27','H1','28','H2','29','H0','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand13 As New MySqlCommand()
                    sqlCommand13.CommandText = sql13
                    sqlCommand13.CommandType = CommandType.Text
                    sqlCommand13.Connection = form1.dbCon
                    sqlCommand13.ExecuteNonQuery()

                ' In 2014, H0 appears outside the D column on 1 January, 18 April, 1 May, 1
                ' November, and 12 and 25 December. Because 1 November sits in an S cell, that
                ' cell also loses its usual H2.
                Case "2014"
                    ' January 2014 starts in X___1 after two blanks, and day 1 carries H0. Day 6,
                    ' in L___2, keeps H1. Day 31 ends in V___5, and nine blanks follow.
                    Dim sql2 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','ENERO','" & codigo & "','" & nombre & "',' ','H ',' ','H','1','H0','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand2 As New MySqlCommand()
                    sqlCommand2.CommandText = sql2
                    sqlCommand2.CommandType = CommandType.Text
                    sqlCommand2.Connection = form1.dbCon
                    sqlCommand2.ExecuteNonQuery()

                    ' February 2014 opens in S___1 after five blanks, so day 1 carries H2. Its 28
                    ' days end in V___5, leaving 42 − 5 − 28 = 9 blanks.
                    Dim sql3 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','FEBRERO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand3 As New MySqlCommand()
                    sqlCommand3.CommandText = sql3
                    sqlCommand3.CommandType = CommandType.Text
                    sqlCommand3.Connection = form1.dbCon
                    sqlCommand3.ExecuteNonQuery()

                    ' March 2014 starts in S___1 like February, so days 1 to 28 repeat February's
                    ' codes. Days 29 and 30 fill S___5 and D___5, and day 31 moves to L___6 before
                    ' six blanks.
                    Dim sql4 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','MARZO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand4 As New MySqlCommand()
                    sqlCommand4.CommandText = sql4
                    sqlCommand4.CommandType = CommandType.Text
                    sqlCommand4.Connection = form1.dbCon
                    sqlCommand4.ExecuteNonQuery()

                    ' April 2014 begins in M___1 after one blank. Day 18, in V___3, carries H0 in
                    ' a weekday column. Day 30 ends in X___5, with eleven blanks after it.
                    Dim sql5 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','ABRIL','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H0','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand5 As New MySqlCommand()
                    sqlCommand5.CommandText = sql5
                    sqlCommand5.CommandType = CommandType.Text
                    sqlCommand5.Connection = form1.dbCon
                    sqlCommand5.ExecuteNonQuery()

                    ' May 2014 opens in J___1 after three blanks, and day 1 carries H0. Day 31
                    ' lands in S___5 with H2, followed by eight blanks.
                    Dim sql6 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','MAYO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand6 As New MySqlCommand()
                    sqlCommand6.CommandText = sql6
                    sqlCommand6.CommandType = CommandType.Text
                    sqlCommand6.Connection = form1.dbCon
                    sqlCommand6.ExecuteNonQuery()

                    ' June 2014 starts in D___1 after six blanks. Day 30 falls in L___6, leaving
                    ' six blanks, and no weekday cell is overridden.
                    Dim sql7 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','JUNIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand7 As New MySqlCommand()
                    sqlCommand7.CommandText = sql7
                    sqlCommand7.CommandType = CommandType.Text
                    sqlCommand7.Connection = form1.dbCon
                    sqlCommand7.ExecuteNonQuery()

                    ' July 2014 starts in M___1 after one blank. Day 31 ends in J___5 and ten
                    ' blanks follow. Sundays 6, 13, 20 and 27 carry H0.
                    Dim sql8 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','JULIO','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand8 As New MySqlCommand()
                    sqlCommand8.CommandText = sql8
                    sqlCommand8.CommandType = CommandType.Text
                    sqlCommand8.Connection = form1.dbCon
                    sqlCommand8.ExecuteNonQuery()

                    ' August 2014 opens in V___1 after four blanks. Day 31, coded H0, closes week
                    ' five in D___5, and the sixth week is blank.
                    Dim sql9 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','AGOSTO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2','31','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand9 As New MySqlCommand()
                    sqlCommand9.CommandText = sql9
                    sqlCommand9.CommandType = CommandType.Text
                    sqlCommand9.Connection = form1.dbCon
                    sqlCommand9.ExecuteNonQuery()

                    ' September 2014 starts in L___1 with no blanks before it. Day 30 lands in
                    ' M___5 and twelve blanks follow.
                    Dim sql10 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','SEPTIEMBRE','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand10 As New MySqlCommand()
                    sqlCommand10.CommandText = sql10
                    sqlCommand10.CommandType = CommandType.Text
                    sqlCommand10.Connection = form1.dbCon
                    sqlCommand10.ExecuteNonQuery()

                    ' October 2014 starts in X___1 after two blanks. Day 31 ends in V___5, and
                    ' nine blanks complete the grid.
                    Dim sql11 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','OCTUBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ','1','H1','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand11 As New MySqlCommand()
                    sqlCommand11.CommandText = sql11
                    sqlCommand11.CommandType = CommandType.Text
                    sqlCommand11.Connection = form1.dbCon
                    sqlCommand11.ExecuteNonQuery()

                    ' November 2014 opens in S___1 after five blanks. Days 1 and 2 both carry H0,
                    ' so the S cell loses its usual H2. Day 30 ends in D___5, and week six is
                    ' blank.
                    Dim sql12 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','NOVIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand12 As New MySqlCommand()
                    sqlCommand12.CommandText = sql12
                    sqlCommand12.CommandType = CommandType.Text
                    sqlCommand12.Connection = form1.dbCon
                    sqlCommand12.ExecuteNonQuery()

                    ' December 2014 starts in L___1. Day 12 in V___2 and day 25 in J___4 carry H0
                    ' in weekday columns. Day 31 falls in X___5, before eleven blanks.
                    Dim sql13 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2014','DICIEMBRE','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H0','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H0','26','H1','27','H2','28','H0','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand13 As New MySqlCommand()
                    sqlCommand13.CommandText = sql13
                    sqlCommand13.CommandType = CommandType.Text
                    sqlCommand13.Connection = form1.dbCon
                    sqlCommand13.ExecuteNonQuery()

                ' In 2015, H0 appears outside the D column on 1 and 6 January, 3 and 17 April, 1
                ' May, 15 August, and 9 and 25 December. 15 August sits in an S cell. All other
                ' cells follow the 2012 pattern.
                Case "2015"
                    ' January 2015 starts in J___1 after three blanks. Day 1 in J___1 and day 6 in
                    ' M___2 both carry H0. Day 31 lands in S___5 with H2, before eight blanks.
                    Dim sql2 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','ENERO','" & codigo & "','" & nombre & "',' ','H ',' ','H',' ','H ','1','H0','2','H1','3','H2','4','H0','5','H1','6','H0','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand2 As New MySqlCommand()
                    sqlCommand2.CommandText = sql2
                    sqlCommand2.CommandType = CommandType.Text
                    sqlCommand2.Connection = form1.dbCon
                    sqlCommand2.ExecuteNonQuery()

                    ' February 2015 starts in D___1 after six blanks, and its 28 days end in
                    ' S___5, so the grid holds 6 + 28 + 8 = 42 cells.
                    Dim sql3 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','FEBRERO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand3 As New MySqlCommand()
                    sqlCommand3.CommandText = sql3
                    sqlCommand3.CommandType = CommandType.Text
                    sqlCommand3.Connection = form1.dbCon
                    sqlCommand3.ExecuteNonQuery()

                    ' March 2015 starts in D___1 like February, so days 1 to 28 share February's
                    ' codes. Days 29 to 31 fill D___5, L___6 and M___6, and five blanks follow.
                    Dim sql4 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','MARZO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand4 As New MySqlCommand()
                    sqlCommand4.CommandText = sql4
                    sqlCommand4.CommandType = CommandType.Text
                    sqlCommand4.Connection = form1.dbCon
                    sqlCommand4.ExecuteNonQuery()

                    ' April 2015 opens in X___1 after two blanks. Day 3 in V___1 and day 17 in
                    ' V___3 carry H0. Day 30 ends in J___5, before ten blanks.
                    Dim sql5 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','ABRIL','" & codigo & "','" & nombre & "',' ','H ',' ','H ','1','H1','2','H1','3','H0','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H0','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand5 As New MySqlCommand()
                    sqlCommand5.CommandText = sql5
                    sqlCommand5.CommandType = CommandType.Text
                    sqlCommand5.Connection = form1.dbCon
                    sqlCommand5.ExecuteNonQuery()

                    ' May 2015 starts in V___1 after four blanks, and day 1 is coded H0. Day 31,
                    ' coded H0, ends week five, and the sixth week stays blank.
                    Dim sql6 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','MAYO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2','31','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand6 As New MySqlCommand()
                    sqlCommand6.CommandText = sql6
                    sqlCommand6.CommandType = CommandType.Text
                    sqlCommand6.Connection = form1.dbCon
                    sqlCommand6.ExecuteNonQuery()

                    ' June 2015 starts in L___1 without blanks. Day 30 falls in M___5 and twelve
                    ' blanks follow, with no weekday override.
                    Dim sql7 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','JUNIO','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand7 As New MySqlCommand()
                    sqlCommand7.CommandText = sql7
                    sqlCommand7.CommandType = CommandType.Text
                    sqlCommand7.Connection = form1.dbCon
                    sqlCommand7.ExecuteNonQuery()

                    ' July 2015 starts in X___1 after two blank cells. Day 31 reaches V___5, and
                    ' nine blanks complete the 42.
                    Dim sql8 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','JULIO','" & codigo & "','" & nombre & "',' ','H ',' ','H1','1','H1','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand8 As New MySqlCommand()
                    sqlCommand8.CommandText = sql8
                    sqlCommand8.CommandType = CommandType.Text
                    sqlCommand8.Connection = form1.dbCon
                    sqlCommand8.ExecuteNonQuery()

                    ' August 2015 opens in S___1 after five blanks. Day 15, in S___3, carries H0
                    ' instead of H2, next to day 16 in D___3. Day 31 lands in L___6, before six
                    ' blanks.
                    Dim sql9 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','AGOSTO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H0','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand9 As New MySqlCommand()
                    sqlCommand9.CommandText = sql9
                    sqlCommand9.CommandType = CommandType.Text
                    sqlCommand9.Connection = form1.dbCon
                    sqlCommand9.ExecuteNonQuery()

                    ' September 2015 starts in M___1 after one blank. Day 30 ends in X___5 and
                    ' eleven blanks follow.
                    Dim sql10 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','SEPTIEMBRE','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand10 As New MySqlCommand()
                    sqlCommand10.CommandText = sql10
                    sqlCommand10.CommandType = CommandType.Text
                    sqlCommand10.Connection = form1.dbCon
                    sqlCommand10.ExecuteNonQuery()

                    ' October 2015 starts in J___1 after three blanks. Day 12, in L___3, keeps H1.
                    ' Day 31 falls in S___5 with H2, before eight blanks.
                    Dim sql11 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','OCTUBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H1','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand11 As New MySqlCommand()
                    sqlCommand11.CommandText = sql11
                    sqlCommand11.CommandType = CommandType.Text
                    sqlCommand11.Connection = form1.dbCon
                    sqlCommand11.ExecuteNonQuery()

                    ' November 2015 opens in D___1 after six blanks. Day 30 lands in L___6, and
                    ' six blanks follow.
                    Dim sql12 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','NOVIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand12 As New MySqlCommand()
                    sqlCommand12.CommandText = sql12
                    sqlCommand12.CommandType = CommandType.Text
                    sqlCommand12.Connection = form1.dbCon
                    sqlCommand12.ExecuteNonQuery()

                    ' December 2015 starts in M___1 after one blank. Day 9 in X___2 and day 25 in
                    ' V___4 carry H0 in weekday columns. Day 31 ends in J___5, before ten blanks.
                    Dim sql13 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2015','DICIEMBRE','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H0','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H0','26','H2','27','H0','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand13 As New MySqlCommand()
                    sqlCommand13.CommandText = sql13
                    sqlCommand13.CommandType = CommandType.Text
                    sqlCommand13.Connection = form1.dbCon
                    sqlCommand13.ExecuteNonQuery()


                ' In 2016, H0 appears outside the D column only on 1 and 6 January and 15 April.
                ' February is given 29 days, and every other cell follows the 2012 pattern.
                Case "2016"
                    ' January 2016 starts in V___1 after four blanks. Day 1 there and day 6 in
                    ' X___2 carry H0. Day 31 ends week five in D___5, so the sixth week stays
                    ' blank.
                    Dim sql2 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','ENERO','" & codigo & "','" & nombre & "',' ','H ',' ','H',' ','H ',' ','H ','1','H0','2','H2','3','H0','4','H1','5','H1','6','H0','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2','31','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand2 As New MySqlCommand()
                    sqlCommand2.CommandText = sql2
                    sqlCommand2.CommandType = CommandType.Text
                    sqlCommand2.Connection = form1.dbCon
                    sqlCommand2.ExecuteNonQuery()

                    ' February 2016 starts in L___1 and has 29 days, so day 29 lands in L___5 and
                    ' 42 − 29 = 13 blanks follow.
                    Dim sql3 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','FEBRERO','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand3 As New MySqlCommand()
                    sqlCommand3.CommandText = sql3
                    sqlCommand3.CommandType = CommandType.Text
                    sqlCommand3.Connection = form1.dbCon
                    sqlCommand3.ExecuteNonQuery()

                    ' March 2016 starts in M___1 after one blank. Day 31 lands in J___5 and ten
                    ' blanks follow, with no weekday override.
                    Dim sql4 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','MARZO','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand4 As New MySqlCommand()
                    sqlCommand4.CommandText = sql4
                    sqlCommand4.CommandType = CommandType.Text
                    sqlCommand4.Connection = form1.dbCon
                    sqlCommand4.ExecuteNonQuery()

                    ' April 2016 opens in V___1 after four blanks. Day 15, in V___3, carries H0.
                    ' Day 30 falls in S___5 with H2, before eight blanks.
                    Dim sql5 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','ABRIL','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H0','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand5 As New MySqlCommand()
                    sqlCommand5.CommandText = sql5
                    sqlCommand5.CommandType = CommandType.Text
                    sqlCommand5.Connection = form1.dbCon
                    sqlCommand5.ExecuteNonQuery()

                    ' May 2016 starts in D___1 after six blanks. Its 31 days reach M___6, leaving
                    ' five blanks.
                    Dim sql6 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','MAYO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H0','2','H1','3','H1','4','H1','5','H1','6','H1','7','H2','8','H0','9','H1','10','H1','11','H1','12','H1','13','H1','14','H2','15','H0','16','H1','17','H1','18','H1','19','H1','20','H1','21','H2','22','H0','23','H1','24','H1','25','H1','26','H1','27','H1','28','H2','29','H0','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand6 As New MySqlCommand()
                    sqlCommand6.CommandText = sql6
                    sqlCommand6.CommandType = CommandType.Text
                    sqlCommand6.Connection = form1.dbCon
                    sqlCommand6.ExecuteNonQuery()

                    ' June 2016 starts in X___1 after two blanks. Day 30 ends in J___5 and ten
                    ' blanks follow.
                    Dim sql7 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','JUNIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ','1','H1','2','H1','3','H1','4','H2','5','H0','6','H1','7','H1','8','H1','9','H1','10','H1','11','H2','12','H0','13','H1','14','H1','15','H1','16','H1','17','H1','18','H2','19','H0','20','H1','21','H1','22','H1','23','H1','24','H1','25','H2','26','H0','27','H1','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand7 As New MySqlCommand()
                    sqlCommand7.CommandText = sql7
                    sqlCommand7.CommandType = CommandType.Text
                    sqlCommand7.Connection = form1.dbCon
                    sqlCommand7.ExecuteNonQuery()

                    ' July 2016 opens in V___1 after four blanks. Day 31, coded H0, closes week
                    ' five in D___5, and week six is blank.
                    Dim sql8 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','JULIO','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ','1','H1','2','H2','3','H0','4','H1','5','H1','6','H1','7','H1','8','H1','9','H2','10','H0','11','H1','12','H1','13','H1','14','H1','15','H1','16','H2','17','H0','18','H1','19','H1','20','H1','21','H1','22','H1','23','H2','24','H0','25','H1','26','H1','27','H1','28','H1','29','H1','30','H2','31','H0',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand8 As New MySqlCommand()
                    sqlCommand8.CommandText = sql8
                    sqlCommand8.CommandType = CommandType.Text
                    sqlCommand8.Connection = form1.dbCon
                    sqlCommand8.ExecuteNonQuery()

                    ' August 2016 starts in L___1 with no leading blank. Day 31 falls in X___5,
                    ' and eleven blanks follow.
                    Dim sql9 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','AGOSTO','" & codigo & "','" & nombre & "','1','H1','2','H1','3','H1','4','H1','5','H1','6','H2','7','H0','8','H1','9','H1','10','H1','11','H1','12','H1','13','H2','14','H0','15','H1','16','H1','17','H1','18','H1','19','H1','20','H2','21','H0','22','H1','23','H1','24','H1','25','H1','26','H1','27','H2','28','H0','29','H1','30','H1','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand9 As New MySqlCommand()
                    sqlCommand9.CommandText = sql9
                    sqlCommand9.CommandType = CommandType.Text
                    sqlCommand9.Connection = form1.dbCon
                    sqlCommand9.ExecuteNonQuery()

                    ' September 2016 starts in J___1 after three blanks. Day 30 ends in V___5, and
                    ' nine blanks complete the grid.
                    Dim sql10 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','SEPTIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H1','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand10 As New MySqlCommand()
                    sqlCommand10.CommandText = sql10
                    sqlCommand10.CommandType = CommandType.Text
                    sqlCommand10.Connection = form1.dbCon
                    sqlCommand10.ExecuteNonQuery()

                    ' October 2016 opens in S___1 after five blanks. Day 31 spills into L___6,
                    ' leaving six blanks.
                    Dim sql11 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','OCTUBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ','1','H2','2','H0','3','H1','4','H1','5','H1','6','H1','7','H1','8','H2','9','H0','10','H1','11','H1','12','H1','13','H1','14','H1','15','H2','16','H0','17','H1','18','H1','19','H1','20','H1','21','H1','22','H2','23','H0','24','H1','25','H1','26','H1','27','H1','28','H1','29','H2','30','H0','31','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand11 As New MySqlCommand()
                    sqlCommand11.CommandText = sql11
                    sqlCommand11.CommandType = CommandType.Text
                    sqlCommand11.Connection = form1.dbCon
                    sqlCommand11.ExecuteNonQuery()

                    ' November 2016 starts in M___1 after one blank. Day 30 ends in X___5, and
                    ' eleven blanks follow.
                    Dim sql12 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','NOVIEMBRE','" & codigo & "','" & nombre & "',' ','H ','1','H1','2','H1','3','H1','4','H1','5','H2','6','H0','7','H1','8','H1','9','H1','10','H1','11','H1','12','H2','13','H0','14','H1','15','H1','16','H1','17','H1','18','H1','19','H2','20','H0','21','H1','22','H1','23','H1','24','H1','25','H1','26','H2','27','H0','28','H1','29','H1','30','H1',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand12 As New MySqlCommand()
                    sqlCommand12.CommandText = sql12
                    sqlCommand12.CommandType = CommandType.Text
                    sqlCommand12.Connection = form1.dbCon
                    sqlCommand12.ExecuteNonQuery()

                    ' December 2016 starts in J___1 after three blanks. Day 31 lands in S___5 with
                    ' H2, and eight blanks close the 42 cells.
                    Dim sql13 As String = "INSERT INTO " & n_bd & ".calendario(ANO,MES,CODIGO_CALENDARIO,NOMBRE_CALENDARIO,L___1,LN___1,M___1,MN___1,X___1,XN___1,J___1,JN___1,V___1,VN___1,S___1,SN___1,D___1,DN___1,L___2,LN___2,M___2,MN___2,X___2,XN___2,J___2,JN___2,V___2,VN___2,S___2,SN___2,D___2,DN___2,L___3,LN___3,M___3,MN___3,X___3,XN___3,J___3,JN___3,V___3,VN___3,S___3,SN___3,D___3,DN___3,L___4,LN___4,M___4,MN___4,X___4,XN___4,J___4,JN___4,V___4,VN___4,S___4,SN___4,D___4,DN___4,L___5,LN___5,M___5,MN___5,X___5,XN___5,J___5,JN___5,V___5,VN___5,S___5,SN___5,D___5,DN___5,L___6,LN___6,M___6,MN___6,X___6,XN___6,J___6,JN___6,V___6,VN___6,S___6,SN___6,D___6,DN___6) values( '2016','DICIEMBRE','" & codigo & "','" & nombre & "',' ','H ',' ','H ',' ','H ','1','H1','2','H1','3','H2','4','H0','5','H1','6','H1','7','H1','8','H1','9','H1','10','H2','11','H0','12','H1','13','H1','14','H1','15','H1','16','H1','17','H2','18','H0','19','H1','20','H1','21','H1','22','H1','23','H1','24','H2','25','H0','26','H1','27','H1','28','H1','29','H1','30','H1','31','H2',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ',' ','H ')"
                    Dim sqlCommand13 As New MySqlCommand()
                    sqlCommand13.CommandText = sql13
                    sqlCommand13.CommandType = CommandType.Text
                    sqlCommand13.Connection = form1.dbCon
                    sqlCommand13.ExecuteNonQuery()

            End Select
            ' This Close runs after the Select whether or not a case matched, so guardar_nuevo is
            ' always entered with the shared connection closed by this method.
            form1.dbCon.Close()


            ' guardar_nuevo runs only after the listing row and any month rows were written
            ' without an exception. If it throws, the Catch below closes the connection and shows
            ' the same error message.
            guardar_nuevo()

            ' Guardar_como_Nuevo_Calendario is closed last, and only on this path. After any
            ' failure it stays open.
            Guardar_como_Nuevo_Calendario.Close()

        Catch ex As Exception
            ' On any exception the connection is closed; Close does nothing if it was already
            ' closed. The rows executed before the failure are not removed, because no transaction
            ' or delete is issued here.
            form1.dbCon.Close()
            ' The message box shows fixed text. The exception held in ex is neither shown nor
            ' logged, so the failing statement and its cause are not reported.
            MsgBox("Error Guardando Datos")
        End Try
    End Sub

End Class
