Imports MySql.Data.MySqlClient
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared text buffer for each DDL statement. It is overwritten before every ExecuteNonQuery,
    ''' so only the most recent statement text remains after a call.
    ''' </summary>
    Dim sql As String

    Public puerta As String

    ''' <summary>
    ''' Rebuilds the scratch table Acc_temp from accesos, filtered by the user, department, section
    ''' and date selections on listacc. Each matching row is copied one at a time, and then
    ''' showgridacc_nuevo displays the result. There are four cases. A specific user (index not 0)
    ''' is handled first. Otherwise the code checks for a department with no section, then a
    ''' department with a section. When none of these apply, the grid is bound straight to accesos,
    ''' and Acc_temp is left empty.
    ''' </summary>
    Sub showgridacc()
        Dim CMD1 As MySqlCommand
        Dim CMD2 As MySqlCommand
        Dim CMD3 As MySqlCommand
        Dim U_cdepart As String
        Dim U_csecc As String
        Dim P_coduser As String
        Dim P_nombre As String
        Dim H_fecha As String
        Dim H_hora As String
        Dim H_resultado As String
        Dim H_puerta As String
        Dim conta As Integer = 1
        ' Every DDL and INSERT statement below uses this one name, so showgridacc_nuevo's SELECT
        ' must name the same table.
        Dim tablaaccesos As String = "Acc_temp"


        ' The drop runs inside an empty Try. When Acc_temp does not exist yet, as on a first run,
        ' the error is swallowed and the rebuild goes ahead. Any other failure here, including a
        ' failed Open, is silently ignored as well.
        Try
            ' A MySqlConnection that is already open throws if Open is called again. Closing it
            ' first lets this shared connection be reused whatever state an earlier call left it
            ' in. The Nothing test only guards Close, so dbCon must already have been created.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd As New MySqlCommand
            cmd.CommandText = "drop table " & tablaaccesos
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon
            cmd.ExecuteNonQuery()
            dbCon.Close()
        Catch
        End Try


        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        ' From here on the Open and the DDL are outside any Try, so a failure propagates to the
        ' caller and the grid is not refreshed.
        dbCon.Open()

        'crear la tablaaccesos filtrada
        sql = "CREATE TABLE `" & tablaaccesos & "` (  `id` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
        ' The table is created with only the auto-increment id; each later ALTER appends one
        ' column. The final column order is id, codusuario, usuario, Fecha, Hora, Puerta,
        ' Resultado. That is the column order SELECT * returns when the grid is filled.
        Dim comando444 As New MySqlCommand()
        comando444.CommandText = sql
        comando444.CommandType = CommandType.Text
        comando444.Connection = dbCon
        comando444.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"
        Dim comando1 As New MySqlCommand()
        comando1.CommandText = sql
        comando1.CommandType = CommandType.Text
        comando1.Connection = dbCon
        comando1.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `usuario` varchar(140) NULL DEFAULT NULL;"
        Dim comando2 As New MySqlCommand()
        comando2.CommandText = sql
        comando2.CommandType = CommandType.Text
        comando2.Connection = dbCon
        comando2.ExecuteNonQuery()

        ' Fecha and Hora are stored as varchar(40), so whatever the source columns hold is copied
        ' in as text.
        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Fecha` varchar(40) NULL DEFAULT NULL;"
        Dim comando3 As New MySqlCommand()
        comando3.CommandText = sql
        comando3.CommandType = CommandType.Text
        comando3.Connection = dbCon
        comando3.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Hora` varchar(40) NULL DEFAULT NULL;"
        Dim comando4 As New MySqlCommand()
        comando4.CommandText = sql
        comando4.CommandType = CommandType.Text
        comando4.Connection = dbCon
        comando4.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Puerta` varchar(40) NULL DEFAULT NULL;"
        Dim comando5 As New MySqlCommand()
        comando5.CommandText = sql
        comando5.CommandType = CommandType.Text
        comando5.Connection = dbCon
        comando5.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Resultado` varchar(40) NULL DEFAULT NULL;"
        Dim comando6 As New MySqlCommand()
        comando6.CommandText = sql
        comando6.CommandType = CommandType.Text
        comando6.Connection = dbCon
        comando6.ExecuteNonQuery()


        'control para acceso a la puerta indicada

        With listacc


            ' cm3 is bound to dbCon and reused in every branch. Its text and parameters are set
            ' just before each execution.
            Dim cm3 As New MySqlCommand
            cm3.Connection = dbCon

            ' Takes the leading code from the list item text, up to the first space. For example,
            ' "17 Ana Ruiz" is scanned until position 3 is the space, so Mid(text, 1, 2) gives
            ' "17". If the text holds no space, P_coduser is never assigned. If no item is
            ' selected, ToString on Nothing throws. All three lists therefore need a selection,
            ' even in branches that do not use them.
            Dim a3 As Integer = Len(.usuarioslistados.SelectedItem.ToString)
            Dim co3 As Integer
            For co3 = 1 To a3
                Dim ccar3 As String = Mid(.usuarioslistados.SelectedItem.ToString, co3, 1)
                If ccar3 = " " Then
                    P_coduser = Mid(.usuarioslistados.SelectedItem.ToString, 1, co3 - 1)
                    Exit For
                End If
            Next

            ' Same first-space parse for the department list; the result is used as the
            ' @departamento filter on USUARIOS.
            Dim a As Integer = Len(listacc.dep.SelectedItem.ToString)
            Dim c As Integer
            For c = 1 To a
                Dim cc As String = Mid(listacc.dep.SelectedItem.ToString, c, 1)
                If cc = " " Then
                    U_cdepart = Mid(listacc.dep.SelectedItem.ToString, 1, c - 1)
                    Exit For
                End If
            Next

            ' Same first-space parse for the section list; the result is used only when both
            ' department and section are chosen.
            Dim b As Integer = Len(listacc.sec.SelectedItem.ToString)

            Dim d As Integer
            For d = 1 To b
                Dim cd As String = Mid(listacc.sec.SelectedItem.ToString, d, 1)
                If cd = " " Then
                    U_csecc = Mid(listacc.sec.SelectedItem.ToString, 1, d - 1)
                    Exit For
                End If
            Next

            ' Index 0 of the user list sends control to the department and section filters; any
            ' other index filters accesos by that single user code.
            If (.usuarioslistados.SelectedIndex <> 0) Then
                ' Both bounds are passed as the raw Text of the two date fields. BETWEEN is
                ' inclusive, and the comparison depends on how fecha is stored matching the text
                ' typed in those fields.
                cm3.CommandText = "SELECT * FROM accesos where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                cm3.Parameters.AddWithValue("@codusuario", P_coduser)
                cm3.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
                cm3.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)

                ' dbCon was left open after the DDL. It is closed and reopened here so cm3 starts
                ' on a connection with no pending results.
                If Not dbCon Is Nothing Then
                    dbCon.Close()
                End If
                dbCon.Open()
                Dim reader3 As IDataReader
                Try
                    ' If the query fails, the message goes to ListBox1 and the method returns.
                    ' Acc_temp stays created but empty, and showgridacc_nuevo is not called.
                    reader3 = cm3.ExecuteReader
                Catch
                    ListBox1.Items.Add("Error " & Err.Description)
                    Exit Sub
                End Try
                ' While this reader is open it holds dbCon busy, and MySQL cannot run another
                ' command on a connection with an open reader. The inserts therefore go through
                ' the separate connection dbCon2.
                While reader3.Read


                    ' Each field is assigned straight to a String. A NULL in any of these six
                    ' columns raises a cast exception, and no Try catches it here.
                    P_nombre = reader3("usuario")
                    P_coduser = reader3("codusuario")
                    H_fecha = reader3("fecha")
                    H_hora = reader3("hora")
                    H_resultado = reader3("resultado")
                    H_puerta = reader3("puerta")

                    ' dbCon2 is opened and closed once per copied row, so N matching rows cost N
                    ' open/insert/close rounds.
                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()


                    Dim comandoins As New MySqlCommand
                    ' The values are sent as parameters, while the table name is concatenated.
                    ' Column names differ only in case from the ADD COLUMN statements, and MySQL
                    ' column names are matched without regard to case.
                    comandoins.CommandText = "INSERT INTO `" & tablaaccesos & "`(codusuario,usuario,Fecha,hora,puerta,resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                    comandoins.Parameters.AddWithValue("@codusuario", P_coduser)
                    comandoins.Parameters.AddWithValue("@usuario", P_nombre)
                    comandoins.Parameters.AddWithValue("@fecha", H_fecha)
                    comandoins.Parameters.AddWithValue("@hora", H_hora)
                    comandoins.Parameters.AddWithValue("@puerta", H_puerta)
                    comandoins.Parameters.AddWithValue("@resultado", H_resultado)
                    comandoins.CommandType = CommandType.Text
                    comandoins.Connection = dbCon2
                    comandoins.ExecuteNonQuery()
                    dbCon2.Close()
                End While
                ' The reader is closed before its connection, the reverse of the order they were
                ' opened.
                reader3.Close()
                reader3 = Nothing
                dbCon.Close()

            Else
                'control de quien accede a la dependencia y a la seccion seleccionada
                If (listacc.dep.SelectedIndex <> 0) And (listacc.sec.SelectedIndex = 0) Then


                    ' Three connections are open at once: dbCon3 holds the USUARIOS reader, dbCon
                    ' holds each user's accesos reader, and dbCon2 receives the inserts. Each
                    ' nested reader needs its own connection.
                    If Not dbCon3 Is Nothing Then
                        dbCon3.Close()
                    End If
                    dbCon3.Open()
                    CMD2 = New MySqlCommand
                    CMD2.Connection = dbCon3

                    ' Only id is read from the selected columns. It is matched against
                    ' accesos.codusuario below.
                    CMD2.CommandText = "SELECT id,nombre,apellidos FROM USUARIOS where (departamento = @departamento)"
                    CMD2.Parameters.AddWithValue("@departamento", U_cdepart)
                    CMD2.CommandType = CommandType.Text
                    Dim reader2 As IDataReader

                    Try
                        reader2 = CMD2.ExecuteReader
                    Catch
                        ListBox1.Items.Add("Error " & Err.Description)
                        Exit Sub
                    End Try


                    While reader2.Read

                        ' This overwrites the code parsed from the user list, which this branch
                        ' does not use.
                        P_coduser = reader2("id")


                        'consulta de registros en accesos con codigo de usuario seleccionado
                        cm3.CommandText = "SELECT * FROM accesos where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                        ' cm3 is reused for every user, so its parameters are cleared first.
                        ' Without this, each user's query would carry its own three values plus
                        ' those added for the users before.
                        cm3.Parameters.Clear()
                        cm3.Parameters.AddWithValue("@codusuario", P_coduser)
                        cm3.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
                        cm3.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
                        ' dbCon is reopened for each user. This also discards anything the
                        ' previous user's reader left behind.
                        If Not dbCon Is Nothing Then
                            dbCon.Close()
                        End If
                        dbCon.Open()

                        Dim reader3 As IDataReader
                        Try
                            ' A failure on any user's query stops the whole copy. Rows already
                            ' inserted for earlier users remain in Acc_temp, but the grid is not
                            ' reloaded.
                            reader3 = cm3.ExecuteReader
                        Catch
                            ListBox1.Items.Add("Error " & Err.Description)
                            Exit Sub
                        End Try

                        While reader3.Read


                            P_nombre = reader3("usuario")
                            P_coduser = reader3("codusuario")
                            H_fecha = reader3("fecha")
                            H_hora = reader3("hora")
                            H_resultado = reader3("resultado")
                            H_puerta = reader3("puerta")

                            If Not dbCon2 Is Nothing Then
                                dbCon2.Close()
                            End If
                            dbCon2.Open()


                            Dim comandoins As New MySqlCommand
                            comandoins.CommandText = "INSERT INTO `" & tablaaccesos & "`(codusuario,usuario,Fecha,hora,puerta,resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                            comandoins.Parameters.AddWithValue("@codusuario", P_coduser)
                            comandoins.Parameters.AddWithValue("@usuario", P_nombre)
                            comandoins.Parameters.AddWithValue("@fecha", H_fecha)
                            comandoins.Parameters.AddWithValue("@hora", H_hora)
                            comandoins.Parameters.AddWithValue("@puerta", H_puerta)
                            comandoins.Parameters.AddWithValue("@resultado", H_resultado)
                            comandoins.CommandType = CommandType.Text
                            comandoins.Connection = dbCon2
                            comandoins.ExecuteNonQuery()
                            dbCon2.Close()
                        End While
                        ' The inner reader is closed before the next USUARIOS row is read, so
                        ' dbCon is free for the next user's query.
                        reader3.Close()
                        reader3 = Nothing
                        dbCon.Close()
                    End While
                    ' Reached after every user in the department has been processed. dbCon3 is
                    ' closed only at this point because the outer reader needed it until now.
                    reader2.Close()
                    reader2 = Nothing
                    dbCon3.Close()


                Else
                    ' Department and section are both chosen. This follows the same per-user copy
                    ' as the department-only branch, but USUARIOS is also filtered by section.
                    If (listacc.dep.SelectedIndex <> 0) And (listacc.sec.SelectedIndex <> 0) Then
                        If Not dbCon3 Is Nothing Then
                            dbCon3.Close()
                        End If
                        dbCon3.Open()
                        CMD2 = New MySqlCommand
                        CMD2.Connection = dbCon3

                        CMD2.CommandText = "SELECT id,nombre,apellidos FROM USUARIOS where (departamento = @departamento) and ( seccion = @seccion)"
                        CMD2.Parameters.AddWithValue("@departamento", U_cdepart)
                        ' U_csecc comes from the first-space parse of the section list item.
                        CMD2.Parameters.AddWithValue("@seccion", U_csecc)
                        CMD2.CommandType = CommandType.Text
                        Dim reader2 As IDataReader
                        Try
                            reader2 = CMD2.ExecuteReader
                        Catch err_reader2 As Exception
                            ListBox1.Items.Add("Error " & Err.Description)
                            Exit Sub
                        End Try
                        ' For each user of that department and section, the same date-filtered
                        ' copy into Acc_temp is repeated.
                        While reader2.Read

                            P_coduser = reader2("id")

                            'consulta de registros en accesos con codigo de usuario seleccionado

                            cm3.CommandText = "SELECT * FROM accesos where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
                            ' Cleared for the same reason as in the department-only branch: each
                            ' user's query must carry only that user's code and the two dates.
                            cm3.Parameters.Clear()
                            cm3.Parameters.AddWithValue("@codusuario", P_coduser)
                            cm3.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
                            cm3.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
                            If Not dbCon Is Nothing Then
                                dbCon.Close()
                            End If
                            dbCon.Open()
                            Dim reader3 As IDataReader
                            Try
                                reader3 = cm3.ExecuteReader
                            Catch err_reader3 As Exception
                                ListBox1.Items.Add("Error " & Err.Description)
                                Exit Sub
                            End Try

                            While reader3.Read


                                P_nombre = reader3("usuario")
                                ' codusuario is taken back from the accesos row itself, so the
                                ' inserted value is exactly what accesos stores.
                                P_coduser = reader3("codusuario")
                                H_fecha = reader3("fecha")
                                H_hora = reader3("hora")
                                H_resultado = reader3("resultado")
                                H_puerta = reader3("puerta")

                                If Not dbCon2 Is Nothing Then
                                    dbCon2.Close()
                                End If
                                dbCon2.Open()


                                Dim comandoins As New MySqlCommand
                                comandoins.CommandText = "INSERT INTO `" & tablaaccesos & "`(codusuario,usuario,Fecha,hora,puerta,resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                                comandoins.Parameters.AddWithValue("@codusuario", P_coduser)
                                comandoins.Parameters.AddWithValue("@usuario", P_nombre)
                                comandoins.Parameters.AddWithValue("@fecha", H_fecha)
                                comandoins.Parameters.AddWithValue("@hora", H_hora)
                                comandoins.Parameters.AddWithValue("@puerta", H_puerta)
                                comandoins.Parameters.AddWithValue("@resultado", H_resultado)
                                comandoins.CommandType = CommandType.Text
                                comandoins.Connection = dbCon2
                                comandoins.ExecuteNonQuery()
                                dbCon2.Close()
                            End While
                            ' The inner reader and dbCon are released before the next user row.
                            ' Only then can cm3 execute again.
                            reader3.Close()
                            reader3 = Nothing
                            dbCon.Close()
                        End While
                        ' The outer loop has finished, so the USUARIOS reader and dbCon3 are
                        ' released.
                        reader2.Close()
                        reader2 = Nothing
                        dbCon3.Close()

                        'fin de consulta de accesos con lista de seccion

                    Else

                        'acceso total a todas las secciones y deptos


                        If Not dbCon8 Is Nothing Then
                            dbCon8.Close()
                        End If
                        ' When no user or department is chosen, every access in the date range is
                        ' loaded directly, with no copy into Acc_temp.
                        dbCon8.Open()
                        Dim CMD8 As New MySqlCommand
                        CMD8.Connection = dbCon8
                        CMD8.CommandText = "SELECT * FROM accesos where fecha between @fecha1 And @fecha2"
                        CMD8.Parameters.AddWithValue("@fecha1", .fechalistados1.Text)
                        CMD8.Parameters.AddWithValue("@fecha2", .fechalistados2.Text)
                        CMD8.CommandType = CommandType.Text
                        CMD8.Connection = dbCon8
                        ' Fill returns the connection to the state it found it in. Because dbCon8
                        ' is already open, it stays open until the explicit Close below.
                        Dim da8 As New MySqlDataAdapter(CMD8)
                        Dim ds8 As New DataSet
                        da8.Fill(ds8)
                        ' The grid is bound to the first table's DefaultView, with the columns
                        ' exactly as accesos returns them.
                        .DataGrid4.DataSource = ds8.Tables(0).DefaultView
                        dbCon8.Close()
                        ' Returning here skips showgridacc_nuevo. Otherwise it would replace this
                        ' result with the empty Acc_temp.
                        Exit Sub

                    End If
                End If
            End If

        End With
        ' Lets the form process pending messages, such as repaints, after the row-by-row copy and
        ' before the grid is reloaded.
        Application.DoEvents()
        ' Reached only in the three filtered branches, after Acc_temp holds the copied rows.
        showgridacc_nuevo()

    End Sub

    ''' <summary>
    ''' Same rebuild of Acc_temp as showgridacc, but for a single user taken from listusu. It
    ''' filters by the code typed in .cod and the two Afechalistados dates, then hands off to
    ''' showgridacc_nuevo_usu for display.
    ''' </summary>
    Sub showgridacc_usu()

        Dim P_coduser As String
        Dim P_nombre As String
        Dim H_fecha As String
        Dim H_hora As String
        Dim H_resultado As String
        Dim H_puerta As String
        Dim conta As Integer = 1
        Dim tablaaccesos As String = "Acc_temp"

        ' As in showgridacc, the drop failing when Acc_temp is absent is swallowed, so the
        ' creation below always starts from a fresh table.
        Try
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim cmd As New MySqlCommand
            cmd.CommandText = "drop table " & tablaaccesos
            cmd.CommandType = CommandType.Text
            cmd.Connection = dbCon
            cmd.ExecuteNonQuery()
            dbCon.Close()
        Catch
        End Try


        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        'crear la tablaaccesos filtrada
        sql = "CREATE TABLE `" & tablaaccesos & "` (  `id` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
        Dim comando444 As New MySqlCommand()
        comando444.CommandText = sql
        comando444.CommandType = CommandType.Text
        comando444.Connection = dbCon
        comando444.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"
        Dim comando1 As New MySqlCommand()
        comando1.CommandText = sql
        comando1.CommandType = CommandType.Text
        comando1.Connection = dbCon
        comando1.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `usuario` varchar(140) NULL DEFAULT NULL;"
        Dim comando2 As New MySqlCommand()
        comando2.CommandText = sql
        comando2.CommandType = CommandType.Text
        comando2.Connection = dbCon
        comando2.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Fecha` varchar(40) NULL DEFAULT NULL;"
        Dim comando3 As New MySqlCommand()
        comando3.CommandText = sql
        comando3.CommandType = CommandType.Text
        comando3.Connection = dbCon
        comando3.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Hora` varchar(40) NULL DEFAULT NULL;"
        Dim comando4 As New MySqlCommand()
        comando4.CommandText = sql
        comando4.CommandType = CommandType.Text
        comando4.Connection = dbCon
        comando4.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Puerta` varchar(40) NULL DEFAULT NULL;"
        Dim comando5 As New MySqlCommand()
        comando5.CommandText = sql
        comando5.CommandType = CommandType.Text
        comando5.Connection = dbCon
        comando5.ExecuteNonQuery()

        sql = "ALTER TABLE `" & tablaaccesos & "` ADD COLUMN `Resultado` varchar(40) NULL DEFAULT NULL;"
        Dim comando6 As New MySqlCommand()
        comando6.CommandText = sql
        comando6.CommandType = CommandType.Text
        comando6.Connection = dbCon
        comando6.ExecuteNonQuery()


        'control para acceso a la puerta indicada

        With listusu

            ' cm3 runs once here, so its parameters are added without a Clear.
            Dim cm3 As New MySqlCommand
            cm3.Connection = dbCon

            cm3.CommandText = "SELECT * FROM accesos where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2)"
            ' The code is taken exactly as typed. Unlike showgridacc, it is not cut at the first
            ' space.
            cm3.Parameters.AddWithValue("@codusuario", .cod.Text)
            cm3.Parameters.AddWithValue("@fecha1", .Afechalistados1.Text)
            cm3.Parameters.AddWithValue("@fecha2", .Afechalistados2.Text)

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim reader3 As IDataReader

            Try
                ' On failure the error is logged to ListBox1, the method returns, and the display
                ' step below is skipped.
                reader3 = cm3.ExecuteReader
            Catch
                ListBox1.Items.Add("Error " & Err.Description)
                Exit Sub
            End Try
            ' The inserts use dbCon2 for the same reason as in showgridacc: the open reader keeps
            ' dbCon busy.
            While reader3.Read

                ' Each field is assigned straight to a String, so a NULL in any of these six
                ' columns raises a cast exception that is not caught.
                P_nombre = reader3("usuario")
                P_coduser = reader3("codusuario")
                H_fecha = reader3("fecha")
                H_hora = reader3("hora")
                H_resultado = reader3("resultado")
                H_puerta = reader3("puerta")

                If Not dbCon2 Is Nothing Then
                    dbCon2.Close()
                End If
                dbCon2.Open()

                Dim comandoins As New MySqlCommand
                comandoins.CommandText = "INSERT INTO `" & tablaaccesos & "`(codusuario,usuario,Fecha,hora,puerta,resultado) values(@codusuario,@usuario,@fecha,@hora,@puerta,@resultado)"
                comandoins.Parameters.AddWithValue("@codusuario", P_coduser)
                comandoins.Parameters.AddWithValue("@usuario", P_nombre)
                comandoins.Parameters.AddWithValue("@fecha", H_fecha)
                comandoins.Parameters.AddWithValue("@hora", H_hora)
                comandoins.Parameters.AddWithValue("@puerta", H_puerta)
                comandoins.Parameters.AddWithValue("@resultado", H_resultado)
                comandoins.CommandType = CommandType.Text
                comandoins.Connection = dbCon2
                comandoins.ExecuteNonQuery()
                dbCon2.Close()

            End While
            ' The reader is closed and then dbCon, only after every row has been copied.
            reader3.Close()
            reader3 = Nothing
            dbCon.Close()


        End With

        Application.DoEvents()
        ' Display of this user's copy is left to showgridacc_nuevo_usu.
        showgridacc_nuevo_usu()


    End Sub
    ''' <summary>
    ''' Reads all of the scratch table into a DataSet and binds it to listacc.DataGrid4. This
    ''' replaces whatever that grid showed before. It depends on showgridacc having just rebuilt and
    ''' filled the table.
    ''' </summary>
    Sub showgridacc_nuevo()

        Dim conta As Integer = 1
        With listacc
            ' Same close-then-open pattern, so this works whether dbCon was left open or closed.
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()
            Dim CMD8 As New MySqlCommand
            CMD8.Connection = dbCon
            CMD8.CommandText = "SELECT * FROM acc_temp;"
            CMD8.CommandType = CommandType.Text
            CMD8.Connection = dbCon
            Dim da8 As New MySqlDataAdapter(CMD8)
            Dim ds8 As New DataSet
            ' A DataSet filled with a single SELECT holds exactly one table, which is why
            ' Tables(0) is used.
            da8.Fill(ds8)
            .DataGrid4.DataSource = ds8.Tables(0).DefaultView
            ' The bound DefaultView stays usable after Close because the rows are already held in
            ' memory by the DataSet.
            dbCon.Close()
        End With


    End Sub


End Class
