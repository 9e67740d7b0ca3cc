' Reads and writes the MySQL database behind several forms. It builds a per-user incidence report
' in a scratch table, shows it in a grid with a total of hours, lists employees with an open
' ("Iniciada") incidence and their incidence descriptions, lists temporary incidences from the
' current minute onward, counts open incidences, saves a weekly schedule and fills a schedule
' picker. The methods share the connections dbCon, dbCon2 and dbCon4 and the field tabla, and each
' one closes and reopens the connection it uses before querying. When an extra lookup is needed
' for each row of an outer reader, it runs on dbCon2, because dbCon is still busy with that
' reader. creartablatinc_USU fills temporalinc and then calls showgrid6_USU itself, so the grid
' always reads the freshly built rows.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drops and rebuilds temporalinc, then copies each incidencias row matching the user code and
    ''' date range on listusu, adding up each row's duration in horas. It then shows the table in
    ''' listusu's grid and writes the total. The table creation and every ALTER run outside any Try,
    ''' so a failure there goes straight to the caller.
    ''' </summary>
    Public Sub creartablatinc_USU()
        ' Never assigned before the loop, so it starts at DateTime.MinValue and acts as an
        ' accumulator of hours, minutes and seconds.
        Dim horas As DateTime

        ' Closing first puts the connection in a known closed state, since calling Open on a
        ' connection that is already open throws.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        ' Shown while the report is built and hidden at the end; the early Exit Sub after a failed
        ' query leaves it visible.
        listusu.LABELPROCE.Visible = True

        ' tabla is a shared field; the INSERT inside the loop below builds its SQL from the same
        ' value.
        tabla = "temporalinc"

        ' The empty Catch lets the first run, when the table does not exist yet, continue on to
        ' CREATE TABLE.
        Try
            Dim Comm1 As New MySqlCommand

            Comm1.CommandText = "drop table " & tabla
            Comm1.CommandType = CommandType.Text
            Comm1.Connection = dbCon
            Comm1.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        dbCon.Close()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim fech As String = Format(Now.Date, "yyyy/mm/dd")



        Dim sSQL As String
        ' The table starts with only the auto-increment id; each report column is added by its own
        ' ALTER below. All of them are varchar(40), so dates and times are stored as the text CStr
        ' produces.
        sSQL = "CREATE TABLE `" & tabla & "` (  `id` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
        Dim myCommand As New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `usuario` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `fecha` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `incidencia` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `Entrada` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `Salida` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `Horas_de_Incidencia` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        sSQL = "ALTER TABLE `" & tabla & "` ADD COLUMN `Estado` varchar(40) NULL DEFAULT NULL;"

        myCommand = New MySqlCommand()
        myCommand.CommandText = sSQL
        myCommand.CommandType = CommandType.Text
        myCommand.Connection = dbCon
        myCommand.ExecuteNonQuery()

        dbCon.Close()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim myCom As New MySqlCommand()

        myCom.Connection = dbCon
        ' BETWEEN includes both bounds. The bounds are the text of listusu's two date fields,
        ' passed exactly as typed.
        myCom.CommandText = "SELECT * FROM incidencias where codusuario = @codusuario and fecha between @fecha1 And @fecha2"
        myCom.Parameters.AddWithValue("@codusuario", listusu.cod.Text)
        myCom.Parameters.AddWithValue("@fecha1", listusu.fechalistadosemp1.Text)
        myCom.Parameters.AddWithValue("@fecha2", listusu.fechalistadosemp2.Text)
        myCom.CommandType = CommandType.Text

        Dim myReader As IDataReader
        Try
            ' On failure a notification is recorded and the method stops, so temporalinc stays
            ' empty and no total is written.
            myReader = myCom.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While (myReader.Read() = True)

            ' Reset on each row so that a row with a null or missing estado stores an empty state
            ' instead of the previous row's.
            estadoinc = ""

            ' Assigning a null column to a String throws, and these three reads are not guarded,
            ' so a null usuario, incidencia or fecha ends the whole loop with an exception.
            Dim usuario As String = myReader("usuaRIO")
            Dim incidencia As String = myReader("incidencia")
            Dim fechas As DateTime = myReader("fecha")
            ' Defaults to the current time of day, so an incidence whose Hora_final is null (the
            ' read below throws and is caught) is measured up to now.
            Dim hora_final As DateTime = Now.ToShortTimeString
            Try
                estadoinc = myReader("estado")
            Catch ex As Exception

            End Try

            ' Not guarded, so every matching row must have a non-null hora_inicio.
            Dim hora_inicio As DateTime = myReader("hora_inicio")

            Try
                hora_final = myReader("Hora_final")
            Catch ex As Exception

            End Try


            Dim horasincidencia As DateTime

            ' If sTiempo throws, horasincidencia keeps its default of midnight on
            ' DateTime.MinValue and adds zero to the total.
            Try
                horasincidencia = sTiempo(hora_inicio, hora_final)
            Catch ex As Exception

            End Try


            ' Only the time-of-day parts of the result are added, so any day part is dropped. A
            ' result of 02:30:15 adds 2 hours, 30 minutes and 15 seconds.
            horas = horas.AddHours(horasincidencia.Hour)
            horas = horas.AddMinutes(horasincidencia.Minute)
            horas = horas.AddSeconds(horasincidencia.Second)


            ' A second connection is needed because dbCon still holds the open reader, and one
            ' connection cannot run another command while a reader is open on it.
            If Not dbCon2 Is Nothing Then
                dbCon2.Close()
            End If
            dbCon2.Open()

            Dim sSQL2 As String
            sSQL2 = "INSERT INTO " & tabla & " (codusuario,usuario,fecha,incidencia, entrada,salida, horas_de_incidencia,estado) values(@codusuario, @usuario, @fecha, @incidencia, @entrada, @salida, @horas, @estado)"
            Dim myCommand2 As New MySqlCommand()
            myCommand2.CommandText = sSQL2
            myCommand2.CommandType = CommandType.Text
            myCommand2.Connection = dbCon2
            ' The code comes from the form filter and not from the row, which is the same value
            ' because the SELECT filtered on it.
            myCommand2.Parameters.AddWithValue("@codusuario", listusu.cod.Text)
            myCommand2.Parameters.AddWithValue("@usuario", usuario)
            ' CStr formats with the current culture, so the stored text follows the machine's
            ' regional settings.
            myCommand2.Parameters.AddWithValue("@fecha", CStr(fechas))
            myCommand2.Parameters.AddWithValue("@incidencia", incidencia)
            myCommand2.Parameters.AddWithValue("@entrada", CStr(hora_inicio))
            myCommand2.Parameters.AddWithValue("@salida", CStr(hora_final))
            ' horasincidencia lies on the first day of year 1, and CStr on such a Date in Visual
            ' Basic shows only the time part.
            myCommand2.Parameters.AddWithValue("@horas", CStr(horasincidencia))
            myCommand2.Parameters.AddWithValue("@estado", estadoinc)


            myCommand2.ExecuteNonQuery()

            dbCon2.Close()

        End While
        myReader.Close()

        myReader = Nothing
        dbCon.Close()

        ' Called after every insert, because the grid reads temporalinc as it stands at that
        ' moment.
        showgrid6_USU()
        ' horas counts up from DateTime.MinValue, so the elapsed span gives the whole hour count.
        Dim totalinc As TimeSpan = horas - DateTime.MinValue
        ' For example, 27 h 5 min 3 s accumulated gives TotalHours 27.08…, floored to 27, and the
        ' text "27:05:03". The hours are not zero-padded and can go past 24.
        listusu.Label110.Text = "Total Horas en Incidencias: " & Math.Floor(totalinc.TotalHours) & ":" & totalinc.Minutes.ToString("00") & ":" & totalinc.Seconds.ToString("00")
        listusu.LABELPROCE.Visible = False
    End Sub
    ''' <summary>
    ''' Loads all of temporalinc into Listadoinci.DataGrid4, the same way showgrid6_USU does for
    ''' listusu.
    ''' </summary>
    Private Sub showgrid6()

        Dim file As Listadoinci = Listadoinci

        Dim mysql As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        mysql.Connection = dbCon
        mysql.CommandText = "SELECT * FROM temporalinc"

        mysql.CommandType = CommandType.Text

        mysql.Connection = dbCon

        ' Closing before Fill is harmless, because a data adapter opens a closed connection for
        ' the fill and closes it again afterwards.
        dbCon.Close()
        Dim mp As New MySqlDataAdapter(mysql)


        Dim ds As New DataSet()
        Try
            mp.Fill(ds)
            ' The SELECT returns one result set, so Tables(0) holds all the rows; binding to its
            ' DefaultView lets the grid sort without changing the table.
            file.DataGrid4.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()

    End Sub
    ''' <summary>
    ''' Fills listusu.IDATAGRID4 from temporalinc. Errors during the fill are recorded as
    ''' notifications and leave the grid unchanged.
    ''' </summary>
    Private Sub showgrid6_USU()

        Dim file As listusu = listusu

        Dim mysql As New MySqlCommand
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        mysql.Connection = dbCon
        mysql.CommandText = "SELECT * FROM temporalinc"

        mysql.CommandType = CommandType.Text

        mysql.Connection = dbCon

        dbCon.Close()
        Dim mp As New MySqlDataAdapter(mysql)


        Dim ds As New DataSet()
        Try
            mp.Fill(ds)
            file.IDATAGRID4.DataSource = ds.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try
        dbCon.Close()

    End Sub

    ''' <summary>
    ''' Counts the incidencias rows whose estado is exactly "Iniciada", reading every row and
    ''' comparing on the client side. It uses its own connection, dbCon4.
    ''' </summary>
    Public Function numero_empleadosincidencia() As Integer
        If Not dbCon4 Is Nothing Then
            dbCon4.Close()
        End If
        dbCon4.Open()

        Dim myCom2 As New MySqlCommand

        myCom2.Connection = dbCon4
        myCom2.CommandText = "SELECT * FROM incidencias"
        myCom2.CommandType = CommandType.Text

        Dim myReader2 As IDataReader
        Try
            myReader2 = myCom2.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            ' Exit Function returns the Integer default, so a failed query reports 0 open
            ' incidences.
            Exit Function
        End Try

        Dim cont As Integer
        Dim Estado As String


        While (myReader2.Read() = True)

            Estado = ""
            ' A null estado throws on assignment and is caught, which leaves "" and keeps the row
            ' out of the count.
            Try
                Estado = myReader2("estado")
            Catch ex As Exception

            End Try

            If Estado = "Iniciada" Then
                cont = cont + 1
            End If

        End While
        myReader2.Close()

        myReader2 = Nothing
        dbCon4.Close()
        numero_empleadosincidencia = cont
    End Function
    ''' <summary>
    ''' Fills empleinci.ListBox1 with one "user&lt;Tab&gt;description" line for each open incidence.
    ''' The description is looked up in tipos_incidencia by the id stored in incidencias.incidencia.
    ''' A row with no matching type adds no line, and several matches add several lines.
    ''' </summary>
    Public Sub empleadosincidencia()
        Dim ancho As String = "0,80"
        Dim cabecera As String = "Empleado,Incidencia"


        With empleinci.ListBox1

            ' Cleared first so that repeated calls replace the list instead of appending to it.
            .Items.Clear()
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim myCom As New MySqlCommand

            myCom.Connection = dbCon
            myCom.CommandText = "SELECT * FROM incidencias"
            myCom.CommandType = CommandType.Text

            Dim myReader As IDataReader
            Try
                myReader = myCom.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Sub
            End Try

            Dim cont As String
            Dim Estado As String


            While (myReader.Read() = True)

                Estado = ""

                Try
                    Estado = myReader("estado")
                Catch ex As Exception

                End Try

                If Estado = "Iniciada" Then

                    ' Opened and closed again for each open incidence, because dbCon is busy with
                    ' the outer reader for the whole loop.
                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()

                    Dim myCom2 As New MySqlCommand

                    myCom2.Connection = dbCon2
                    myCom2.CommandText = "SELECT * FROM tipos_incidencia where id = @id;"
                    myCom2.Parameters.AddWithValue("@id", myReader("incidencia").ToString())
                    myCom2.CommandType = CommandType.Text

                    Dim myReader2 As IDataReader
                    Try
                        myReader2 = myCom2.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        ' Leaving here keeps the outer reader open on dbCon; the Close/Open at the
                        ' start of the next method that uses dbCon resets it.
                        Exit Sub
                    End Try

                    While (myReader2.Read() = True)

                        cont = myReader2("descripcion")
                        .Items.Add(
                        myReader("usuaRIO") & vbTab _
                          & cont
                          )

                    End While
                    myReader2.Close()

                    myReader2 = Nothing

                    dbCon2.Close()

                End If

            End While
            myReader.Close()

            myReader = Nothing
            dbCon.Close()

        End With

    End Sub
    ''' <summary>
    ''' Same lookup as empleadosincidencia, but it fills Monitorizazion_de_Empleados.ListBox1. The
    ''' list is cleared before the connection opens, so it is emptied even when the query then
    ''' fails.
    ''' </summary>
    Public Sub empleadosincidencia_monito()
        Dim ancho As String = "0,80"
        Dim cabecera As String = "Empleado,Incidencia"

        Dim incitext As String

        Monitorizazion_de_Empleados.ListBox1.Items.Clear()

        With Monitorizazion_de_Empleados.ListBox1

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim myCom As New MySqlCommand

            myCom.Connection = dbCon
            myCom.CommandText = "SELECT * FROM incidencias"
            myCom.CommandType = CommandType.Text

            Dim myReader As IDataReader
            Try
                myReader = myCom.ExecuteReader()
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                Exit Sub
            End Try

            Dim Estado As String


            While (myReader.Read() = True)

                Estado = ""

                Try
                    Estado = myReader("estado")
                Catch ex As Exception

                End Try

                If Estado = "Iniciada" Then

                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()

                    Dim myCom2 As New MySqlCommand

                    myCom2.Connection = dbCon2
                    myCom2.CommandText = "SELECT * FROM tipos_incidencia where id = @id;"
                    myCom2.Parameters.AddWithValue("@id", myReader("incidencia").ToString())
                    myCom2.CommandType = CommandType.Text

                    Dim myReader2 As IDataReader
                    Try
                        myReader2 = myCom2.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try

                    While (myReader2.Read() = True)

                        incitext = myReader2("descripcion")

                        .Items.Add(
                        myReader("usuaRIO") & vbTab _
                          & incitext
                          )

                    End While
                    myReader2.Close()

                    myReader2 = Nothing

                    dbCon2.Close()

                End If

            End While
            myReader.Close()

            myReader = Nothing
            dbCon.Close()

        End With

    End Sub

    ''' <summary>
    ''' Returns True as soon as a List_inc_temp row has n_emple equal to nombre. An empty table or
    ''' no match returns False. The query has no Try, so a database error reaches the caller.
    ''' </summary>
    Public Function comprobar_emple_inci_temp(ByVal nombre As String) As Boolean
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim myCom As New MySqlCommand

        myCom.Connection = dbCon
        myCom.CommandText = "SELECT * FROM List_inc_temp"
        myCom.CommandType = CommandType.Text
        Dim n_emple As String
        Dim existe As Boolean

        Dim myReader As IDataReader
        myReader = myCom.ExecuteReader()


        While (myReader.Read() = True)

            n_emple = myReader("n_emple")
            ' The Else branch only matters until a match is found, because a match leaves the loop
            ' at once with existe True.
            If n_emple = nombre Then
                existe = True
                Exit While
            Else
                existe = False
            End If


        End While
        myReader.Close()

        myReader = Nothing
        dbCon.Close()
        Return existe
    End Function
    ''' <summary>
    ''' Fills empleinci.ListBox2 with List_inc_temp rows whose hora is at or after the current
    ''' minute, as "employee&lt;Tab&gt;description&lt;Tab&gt;short time". The description comes from
    ''' tipos_incidencia_temp, looked up by n_inci.
    ''' </summary>
    Public Sub empleadosincidenciatemp()
        Dim ancho As String = "0,80"
        Dim cabecera As String = "Empleado,Incidencia"

        Dim incitext As String
        Dim hora_ini As New DateTime

        With empleinci.ListBox2


            .Items.Clear()
            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()


            'consulta para mostrar datos en el listboxs
            Dim myCom As New MySqlCommand

            myCom.Connection = dbCon
            myCom.CommandText = "SELECT * FROM List_inc_temp"
            myCom.CommandType = CommandType.Text

            Dim myReader As IDataReader
            Dim myReader2 As IDataReader

            ' Not wrapped in Try, unlike the inner lookup, so a failure here reaches the caller.
            myReader = myCom.ExecuteReader()


            While (myReader.Read() = True)
                hora_ini = CDate("00:00:00")
                ' hora must be non-null, otherwise the assignment throws and stops the listing.
                hora_ini = myReader("hora")
                ' Both sides are reduced to hour and minute and compared as times of day. Rows
                ' whose time is before the current minute are skipped.
                If New TimeSpan(hora_ini.Hour, hora_ini.Minute, 0) < New TimeSpan(Now.Hour, Now.Minute, 0) Then

                Else
                    ' Reached when hora is at or after the current minute. At 14:30:45, a row at
                    ' 14:30 is listed and one at 14:29 is not.
                    If Not dbCon2 Is Nothing Then
                        dbCon2.Close()
                    End If
                    dbCon2.Open()

                    Dim myCom2 As New MySqlCommand

                    myCom2.Connection = dbCon2
                    myCom2.CommandText = "SELECT * FROM tipos_incidencia_temp where id = @id;"
                    myCom2.Parameters.AddWithValue("@id", myReader("n_inci").ToString())
                    myCom2.CommandType = CommandType.Text

                    Try
                        myReader2 = myCom2.ExecuteReader()
                    Catch ex As Exception
                        insertar_notificacion("Error " & ex.ToString, "0")
                        Exit Sub
                    End Try

                    While (myReader2.Read() = True)

                        incitext = myReader2("descripcion")

                        .Items.Add(
                        myReader("N_emple") & vbTab _
                          & incitext & vbTab _
                          & hora_ini.ToShortTimeString
                          )

                    End While
                    myReader2.Close()

                    myReader2 = Nothing

                    dbCon2.Close()


                End If

            End While
            myReader.Close()

            myReader = Nothing
            dbCon.Close()

        End With

    End Sub

    ''' <summary>
    ''' Saves the schedule typed on Nhorario as one Horarios row. Controls with suffixes _0 to _6
    ''' feed the L, M, X, J, V, S and D columns in that order. Each day has two entry/exit pairs and
    ''' a working-day flag, and the times are stored exactly as typed.
    ''' </summary>
    Public Sub insertnhorario()

        Dim lunes As Integer
        Dim marte As Integer
        Dim miercol As Integer
        Dim jueves As Integer
        Dim viernes As Integer
        Dim sabado As Integer
        Dim domingo As Integer

        With Nhorario

            ' Each flag stays at its Integer default of 0 unless its checkbox is ticked, so every
            ' day is stored as "0" or "1".
            If .labo_0.Checked = True Then
                lunes = 1
            End If

            If .labo_1.Checked = True Then
                marte = 1
            End If

            If .labo_2.Checked = True Then
                miercol = 1
            End If
            If .labo_3.Checked = True Then
                jueves = 1
            End If
            If .labo_4.Checked = True Then
                viernes = 1
            End If
            If .labo_5.Checked = True Then
                sabado = 1
            End If
            If .labo_6.Checked = True Then
                domingo = 1
            End If

            ' insertamos el horario alias

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()


            Dim sSQL As String
            ' Thirty-six columns: the alias, plus five per day for seven days (entry 1, exit 1,
            ' entry 2, exit 2, flag). The parameter names mirror the column names one to one.
            sSQL = "INSERT INTO Horarios(alias,LHE1,LHS1,LHE2,LHS2,LL,MHE1,MHS1,MHE2,MHS2,ML,XHE1,XHS1,XHE2,XHS2,XL,JHE1,JHS1,JHE2,JHS2,JL,VHE1,VHS1,VHE2,VHS2,VL,SHE1,SHS1,SHE2,SHS2,SL,DHE1,DHS1,DHE2,DHS2,DL) values( @alias,@LHE1,@LHS1,@LHE2,@LHS2,@LL,@MHE1,@MHS1,@MHE2,@MHS2,@ML,@XHE1,@XHS1,@XHE2,@XHS2,@XL,@JHE1,@JHS1,@JHE2,@JHS2,@JL,@VHE1,@VHS1,@VHE2,@VHS2,@VL,@SHE1,@SHS1,@SHE2,@SHS2,@SL,@DHE1,@DHS1,@DHE2,@DHS2,@DL)"
            Dim myCommand As New MySqlCommand()
            myCommand.CommandText = sSQL
            myCommand.CommandType = CommandType.Text
            myCommand.Connection = dbCon
            myCommand.Parameters.AddWithValue("@alias", .ali.Text)
            myCommand.Parameters.AddWithValue("@LHE1", .hentr1_0.Text)
            myCommand.Parameters.AddWithValue("@LHS1", .hsal1_0.Text)
            myCommand.Parameters.AddWithValue("@LHE2", .hentr2_0.Text)
            myCommand.Parameters.AddWithValue("@LHS2", .hsal2_0.Text)
            myCommand.Parameters.AddWithValue("@LL", CStr(lunes))
            myCommand.Parameters.AddWithValue("@MHE1", .hentr1_1.Text)
            myCommand.Parameters.AddWithValue("@MHS1", .hsal1_1.Text)
            myCommand.Parameters.AddWithValue("@MHE2", .hentr2_1.Text)
            myCommand.Parameters.AddWithValue("@MHS2", .hsal2_1.Text)
            myCommand.Parameters.AddWithValue("@ML", CStr(marte))
            myCommand.Parameters.AddWithValue("@XHE1", .hentr1_2.Text)
            myCommand.Parameters.AddWithValue("@XHS1", .hsal1_2.Text)
            myCommand.Parameters.AddWithValue("@XHE2", .hentr2_2.Text)
            myCommand.Parameters.AddWithValue("@XHS2", .hsal2_2.Text)
            myCommand.Parameters.AddWithValue("@XL", CStr(miercol))
            myCommand.Parameters.AddWithValue("@JHE1", .hentr1_3.Text)
            myCommand.Parameters.AddWithValue("@JHS1", .hsal1_3.Text)
            myCommand.Parameters.AddWithValue("@JHE2", .hentr2_3.Text)
            myCommand.Parameters.AddWithValue("@JHS2", .hsal2_3.Text)
            myCommand.Parameters.AddWithValue("@JL", CStr(jueves))
            myCommand.Parameters.AddWithValue("@VHE1", .hentr1_4.Text)
            myCommand.Parameters.AddWithValue("@VHS1", .hsal1_4.Text)
            myCommand.Parameters.AddWithValue("@VHE2", .hentr2_4.Text)
            myCommand.Parameters.AddWithValue("@VHS2", .hsal2_4.Text)
            myCommand.Parameters.AddWithValue("@VL", CStr(viernes))
            myCommand.Parameters.AddWithValue("@SHE1", .hentr1_5.Text)
            myCommand.Parameters.AddWithValue("@SHS1", .hsal1_5.Text)
            myCommand.Parameters.AddWithValue("@SHE2", .hentr2_5.Text)
            myCommand.Parameters.AddWithValue("@SHS2", .hsal2_5.Text)
            myCommand.Parameters.AddWithValue("@SL", CStr(sabado))
            myCommand.Parameters.AddWithValue("@DHE1", .hentr1_6.Text)
            myCommand.Parameters.AddWithValue("@DHS1", .hsal1_6.Text)
            myCommand.Parameters.AddWithValue("@DHE2", .hentr2_6.Text)
            myCommand.Parameters.AddWithValue("@DHS2", .hsal2_6.Text)
            myCommand.Parameters.AddWithValue("@DL", CStr(domingo))
            ' Not wrapped in Try, so a failed insert reaches the caller with dbCon still open.
            myCommand.ExecuteNonQuery()

            dbCon.Close()
        End With
    End Sub
    ''' <summary>
    ''' Refills listhorarios.snhorario with a placeholder at index 0, then one "id alias" item per
    ''' Horarios row in the order the query returns them; for example, id 3 with alias Mañana shows
    ''' as "3 Mañana".
    ''' </summary>
    Public Sub llenarnumhorarios()
        listhorarios.snhorario.Items.Clear()
        listhorarios.snhorario.Items.Add("Escoja Horario")
        ' Selecting the placeholder before the query means the picker still shows it when the
        ' query fails and the method exits early.
        listhorarios.snhorario.SelectedIndex = 0
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim myCom As New MySqlCommand

        myCom.Connection = dbCon
        myCom.CommandText = "SELECT * FROM horarios"
        myCom.CommandType = CommandType.Text

        Dim myReader As IDataReader
        Try
            myReader = myCom.ExecuteReader()
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try


        While (myReader.Read() = True)
            listhorarios.snhorario.Items.Add(myReader("id") & " " & myReader("alias"))
        End While
        myReader.Close()

        myReader = Nothing
        dbCon.Close()
    End Sub
End Class
