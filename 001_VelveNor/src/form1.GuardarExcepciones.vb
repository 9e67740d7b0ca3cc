Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row per hourly slot, 24 rows per call, for the date in tarifas.TextBox193 and
    ''' the point of sale chosen in tarifas.ComboBox49. dbCon must already be assigned, because only
    ''' an existing connection is closed and reopened here. Nothing is deleted or checked first.
    ''' Saving the same date and point of sale again adds another 24 rows, or stops at the first
    ''' insert if a table key rejects the repeat.
    ''' </summary>
    Public Sub guardar_excep()

        ' Closing first lets Open succeed even when an earlier call, or a failed insert, left the
        ' connection open. Opening a connection that is already open throws.
        If Not dbCon Is Nothing Then
            ' Close on a connection that is already closed does nothing, so this step is harmless
            ' after an earlier call that ended normally with the Close at the bottom of the
            ' method.
            dbCon.Close()
        End If

        ' Open uses whatever connection string dbCon was built with elsewhere. If the server
        ' cannot be reached it throws here, before any insert runs, so a failed open writes no
        ' rows for that call.
        dbCon.Open()

        ' Every control in this block is read from tarifas, not from this form, so its fields must
        ' be filled in before the call.
        With tarifas


            ' familia holds the text of the slot's first combo box, but it is bound to @tarifa, so
            ' its value ends up in the Tarifa column and not in the column named familia.
            Dim familia As String
            ' ts holds the list position of the slot's second combo box and is bound to @familia,
            ' so the familia column receives that position. tpv holds the slot's text box and is
            ' bound to @dto, so it lands in dto. The tpv column gets ComboBox49's position
            ' instead.
            Dim ts, tpv As String
            ' Each value of i matches exactly one Case, so rows are inserted in slot order 0 to
            ' 23. A slot added to the loop range without its own Case would insert nothing.
            For i As Integer = 0 To 23
                ' Each Case assigns all three variables before building its command, so a value
                ' left from the previous slot never reaches the next row.
                Select Case i
                    ' Slot 0 is the first insert on the newly opened connection, so if it fails,
                    ' no row from this call has been stored.
                    Case 0
                        ' Slot 0 reads ComboBox385 here. The other 23 slots take this value from
                        ' the run ComboBox360 down to ComboBox338.
                        familia = .ComboBox385.Text
                        ' SelectedIndex is an Integer assigned to a String, so it is sent as text
                        ' such as "4". With nothing selected it becomes "-1" and is still
                        ' inserted.
                        ts = .ComboBox384.SelectedIndex
                        ' The text box content is sent exactly as typed, with no trimming or
                        ' number parsing. An empty box sends an empty string, and whether dto
                        ' accepts that depends on the column's type.
                        tpv = .TextBox192.Text
                        ' The schema name is read from the nbd label at every insert, so the label
                        ' must show the business database before the call. MySQL parameters can
                        ' only stand for values, not table or schema names, which is why only the
                        ' six values below are bound.
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        ' A new command per slot means each of the six parameter names is added
                        ' once per command. Every command runs on the connection opened above.
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        ' The statement text is rebuilt the same way in every Case. Only the six
                        ' bound values differ from one slot to the next.
                        cm.CommandText = sql
                        ' Text is also the default command type, so this line keeps the statement
                        ' treated as plain SQL rather than as a procedure name.
                        cm.CommandType = CommandType.Text
                        ' Assigning the shared connection instead of creating a new one keeps all
                        ' 24 inserts on the single session opened above.
                        cm.Connection = dbCon
                        ' The date goes as the raw text of TextBox193, and the server converts it
                        ' to the column's type. The text must therefore be in a form that column
                        ' accepts, or the insert fails or stores a converted value.
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        ' The point of sale is stored as the list position in ComboBox49, not its
                        ' text. The third item gives "2", and no selection gives "-1".
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        ' The slot number is sent as text, "0" for the first hour up to "23" for
                        ' the last, giving one row per hour.
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        ' Column Tarifa receives familia, which here is the text of ComboBox385.
                        ' An empty combo box sends an empty string, not a null.
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        ' Column familia receives ts, the position string from ComboBox384.
                        ' Because only the position is stored, reordering that list's items
                        ' changes how rows saved earlier should be read.
                        cm.Parameters.AddWithValue("@familia", ts)
                        ' Column dto receives tpv, which here is the text of TextBox192.
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' No transaction wraps the loop, and under MySQL's default autocommit each
                        ' insert is stored on its own. If the insert for slot 7 throws, slots 0 to
                        ' 6 stay in the table, and the exception leaves the method before the
                        ' final Close.
                        cm.ExecuteNonQuery()

                    ' Slot 1 matches slot 0 except for the three controls it reads and the value
                    ' of i sent in @tramo.
                    Case 1
                        ' From slot 1 on, the three controls follow i as ComboBox(361 - i),
                        ' ComboBox(384 - i) and TextBox(192 - i). Slot 5, for example, reads
                        ' ComboBox356, ComboBox379 and TextBox187.
                        familia = .ComboBox360.Text
                        ' Assigning the Integer SelectedIndex to the String ts compiles only with
                        ' Option Strict off. Slot 1 with the fifth item of ComboBox383 chosen
                        ' stores "4".
                        ts = .ComboBox383.SelectedIndex
                        tpv = .TextBox191.Text
                        ' Me.nbd is read from this form even inside the With block, because the
                        ' leading Me overrides the tarifas context that the dotted names use.
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        ' cm and sql are not declared in this method. After it returns they still
                        ' hold the last slot's command and statement, or those of the failing slot
                        ' after an exception.
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        ' TextBox193 is read again for each slot. Nothing in the loop changes it,
                        ' so all 24 rows of one call carry the same date text.
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        ' ComboBox49 is also read again for each slot. Nothing in the loop changes
                        ' its selection, so every row of one call gets the same point-of-sale
                        ' position.
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        ' Inside this Case, CStr(i) is always "1".
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' If this second insert throws, the slot 0 row is the only one this call
                        ' leaves stored.
                        cm.ExecuteNonQuery()

                    ' Slot 2 follows the pattern: ComboBox(361 - 2) is ComboBox359, ComboBox(384 -
                    ' 2) is ComboBox382, and TextBox(192 - 2) is TextBox190.
                    Case 2
                        familia = .ComboBox359.Text
                        ' If nothing is picked in ComboBox382, slot 2 stores "-1" in the familia
                        ' column.
                        ts = .ComboBox382.SelectedIndex
                        tpv = .TextBox190.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()

                    ' Slot 3 reads ComboBox358, ComboBox381 and TextBox189, and sends "3" as
                    ' @tramo.
                    Case 3
                        familia = .ComboBox358.Text
                        ts = .ComboBox381.SelectedIndex
                        tpv = .TextBox189.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' After this insert succeeds, four rows exist for this date and point of
                        ' sale, one for each of slots 0 to 3.
                        cm.ExecuteNonQuery()
                    ' Slot 4 reads ComboBox357, ComboBox380 and TextBox188, which are 361 - 4, 384
                    ' - 4 and 192 - 4.
                    Case 4
                        familia = .ComboBox357.Text
                        ts = .ComboBox380.SelectedIndex
                        tpv = .TextBox188.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    Case 5
                        familia = .ComboBox356.Text
                        ts = .ComboBox379.SelectedIndex
                        tpv = .TextBox187.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 6 reads ComboBox355, ComboBox378 and TextBox186.
                    Case 6
                        familia = .ComboBox355.Text
                        ts = .ComboBox378.SelectedIndex
                        tpv = .TextBox186.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' If the insert for slot 6 fails, six rows stay behind and the remaining
                        ' 17 slots are never attempted.
                        cm.ExecuteNonQuery()
                    Case 7
                        familia = .ComboBox354.Text
                        ts = .ComboBox377.SelectedIndex
                        tpv = .TextBox185.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 8 reads ComboBox353, ComboBox376 and TextBox184, and sends "8" as the
                    ' slot number.
                    Case 8
                        familia = .ComboBox353.Text
                        ts = .ComboBox376.SelectedIndex
                        tpv = .TextBox184.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 9 reads ComboBox352, ComboBox375 and TextBox183.
                    Case 9
                        familia = .ComboBox352.Text
                        ts = .ComboBox375.SelectedIndex
                        tpv = .TextBox183.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Check for slot 10: 361 - 10 = 351, 384 - 10 = 374 and 192 - 10 = 182, which
                    ' match the three controls read below.
                    Case 10
                        familia = .ComboBox351.Text
                        ts = .ComboBox374.SelectedIndex
                        tpv = .TextBox182.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 11 reads ComboBox350, ComboBox373 and TextBox181.
                    Case 11
                        familia = .ComboBox350.Text
                        ts = .ComboBox373.SelectedIndex
                        tpv = .TextBox181.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 12 is past the midpoint. Once its insert completes, 13 of the 24 rows
                    ' exist.
                    Case 12
                        familia = .ComboBox349.Text
                        ts = .ComboBox372.SelectedIndex
                        tpv = .TextBox180.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' If this insert throws, slots 0 to 11 remain stored and nothing from slot
                        ' 12 onward is written.
                        cm.ExecuteNonQuery()
                    ' Slot 13 reads ComboBox348, ComboBox371 and TextBox179.
                    Case 13
                        familia = .ComboBox348.Text
                        ts = .ComboBox371.SelectedIndex
                        tpv = .TextBox179.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 14 reads ComboBox347, ComboBox370 and TextBox178, and sends "14".
                    Case 14
                        familia = .ComboBox347.Text
                        ts = .ComboBox370.SelectedIndex
                        tpv = .TextBox178.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 15 reads ComboBox346, ComboBox369 and TextBox177.
                    Case 15
                        familia = .ComboBox346.Text
                        ts = .ComboBox369.SelectedIndex
                        tpv = .TextBox177.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        ' The order in which parameters are added does not matter, because each
                        ' one is matched by name to its placeholder in sql.
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 16 reads ComboBox345, ComboBox368 and TextBox176.
                    Case 16
                        familia = .ComboBox345.Text
                        ts = .ComboBox368.SelectedIndex
                        tpv = .TextBox176.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 17 reads ComboBox344, ComboBox367 and TextBox175, again following 361 -
                    ' i, 384 - i and 192 - i.
                    Case 17
                        familia = .ComboBox344.Text
                        ts = .ComboBox367.SelectedIndex
                        tpv = .TextBox175.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 18 reads ComboBox343, ComboBox366 and TextBox174.
                    Case 18
                        familia = .ComboBox343.Text
                        ts = .ComboBox366.SelectedIndex
                        tpv = .TextBox174.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 19 reads ComboBox342, ComboBox365 and TextBox173.
                    Case 19
                        familia = .ComboBox342.Text
                        ts = .ComboBox365.SelectedIndex
                        tpv = .TextBox173.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 20 reads ComboBox341, ComboBox364 and TextBox172.
                    Case 20
                        familia = .ComboBox341.Text
                        ts = .ComboBox364.SelectedIndex
                        tpv = .TextBox172.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' Once this insert succeeds, 21 rows exist for this call and three slots
                        ' remain.
                        cm.ExecuteNonQuery()
                    ' Slot 21 reads ComboBox340, ComboBox363 and TextBox171.
                    Case 21
                        familia = .ComboBox340.Text
                        ts = .ComboBox363.SelectedIndex
                        tpv = .TextBox171.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    ' Slot 22 is the second to last. Each of its three controls is one number
                    ' above the run ends used in Case 23.
                    Case 22
                        familia = .ComboBox339.Text
                        ts = .ComboBox362.SelectedIndex
                        tpv = .TextBox170.Text
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        cm.ExecuteNonQuery()
                    Case 23
                        ' The last slot reads ComboBox338, ComboBox361 and TextBox169, the lower
                        ' ends of the three control runs.
                        familia = .ComboBox338.Text
                        ' If nothing is selected in ComboBox361, the final row also stores "-1" in
                        ' familia.
                        ts = .ComboBox361.SelectedIndex
                        tpv = .TextBox169.Text
                        ' The statement is the same as in every other slot, so any change to the
                        ' column list or table name has to be repeated in all 24 Cases to keep the
                        ' rows consistent.
                        sql = "INSERT INTO " & Me.nbd.Text & ".excepciones (fecha,tpv,Tramo_Horario,Tarifa,familia,dto) values( @fecha,@tpv,@tramo,@tarifa,@familia,@dto )"
                        cm = New MySql.Data.MySqlClient.MySqlCommand
                        cm.CommandText = sql
                        cm.CommandType = CommandType.Text
                        cm.Connection = dbCon
                        cm.Parameters.AddWithValue("@fecha", .TextBox193.Text)
                        cm.Parameters.AddWithValue("@tpv", CStr(.ComboBox49.SelectedIndex))
                        ' This last Case sends "23", the top of the loop range and the highest
                        ' Tramo_Horario value that one call writes.
                        cm.Parameters.AddWithValue("@tramo", CStr(i))
                        cm.Parameters.AddWithValue("@tarifa", familia)
                        cm.Parameters.AddWithValue("@familia", ts)
                        cm.Parameters.AddWithValue("@dto", tpv)
                        ' When this final insert succeeds, the loop ends and control falls through
                        ' to the Close after the With block.
                        cm.ExecuteNonQuery()
                End Select
            Next i


        End With

        ' Reached only when all 24 inserts succeed. After a failure the connection stays open
        ' until the Close at the top of the next call.
        dbCon.Close()

    End Sub

End Class
