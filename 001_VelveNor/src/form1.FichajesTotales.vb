' Builds a per-user summary of worked hours, calendar hours and extra hours for the date range
' typed on the fichtotal form, and shows it in a grid. creartablatempfichajestotales recreates the
' temporal_total table and walks the rows of usuarios over dbCon3. For each user it uses dbCon to
' query that user's fichajes and insert one result row. It then calls showgridtotal to bind the
' table to fichtotal.DataGrid4. Worked time is summed in a Date counted from midnight of 1 January
' of year 1 and turned into an H:MM:SS string by day-of-year arithmetic. showgridtotal_inc binds
' temporal_inc_total to inctotsl.DataGrid4 in the same way.
Imports MySql.Data.MySqlClient

Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These three fields are zeroed before each sTiempo call for a pair and added to sumahoras
    ''' right after it, so a pair's duration reaches the total only through the values they hold
    ''' after that call.
    ''' </summary>
    Public horas_tiempo As Integer
    Public minutos_tiempo As Integer
    Public segundos_tiempo As Integer

    ''' <summary>
    ''' Each user's row is built in three steps: worked time from paired fichajes, calendar time
    ''' from calcular_horas_calendario, and the difference between the two from sTiempo. The range
    ''' text in fechalistadosemp1 and fechalistadosemp2 must be parseable by CDate, because that
    ''' conversion sits outside any Try.
    ''' </summary>
    Public Sub creartablatempfichajestotales()
        Dim n As Integer = 0
        Dim es As String
        Dim horaf1 As Date
        Dim horaf2 As Date
        Dim rdfichaje As System.Data.IDataReader
        Dim hora1t As Date
        Dim hora2t As Date
        Dim horasdif As Date
        Dim coduser As String
        Dim nombreapellidos As String

        Dim sumahoras As Date
        Dim fichajets As String
        Dim fichajefinal As String

        Dim hextras As Date
        Dim cadenahextras As String

        fichajefinal = Format(Now.Date, "yyyy/MM/dd")

        'eliminamos la tabla
        Dim mySqlCmd As MySql.Data.MySqlClient.MySqlCommand
        Dim nombre_tabla As String
        nombre_tabla = "temporal_total"

        ' Closing first lets Open succeed whether or not dbCon was left open, since Open on an
        ' already open connection throws; the same pattern repeats before every use of dbCon and
        ' dbCon3.
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        ' The drop has an empty Catch so that a first run, when temporal_total does not exist yet,
        ' still goes on to create it. Rows left from an earlier listing are discarded with the
        ' table.
        Try

            mySqlCmd = New MySql.Data.MySqlClient.MySqlCommand
            mySqlCmd.CommandText = "drop table " & nombre_tabla
            mySqlCmd.CommandType = CommandType.Text
            mySqlCmd.Connection = dbCon
            mySqlCmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        dbCon.Close()

        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()
        Dim query As String

        ' The table starts with only the auto-increment id and is widened by one ALTER per column.
        ' Every value column is varchar, so hours are stored as preformatted H:MM:SS text rather
        ' than numbers.
        query = "CREATE TABLE `" & nombre_tabla & "` (  `id` int(11) NOT NULL AUTO_INCREMENT,  PRIMARY KEY (`id`)) ENGINE=InnoDB;"
        Dim commandDataBase As MySqlCommand
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `codusuario` varchar(40) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `usuario` varchar(120) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `fecha_inicio` varchar(40) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `fecha_fin` varchar(40) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `Horas_Trabajadas` varchar(40) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `Horas_Calendario` varchar(40) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        query = "ALTER TABLE `" & nombre_tabla & "` ADD COLUMN `Horas_Extras` varchar(40) NULL DEFAULT NULL;"
        commandDataBase = New MySqlCommand()
        commandDataBase.CommandText = query
        commandDataBase.CommandType = CommandType.Text
        commandDataBase.Connection = dbCon
        commandDataBase.ExecuteNonQuery()

        ' Schema work ends here; dbCon is then reopened once per user inside the loop.
        dbCon.Close()

        'vemos todos los usuarios en la tabla usuarios

        If Not dbCon3 Is Nothing Then
            dbCon3.Close()
        End If
        ' Users are read over dbCon3 because this reader stays open for the whole loop, and MySQL
        ' Connector/NET allows only one open reader per connection. The per-user fichajes query
        ' and the insert therefore go through dbCon.
        dbCon3.Open()
        Dim readergroup1 As System.Data.IDataReader
        Dim command3 As MySql.Data.MySqlClient.MySqlCommand

        command3 = New MySql.Data.MySqlClient.MySqlCommand
        command3.Connection = dbCon3
        command3.CommandText = "SELECT * FROM usuarios"
        command3.CommandType = CommandType.Text

        ' If the users query fails, the error is logged and the method returns before any row is
        ' inserted or the grid is refreshed.
        Try
            readergroup1 = command3.ExecuteReader
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
            Exit Sub
        End Try

        While readergroup1.Read

            ' Accumulators are reset for each user. CDate of a time-only string yields midnight on
            ' 1 January of year 1, the zero point the day-of-year arithmetic below relies on.
            ' horaf1 set to MinValue marks that no entry is open.
            horasdif = CDate("00:00:00")
            hora1t = CDate("00:00:00")
            sumahoras = CDate("00:00:00")
            hora2t = CDate("00:00:00")
            hora2t = CDate("00:00:00")
            horaf1 = Date.MinValue
            n = n + 1
            coduser = readergroup1("id")
            nombreapellidos = CStr(readergroup1("nombre")) & " " & CStr(readergroup1("apellidos"))
            fichtotal.calendariousu = readergroup1("horario")

            ' The user's horario and the range are passed to calcular_horas_calendario; the
            ' calendar result is read later from fichtotal.horas_calen_usu.
            calcular_horas_calendario(CDate(fichtotal.fechalistadosemp1.Text), CDate(fichtotal.fechalistadosemp2.Text), fichtotal.calendariousu)

            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If


            dbCon.Open()


            Dim mySqlCommand As MySql.Data.MySqlClient.MySqlCommand
            mySqlCommand = New MySql.Data.MySqlClient.MySqlCommand
            mySqlCommand.Connection = dbCon
            ' Ordering by fecha and then time(hora) delivers the marks in time order, which the
            ' pairing below depends on: an Entrada opens a pair and the next non-Entrada row
            ' closes it. The dates are passed as the raw text of the boxes.
            mySqlCommand.CommandText = "SELECT * FROM fichajes where (codusuario = @codusuario) and (fecha between @fecha1 And @fecha2) order by fecha, time(hora)"
            mySqlCommand.Parameters.AddWithValue("@codusuario", coduser)
            mySqlCommand.Parameters.AddWithValue("@fecha1", fichtotal.fechalistadosemp1.Text)
            mySqlCommand.Parameters.AddWithValue("@fecha2", fichtotal.fechalistadosemp2.Text)
            mySqlCommand.CommandType = CommandType.Text

            Try
                rdfichaje = mySqlCommand.ExecuteReader
            Catch ex As Exception
                insertar_notificacion("Error " & ex.ToString, "0")
                ' A failed fichajes query ends the whole method, so later users get no row and the
                ' grid is not refreshed.
                Exit Sub
            End Try


            While rdfichaje.Read

                es = rdfichaje("ES")

45:
                ' Two consecutive Entrada rows leave only the later one, because horaf1 is
                ' overwritten. fecha and hora are joined so that a pair crossing midnight keeps
                ' full dates.
                If es = "Entrada" Then
                    'tenemos primera entrada
                    Try
                        hora1t = CDate(rdfichaje("hora"))
                        horaf1 = CDate(CStr(rdfichaje("fecha")) & " " & CStr(rdfichaje("hora")))
                    Catch ex As Exception
                        insertar_notificacion("Error crear_tabla_fichajes_Emparejados_1 =" & ex.ToString, "0")
                    End Try


                Else
                    'tenemos primera salida
                    Try
                        ' Any ES value other than Entrada is handled as an exit.
                        hora2t = CDate(rdfichaje("hora"))
                        horaf2 = CDate(CStr(rdfichaje("fecha")) & " " & CStr(rdfichaje("hora")))

                    Catch ex As Exception
                        insertar_notificacion("Error crear_tabla_fichajes_Emparejados_2 =" & ex.ToString, "0")
                    End Try
                    Try

                    Catch ex As Exception

                    End Try

                    'Calculamos las horas trabajadas
                    Try

                        horas_tiempo = 0
                        minutos_tiempo = 0
                        segundos_tiempo = 0

                        ' An exit with no open entry (horaf1 still MinValue) skips sTiempo; with
                        ' the fields just zeroed, it adds nothing to the total.
                        If horaf1 <> Date.MinValue Then
                            fichajets = sTiempo(horaf1, horaf2)
                        End If


                    Catch ex As Exception

                    End Try


                    Try
                        ' Example: pairs of 8:30:00 and 7:45:30 bring sumahoras to 16:15:30 on 1
                        ' January of year 1.
                        sumahoras = sumahoras.AddHours(horas_tiempo)
                        sumahoras = sumahoras.AddMinutes(minutos_tiempo)
                        sumahoras = sumahoras.AddSeconds(segundos_tiempo)
                    Catch ex As Exception
                        insertar_notificacion("Listado de Fichajes Totales - Error thoras: " & ex.ToString, "0")
                    End Try

                    hora1t = CDate("00:00:00")
                    hora2t = CDate("00:00:00")
                    ' Clearing horaf1 closes the pair, so the next exit needs a new Entrada before
                    ' it counts.
                    horaf1 = Date.MinValue

                End If

            End While
            ' The reader and connection are released here because the insert below reopens dbCon.
            rdfichaje.Close()
            dbCon.Close()
            rdfichaje = Nothing


            Dim fichajetotalhorastrabajadas As String
            Dim fichajetotalhorascale As String
            Dim shtort As String
            Dim shtorm As String
            Dim shtors As String
            Dim masdias As Integer
            fichajetotalhorastrabajadas = "0"
            shtort = "0"
            shtorm = "0"
            shtors = "0"

            'horastrabajadas
            masdias = sumahoras.Day

            ' The Select turns sumahoras into its day of the year using a 28-day February, which
            ' matches year 1 because it is not a leap year. Total hours are then 24 times the
            ' whole days elapsed plus Hour. Example: 40 h 5 min is 2 Jan 16:05:00, so masdias = 2
            ' and 24*1+16 gives "40:05:00". 3 Feb 05:07:09 gives masdias = 3+31 = 34 and 24*33+5 =
            ' 797, so "797:07:09".
            Select Case sumahoras.Month
                Case 1
                Case 2
                    masdias = masdias + 31
                Case 3
                    masdias = masdias + 31 + 28
                Case 4
                    masdias = masdias + 31 + 28 + 31
                Case 5
                    masdias = masdias + 31 + 28 + 31 + 30
                Case 6
                    masdias = masdias + 31 + 28 + 31 + 30 + 31
                Case 7
                    masdias = masdias + 31 + 28 + 31 + 30 + 31 + 30
                Case 8
                    masdias = masdias + 31 + 28 + 31 + 30 + 31 + 30 + 31
                Case 9
                    masdias = masdias + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
                Case 10
                    masdias = masdias + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
                Case 11
                    masdias = masdias + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
                Case 12
                    masdias = masdias + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
            End Select
            ' shtort is a String, so this product is stored as text; Int turns it back into a
            ' number before Hour is added.
            shtort = 24 * (masdias - 1)

            shtort = Int(shtort) + sumahoras.Hour
            ' Each part gets a leading zero only when it has one digit, so 7 becomes "07" while
            ' hours of 100 or more keep all their digits.
            If Len(shtort) = 1 Then
                shtort = "0" & shtort
            End If
            shtorm = sumahoras.Minute
            If Len(shtorm) = 1 Then
                shtorm = "0" & shtorm
            End If
            shtors = sumahoras.Second
            If Len(shtors) = 1 Then
                shtors = "0" & shtors
            End If
            fichajetotalhorastrabajadas = shtort & ":" & shtorm & ":" & shtors

            'horas calendario

            Dim masdias2 As Integer
            fichajetotalhorascale = "0"
            shtort = "0"
            shtorm = "0"
            shtors = "0"
            masdias2 = fichtotal.horas_calen_usu.Day

            ' Calendar time goes through the same day-of-year conversion, so horas_calen_usu must
            ' also count from midnight of 1 January of year 1 to give a correct hour total.
            Select Case fichtotal.horas_calen_usu.Month
                Case 1
                Case 2
                    masdias2 = masdias2 + 31
                Case 3
                    masdias2 = masdias2 + 31 + 28
                Case 4
                    masdias2 = masdias2 + 31 + 28 + 31
                Case 5
                    masdias2 = masdias2 + 31 + 28 + 31 + 30
                Case 6
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31
                Case 7
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31 + 30
                Case 8
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31 + 30 + 31
                Case 9
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31
                Case 10
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30
                Case 11
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31
                Case 12
                    masdias2 = masdias2 + 31 + 28 + 31 + 30 + 31 + 30 + 31 + 31 + 30 + 31 + 30
            End Select
            shtort = 24 * (masdias2 - 1)

            shtort = Int(shtort) + fichtotal.horas_calen_usu.Hour
            If Len(shtort) = 1 Then
                shtort = "0" & shtort
            End If
            shtorm = fichtotal.horas_calen_usu.Minute
            If Len(shtorm) = 1 Then
                shtorm = "0" & shtorm
            End If
            shtors = fichtotal.horas_calen_usu.Second
            If Len(shtors) = 1 Then
                shtors = "0" & shtors
            End If
            fichajetotalhorascale = shtort & ":" & shtorm & ":" & shtors

            'introducimos cantidad de horas extra
            cadenahextras = "0"
            Try
                ' sTiempo returns the difference between calendar time and worked time as text. If
                ' it throws, the error is logged and the column keeps "0".
                cadenahextras = sTiempo(fichtotal.horas_calen_usu, sumahoras)
            Catch ex As Exception
                insertar_notificacion("Listado de Fichajes Totales - No tiene horas extra el usuario: " & coduser & " - : " & ex.ToString, "0")
            End Try

            ' Spaces are removed so that a minus sign, if present, is the first character.
            cadenahextras = Replace(cadenahextras, " ", "")
            ' With CheckBox1 checked, a result starting with "-" is shown as "00:00:00", so the
            ' column shows no negative extra time; when unchecked, the sign is kept.
            If fichtotal.CheckBox1.Checked = True Then
                If Mid(cadenahextras, 1, 1) = "-" Then
                    cadenahextras = "00:00:00"
                End If
            End If


            If Not dbCon Is Nothing Then
                dbCon.Close()
            End If
            dbCon.Open()

            Dim commandInsert As MySqlCommand
            commandInsert = New MySqlCommand()
            ' Only the table name is concatenated; all values go in as parameters. fecha_inicio
            ' and fecha_fin repeat the same range text on every row.
            commandInsert.CommandText = "INSERT INTO " & nombre_tabla & " (codusuario,usuario,fecha_inicio,fecha_fin, horas_trabajadas,horas_calendario,horas_Extras) values(@codusuario,@usuario,@fecha_inicio,@fecha_fin,@horas_trabajadas,@horas_calendario,@horas_extras)"
            commandInsert.Parameters.AddWithValue("@codusuario", coduser)
            commandInsert.Parameters.AddWithValue("@usuario", nombreapellidos)
            commandInsert.Parameters.AddWithValue("@fecha_inicio", fichtotal.fechalistadosemp1.Text)
            commandInsert.Parameters.AddWithValue("@fecha_fin", fichtotal.fechalistadosemp2.Text)
            commandInsert.Parameters.AddWithValue("@horas_trabajadas", fichajetotalhorastrabajadas)
            commandInsert.Parameters.AddWithValue("@horas_calendario", fichajetotalhorascale)
            commandInsert.Parameters.AddWithValue("@horas_extras", cadenahextras)
            commandInsert.CommandType = CommandType.Text
            commandInsert.Connection = dbCon
            commandInsert.ExecuteNonQuery()

            dbCon.Close()

        End While

        readergroup1 = Nothing
        dbCon3.Close()

        ' The grid is refreshed only when the user loop finishes without an early return.
        showgridtotal()

    End Sub
    ''' <summary>
    ''' Reloads all of temporal_total into a new DataSet and binds the DefaultView of its first
    ''' table to fichtotal.DataGrid4. A failed Fill is logged, and the grid's DataSource is not
    ''' replaced.
    ''' </summary>
    Private Sub showgridtotal()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim mySqlDataAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim mySqlCmdcarga As MySql.Data.MySqlClient.MySqlCommand
        Dim dataset1 As DataSet

        mySqlCmdcarga = New MySqlCommand
        mySqlCmdcarga.Connection = dbCon
        mySqlCmdcarga.CommandText = "SELECT * FROM temporal_total"
        mySqlCmdcarga.CommandType = CommandType.Text
        mySqlCmdcarga.Connection = dbCon
        mySqlDataAdapter = New MySqlDataAdapter(mySqlCmdcarga)
        dataset1 = New DataSet()


        Try
            mySqlDataAdapter.Fill(dataset1)
            fichtotal.DataGrid4.DataSource = dataset1.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try

        dbCon.Close()
    End Sub
    ''' <summary>
    ''' Same load-and-bind as showgridtotal, but for temporal_inc_total shown in inctotsl.DataGrid4.
    ''' </summary>
    Private Sub showgridtotal_inc()
        If Not dbCon Is Nothing Then
            dbCon.Close()
        End If
        dbCon.Open()

        Dim mySqlDataAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim mySqlCmdcarga As MySql.Data.MySqlClient.MySqlCommand
        Dim dataset1 As DataSet

        mySqlCmdcarga = New MySqlCommand
        mySqlCmdcarga.Connection = dbCon
        mySqlCmdcarga.CommandText = "SELECT * FROM temporal_inc_total"
        mySqlCmdcarga.CommandType = CommandType.Text
        mySqlCmdcarga.Connection = dbCon
        mySqlDataAdapter = New MySqlDataAdapter(mySqlCmdcarga)
        dataset1 = New DataSet()


        Try
            mySqlDataAdapter.Fill(dataset1)
            inctotsl.DataGrid4.DataSource = dataset1.Tables(0).DefaultView
        Catch ex As Exception
            insertar_notificacion("Error " & ex.ToString, "0")
        End Try

        ' These widths are set outside the Try, so they expect the grid to have at least three
        ' columns; if it has fewer, this line raises.
        inctotsl.DataGrid4.Columns(0).Width = 30
        inctotsl.DataGrid4.Columns(1).Width = 60
        inctotsl.DataGrid4.Columns(2).Width = 90

        dbCon.Close()
    End Sub
End Class
